<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_add_adr
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NUD_ip_from0 = New System.Windows.Forms.NumericUpDown()
        Me.NUD_ip_from1 = New System.Windows.Forms.NumericUpDown()
        Me.NUD_ip_from2 = New System.Windows.Forms.NumericUpDown()
        Me.NUD_ip_from3 = New System.Windows.Forms.NumericUpDown()
        Me.NUD_ip_to3 = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD_ip_from0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD_ip_from1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD_ip_from2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD_ip_from3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD_ip_to3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(77, 116)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "キャンセル"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(109, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 12)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "～"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(61, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(13, 12)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "．"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(113, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(13, 12)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "．"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(165, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(13, 12)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "．"
        '
        'NUD_ip_from0
        '
        Me.NUD_ip_from0.Location = New System.Drawing.Point(17, 12)
        Me.NUD_ip_from0.Maximum = New Decimal(New Integer() {254, 0, 0, 0})
        Me.NUD_ip_from0.Name = "NUD_ip_from0"
        Me.NUD_ip_from0.Size = New System.Drawing.Size(45, 19)
        Me.NUD_ip_from0.TabIndex = 16
        Me.NUD_ip_from0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUD_ip_from0.Value = New Decimal(New Integer() {192, 0, 0, 0})
        '
        'NUD_ip_from1
        '
        Me.NUD_ip_from1.Location = New System.Drawing.Point(69, 12)
        Me.NUD_ip_from1.Maximum = New Decimal(New Integer() {254, 0, 0, 0})
        Me.NUD_ip_from1.Name = "NUD_ip_from1"
        Me.NUD_ip_from1.Size = New System.Drawing.Size(45, 19)
        Me.NUD_ip_from1.TabIndex = 17
        Me.NUD_ip_from1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUD_ip_from1.Value = New Decimal(New Integer() {168, 0, 0, 0})
        '
        'NUD_ip_from2
        '
        Me.NUD_ip_from2.Location = New System.Drawing.Point(121, 12)
        Me.NUD_ip_from2.Maximum = New Decimal(New Integer() {254, 0, 0, 0})
        Me.NUD_ip_from2.Name = "NUD_ip_from2"
        Me.NUD_ip_from2.Size = New System.Drawing.Size(45, 19)
        Me.NUD_ip_from2.TabIndex = 18
        Me.NUD_ip_from2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NUD_ip_from3
        '
        Me.NUD_ip_from3.Location = New System.Drawing.Point(173, 12)
        Me.NUD_ip_from3.Maximum = New Decimal(New Integer() {254, 0, 0, 0})
        Me.NUD_ip_from3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUD_ip_from3.Name = "NUD_ip_from3"
        Me.NUD_ip_from3.Size = New System.Drawing.Size(45, 19)
        Me.NUD_ip_from3.TabIndex = 19
        Me.NUD_ip_from3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUD_ip_from3.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NUD_ip_to3
        '
        Me.NUD_ip_to3.Location = New System.Drawing.Point(173, 44)
        Me.NUD_ip_to3.Maximum = New Decimal(New Integer() {254, 0, 0, 0})
        Me.NUD_ip_to3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUD_ip_to3.Name = "NUD_ip_to3"
        Me.NUD_ip_to3.Size = New System.Drawing.Size(45, 19)
        Me.NUD_ip_to3.TabIndex = 23
        Me.NUD_ip_to3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUD_ip_to3.Value = New Decimal(New Integer() {254, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 66)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(190, 36)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "（注意）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1つの設定で下位8ビットを超える範囲は" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "指定できません。"
        '
        'F_add_adr
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(235, 155)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.NUD_ip_to3)
        Me.Controls.Add(Me.NUD_ip_from3)
        Me.Controls.Add(Me.NUD_ip_from2)
        Me.Controls.Add(Me.NUD_ip_from1)
        Me.Controls.Add(Me.NUD_ip_from0)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "F_add_adr"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "範囲設定"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD_ip_from0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD_ip_from1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD_ip_from2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD_ip_from3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD_ip_to3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NUD_ip_from0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUD_ip_from1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUD_ip_from2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUD_ip_from3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUD_ip_to3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label

End Class
