<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program as a user does: the main window is the default instance that My.Forms gives, as
''' the program's own start uses it, and each dialog or message is answered while it is open.
''' </summary>
Module Driver

    ''' <summary>The program folder, where PingPong.exe keeps PingPong.dt, vender.dt, oui.txt and its logs.</summary>
    Public ReadOnly Folder As String = Application.StartupPath

    Function Window() As F_main
        Return PingPong.My.MyProject.Forms.F_main
    End Function

    ''' <summary>Shows the main window, runs act on it and closes it again.</summary>
    Sub WithWindow(act As Action(Of F_main))
        Window().Show()
        Try
            act(Window())
        Finally
            Window().Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs act; each window that opens meanwhile is handed to answer once, from the message loop that
    ''' holds it open. Gives the windows that opened.
    ''' </summary>
    Function Answering(answer As Action(Of Form), act As Action) As List(Of Form)
        Dim seen As New List(Of Form)(Application.OpenForms.Cast(Of Form))
        Dim opened As New List(Of Form)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If Not seen.Contains(f) Then
                                           seen.Add(f)
                                           opened.Add(f)
                                           f.BeginInvoke(answer, f)
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            act()
        Finally
            timer.Dispose()
        End Try
        Return opened
    End Function

    ''' <summary>Answers a dialog of the program by its OK button, and a message box with result.</summary>
    Function Reply(result As DialogResult) As Action(Of Form)
        Return Sub(f)
                   If f.GetType().Assembly Is GetType(F_main).Assembly Then
                       f.AcceptButton.PerformClick()
                   Else
                       f.DialogResult = result
                   End If
               End Sub
    End Function

    Sub Remove(name As String)
        File.Delete(Path.Combine(Folder, name))
    End Sub

    ''' <summary>A small oui.txt: "(hex)" lines in ascending order, with the other kinds of line between them.</summary>
    Public ReadOnly Oui As String() = {
        "OUI/MA-L" & vbTab & vbTab & vbTab & "Organization",
        "00-11-22   (hex)" & vbTab & vbTab & "Example Devices",
        "001122     (base 16)" & vbTab & vbTab & "Example Devices",
        vbTab & vbTab & vbTab & vbTab & "1 Example Street",
        "AA-BB-CC   (hex)" & vbTab & vbTab & "Test Host Networks Incorporated",
        "F0-0F-00   (hex)" & vbTab & vbTab & "Last Example"}

    ''' <summary>Writes oui.txt and turns it into vender.dt through the vendor import.</summary>
    Sub ImportVendors(m As F_main, ParamArray oui() As String)
        File.WriteAllLines(Path.Combine(Folder, "oui.txt"), oui)
        Answering(Reply(DialogResult.OK), Sub() m.B_mk_vender.PerformClick())
    End Sub

End Module
