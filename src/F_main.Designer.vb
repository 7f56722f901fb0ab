<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_main))
        Me.LST_adr = New System.Windows.Forms.ListBox()
        Me.LST_res = New System.Windows.Forms.ListBox()
        Me.B_add_adr = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.B_del_adr = New System.Windows.Forms.Button()
        Me.B_exe_ping = New System.Windows.Forms.Button()
        Me.L_ipadr = New System.Windows.Forms.Label()
        Me.L_hostname = New System.Windows.Forms.Label()
        Me.L_res = New System.Windows.Forms.Label()
        Me.L_time = New System.Windows.Forms.Label()
        Me.L_macadr = New System.Windows.Forms.Label()
        Me.B_mod_adr = New System.Windows.Forms.Button()
        Me.B_stp_ping = New System.Windows.Forms.Button()
        Me.B_end = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.L_nowip = New System.Windows.Forms.Label()
        Me.NUD_retry = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.NUD_timeout = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.B_mk_vender = New System.Windows.Forms.Button()
        Me.B_rec = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.L_stime = New System.Windows.Forms.Label()
        CType(Me.NUD_retry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD_timeout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LST_adr
        '
        Me.LST_adr.ColumnWidth = 10
        Me.LST_adr.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LST_adr.FormattingEnabled = True
        Me.LST_adr.Location = New System.Drawing.Point(14, 66)
        Me.LST_adr.Name = "LST_adr"
        Me.LST_adr.Size = New System.Drawing.Size(248, 433)
        Me.LST_adr.TabIndex = 4
        '
        'LST_res
        '
        Me.LST_res.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LST_res.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LST_res.FormattingEnabled = True
        Me.LST_res.Location = New System.Drawing.Point(277, 68)
        Me.LST_res.Name = "LST_res"
        Me.LST_res.Size = New System.Drawing.Size(718, 431)
        Me.LST_res.TabIndex = 11
        '
        'B_add_adr
        '
        Me.B_add_adr.Location = New System.Drawing.Point(14, 39)
        Me.B_add_adr.Name = "B_add_adr"
        Me.B_add_adr.Size = New System.Drawing.Size(47, 23)
        Me.B_add_adr.TabIndex = 0
        Me.B_add_adr.Text = "追加"
        Me.B_add_adr.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Ping対象範囲"
        '
        'B_del_adr
        '
        Me.B_del_adr.Location = New System.Drawing.Point(120, 39)
        Me.B_del_adr.Name = "B_del_adr"
        Me.B_del_adr.Size = New System.Drawing.Size(47, 23)
        Me.B_del_adr.TabIndex = 2
        Me.B_del_adr.Text = "削除"
        Me.B_del_adr.UseVisualStyleBackColor = True
        '
        'B_exe_ping
        '
        Me.B_exe_ping.Location = New System.Drawing.Point(501, 10)
        Me.B_exe_ping.Name = "B_exe_ping"
        Me.B_exe_ping.Size = New System.Drawing.Size(75, 23)
        Me.B_exe_ping.TabIndex = 7
        Me.B_exe_ping.Text = "Ping開始"
        Me.B_exe_ping.UseVisualStyleBackColor = True
        '
        'L_ipadr
        '
        Me.L_ipadr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_ipadr.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L_ipadr.Location = New System.Drawing.Point(277, 39)
        Me.L_ipadr.Name = "L_ipadr"
        Me.L_ipadr.Size = New System.Drawing.Size(116, 24)
        Me.L_ipadr.TabIndex = 9
        Me.L_ipadr.Text = "IPアドレス"
        Me.L_ipadr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_hostname
        '
        Me.L_hostname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_hostname.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L_hostname.Location = New System.Drawing.Point(390, 39)
        Me.L_hostname.Name = "L_hostname"
        Me.L_hostname.Size = New System.Drawing.Size(209, 24)
        Me.L_hostname.TabIndex = 10
        Me.L_hostname.Text = "ホスト名"
        Me.L_hostname.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_res
        '
        Me.L_res.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_res.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L_res.Location = New System.Drawing.Point(597, 39)
        Me.L_res.Name = "L_res"
        Me.L_res.Size = New System.Drawing.Size(30, 24)
        Me.L_res.TabIndex = 11
        Me.L_res.Text = "Rep"
        Me.L_res.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_time
        '
        Me.L_time.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_time.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L_time.Location = New System.Drawing.Point(626, 39)
        Me.L_time.Name = "L_time"
        Me.L_time.Size = New System.Drawing.Size(38, 24)
        Me.L_time.TabIndex = 12
        Me.L_time.Text = "ﾐﾘ秒"
        Me.L_time.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_macadr
        '
        Me.L_macadr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_macadr.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L_macadr.Location = New System.Drawing.Point(660, 39)
        Me.L_macadr.Name = "L_macadr"
        Me.L_macadr.Size = New System.Drawing.Size(128, 24)
        Me.L_macadr.TabIndex = 13
        Me.L_macadr.Text = "MACアドレス"
        Me.L_macadr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'B_mod_adr
        '
        Me.B_mod_adr.Location = New System.Drawing.Point(67, 39)
        Me.B_mod_adr.Name = "B_mod_adr"
        Me.B_mod_adr.Size = New System.Drawing.Size(47, 23)
        Me.B_mod_adr.TabIndex = 1
        Me.B_mod_adr.Text = "修正"
        Me.B_mod_adr.UseVisualStyleBackColor = True
        '
        'B_stp_ping
        '
        Me.B_stp_ping.Enabled = False
        Me.B_stp_ping.Location = New System.Drawing.Point(780, 9)
        Me.B_stp_ping.Name = "B_stp_ping"
        Me.B_stp_ping.Size = New System.Drawing.Size(47, 23)
        Me.B_stp_ping.TabIndex = 8
        Me.B_stp_ping.Text = "中断"
        Me.B_stp_ping.UseVisualStyleBackColor = True
        '
        'B_end
        '
        Me.B_end.Location = New System.Drawing.Point(173, 39)
        Me.B_end.Name = "B_end"
        Me.B_end.Size = New System.Drawing.Size(89, 23)
        Me.B_end.TabIndex = 3
        Me.B_end.Text = "終了"
        Me.B_end.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(582, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "状態"
        '
        'L_nowip
        '
        Me.L_nowip.BackColor = System.Drawing.Color.White
        Me.L_nowip.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L_nowip.Location = New System.Drawing.Point(638, 21)
        Me.L_nowip.Name = "L_nowip"
        Me.L_nowip.Size = New System.Drawing.Size(132, 14)
        Me.L_nowip.TabIndex = 18
        Me.L_nowip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NUD_retry
        '
        Me.NUD_retry.Location = New System.Drawing.Point(321, 12)
        Me.NUD_retry.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.NUD_retry.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUD_retry.Name = "NUD_retry"
        Me.NUD_retry.Size = New System.Drawing.Size(38, 19)
        Me.NUD_retry.TabIndex = 5
        Me.NUD_retry.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(274, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Repeat"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(361, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 13)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "TimeOut"
        '
        'NUD_timeout
        '
        Me.NUD_timeout.Increment = New Decimal(New Integer() {200, 0, 0, 0})
        Me.NUD_timeout.Location = New System.Drawing.Point(418, 12)
        Me.NUD_timeout.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.NUD_timeout.Minimum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.NUD_timeout.Name = "NUD_timeout"
        Me.NUD_timeout.Size = New System.Drawing.Size(49, 19)
        Me.NUD_timeout.TabIndex = 6
        Me.NUD_timeout.Value = New Decimal(New Integer() {200, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(787, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(208, 24)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "ベンダー名"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(468, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 13)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "ﾐﾘ秒"
        '
        'B_mk_vender
        '
        Me.B_mk_vender.Location = New System.Drawing.Point(885, 9)
        Me.B_mk_vender.Name = "B_mk_vender"
        Me.B_mk_vender.Size = New System.Drawing.Size(110, 23)
        Me.B_mk_vender.TabIndex = 10
        Me.B_mk_vender.Text = "ベンダー情報取込"
        Me.B_mk_vender.UseVisualStyleBackColor = True
        '
        'B_rec
        '
        Me.B_rec.Location = New System.Drawing.Point(833, 9)
        Me.B_rec.Name = "B_rec"
        Me.B_rec.Size = New System.Drawing.Size(46, 23)
        Me.B_rec.TabIndex = 9
        Me.B_rec.Text = "記録"
        Me.B_rec.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(582, 5)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "開始時刻"
        '
        'L_stime
        '
        Me.L_stime.BackColor = System.Drawing.Color.White
        Me.L_stime.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L_stime.Location = New System.Drawing.Point(638, 4)
        Me.L_stime.Name = "L_stime"
        Me.L_stime.Size = New System.Drawing.Size(132, 14)
        Me.L_stime.TabIndex = 27
        Me.L_stime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'F_main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1007, 511)
        Me.Controls.Add(Me.NUD_retry)
        Me.Controls.Add(Me.L_stime)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.B_rec)
        Me.Controls.Add(Me.B_mk_vender)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.NUD_timeout)
        Me.Controls.Add(Me.L_nowip)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.B_end)
        Me.Controls.Add(Me.B_stp_ping)
        Me.Controls.Add(Me.B_mod_adr)
        Me.Controls.Add(Me.L_macadr)
        Me.Controls.Add(Me.L_time)
        Me.Controls.Add(Me.L_res)
        Me.Controls.Add(Me.L_hostname)
        Me.Controls.Add(Me.L_ipadr)
        Me.Controls.Add(Me.B_exe_ping)
        Me.Controls.Add(Me.B_del_adr)
        Me.Controls.Add(Me.B_add_adr)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LST_res)
        Me.Controls.Add(Me.LST_adr)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "F_main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PingPong1.01"
        CType(Me.NUD_retry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD_timeout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LST_adr As System.Windows.Forms.ListBox
    Friend WithEvents LST_res As System.Windows.Forms.ListBox
    Friend WithEvents B_add_adr As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents B_del_adr As System.Windows.Forms.Button
    Friend WithEvents B_exe_ping As System.Windows.Forms.Button
    Friend WithEvents L_ipadr As System.Windows.Forms.Label
    Friend WithEvents L_hostname As System.Windows.Forms.Label
    Friend WithEvents L_res As System.Windows.Forms.Label
    Friend WithEvents L_time As System.Windows.Forms.Label
    Friend WithEvents L_macadr As System.Windows.Forms.Label
    Friend WithEvents B_mod_adr As System.Windows.Forms.Button
    Friend WithEvents B_stp_ping As System.Windows.Forms.Button
    Friend WithEvents B_end As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents L_nowip As System.Windows.Forms.Label
    Friend WithEvents NUD_retry As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents NUD_timeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents B_mk_vender As System.Windows.Forms.Button
    Friend WithEvents B_rec As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents L_stime As System.Windows.Forms.Label

End Class
