''' <summary>
''' Saves a record of a ping run as a log file in the application's startup folder. The OK button
''' writes the start time, the address range list, the current status label and the result list, all
''' read from the controls of F_main. The file is named after the current time. The dialog then
''' closes with OK, while Cancel closes it without writing anything.
''' </summary>
Public Class F_rec

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        Dim logfile As String      '結果ファイル
        Dim idx As Integer         'カウンター 
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

        logfile = Application.StartupPath
        ' A backslash is added only when StartupPath lacks one, so "C:\app" and "C:\app\" both
        ' give "C:\app\yyyyMMddHHmmss.log".
        If ("\").Equals(logfile.Substring(logfile.Length - 1, 1)) Then
            ' The name has one-second resolution, so two saves within the same second share a
            ' name, and StreamWriter overwrites the first file.
            logfile = logfile & Format(Now(), "yyyyMMddHHmmss") & ".log"
        Else
            logfile = logfile & "\" & Format(Now(), "yyyyMMddHHmmss") & ".log"
        End If

        '結果ファイルをオープン
        Dim sw As New System.IO.StreamWriter(logfile)

        'ファイル書き込み部
        sw.WriteLine("Ping実施記録 by PingPong")
        sw.WriteLine("")
        sw.WriteLine("[開始時刻]")
        sw.WriteLine(F_main.L_stime.Text)
        sw.WriteLine("")
        sw.WriteLine("[対象範囲（From～To）]")
        ' Each list item is written as its ToString text, one line per item, in list order.
        For idx = 0 To F_main.LST_adr.Items.Count - 1
            sw.WriteLine(F_main.LST_adr.Items(idx))
        Next
        sw.WriteLine("")
        sw.WriteLine("[実行結果]")
        sw.WriteLine(F_main.L_nowip.Text)
        sw.WriteLine("")
        sw.WriteLine("---------------------------------------------------------------------------------------------------")
        sw.WriteLine("IPアドレス      ホスト名                      Rep ﾐﾘ秒 MACアドレス       ベンダー名")
        sw.WriteLine("---------------------------------------------------------------------------------------------------")
        For idx = 0 To F_main.LST_res.Items.Count - 1
            sw.WriteLine(F_main.LST_res.Items(idx))
        Next

        '結果ファイルをクローズ
        sw.Close()

        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
