''' <summary>
''' Builds a vendor lookup file from oui.txt in the startup folder. Only lines containing "(hex)"
''' are kept. Each kept line becomes a fixed-length record holding an 8-character MAC prefix and a
''' 26-character vendor name. The records go to the random-access file vender.dt, numbered from 1,
''' after any previous vender.dt is deleted. F_main.venderdt is then set so the main form knows
''' vendor data exists.
''' </summary>
Public Class F_set_vnd

    ''' <summary>
    ''' The fixed lengths make Len(vender) a constant 34-character record size for the random-mode
    ''' file.
    ''' </summary>
    Private Structure macvender
        <VBFixedString(8)> Dim mac As String
        <VBFixedString(26)> Dim vender As String
    End Structure

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        Dim oui As String
        Dim vnddt As String
        Dim str As String
        Dim vender As macvender '1行分のMACアドレス&ベンダーデータ（固定長データ）
        Dim rno As Integer

        str = System.Windows.Forms.Application.StartupPath
        If ("\").Equals(str.Substring(str.Length - 1, 1)) Then
            oui = str & "oui.txt"
            vnddt = str & "vender.dt"
        Else
            oui = str & "\oui.txt"
            vnddt = str & "\vender.dt"
        End If

        ' Returning here leaves DialogResult unset, so the dialog stays open.
        If Not System.IO.File.Exists(oui) Then
            MsgBox("oui.txtが見つかりません。", , "PingPongメッセージ")
            Return
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Me.Text = "ベンダー情報取込中"

        rno = 1
        FileOpen(1, oui, OpenMode.Input)                            'ベンダーデータ入力
        ' Deleting first keeps records from a longer earlier import from surviving past the new
        ' last record.
        System.IO.File.Delete(vnddt)                                '前回の取込分を消す
        FileOpen(2, vnddt, OpenMode.Random, , , Len(vender))        'ベンダーデータ出力
        While Not EOF(1)
            str = LineInput(1)
            ' InStr returns the match position, and any nonzero position counts as True.
            If InStr(str, "(hex)") Then
                'レコード加工
                vender.mac = str.Substring(0, 8)
                ' The name starts at column 18, is padded with 26 spaces and is then cut to 26
                ' characters. A 10-character name is stored followed by 16 spaces, and longer
                ' names are truncated.
                vender.vender = (str.Substring(18, (str.Length - 18)) & Space(26)).Substring(0, 26)
                'レコード出力
                FilePut(2, vender, rno)
                rno = rno + 1
            End If
        End While
        FileClose(1)
        FileClose(2)

        MsgBox("取込完了しました。", , "PingPongメッセージ")
        F_main.venderdt = True

        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub LL_vender_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LL_vender.LinkClicked

        ' Opens the web page through the shell, normally in the default browser.
        System.Diagnostics.Process.Start("http://standards.ieee.org/regauth/oui/index.shtml")

    End Sub

End Class
