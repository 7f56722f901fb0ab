' Pings every address in a list of ranges, and for each host that answers it records the average
' round-trip time, the host name, the MAC address from ARP and, optionally, a vendor name from a
' fixed-record file. Each address is probed on a new worker thread while the UI thread waits in a
' DoEvents loop. The two share the class fields ip_adr, res_time, res_cnt, hname, mac_adr, vname
' and ok, so only one probe can run at a time. The retry count, timeout and range list are kept in
' PingPong.dt beside the executable, read on load and written on exit or close.
Imports System.Net
Imports System.Net.NetworkInformation
Imports System.IO
Imports System.Threading

Public Class F_main

    ''' <summary>
    ''' DestIP is the IPv4 address packed into an Int32 by get_macadr; pMacAddr receives the
    ''' hardware address and PhyAddrLen passes the buffer size by reference.
    ''' </summary>
    Public Declare Auto Function SendARP Lib "iphlpapi.dll" (ByVal DestIP As Integer, ByVal SrcIP As Integer, ByVal pMacAddr() As Byte, ByRef PhyAddrLen As Integer) As Integer

    ''' <summary>
    ''' Set to 0 by the add button and to 1 by the modify button just before F_add_adr is shown.
    ''' </summary>
    Public imode As Integer
    ''' <summary>
    ''' True only if vender.dt existed when the form loaded; vendor lookup is skipped otherwise.
    ''' </summary>
    Public venderdt As Boolean
    ''' <summary>
    ''' Set by the stop button and read by the scan loop only after each address finishes.
    ''' </summary>
    Dim cancelflg As Boolean
    Dim res_time As Integer
    Dim res_cnt As Integer
    Dim result As String

    Dim retry_cnt As Integer
    Dim timeout As Integer
    Dim hname As String
    Dim ip_adr As String
    Dim mac_adr As String
    Dim vname As String
    ''' <summary>
    ''' Handshake flag: exe_ping waits until ping_trd sets it to True.
    ''' </summary>
    Dim ok As Boolean

    Private Sub B_add_adr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_add_adr.Click
        Dim F_dlg As F_add_adr
        F_dlg = New F_add_adr

        imode = 0
        F_dlg.ShowDialog(Me)
        F_dlg.Dispose()

    End Sub

    Private Sub B_mod_adr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_mod_adr.Click
        Dim F_dlg As F_add_adr
        ' Modify and delete do nothing when no range is selected.
        If LST_adr.SelectedItem = "" Then
            Exit Sub
        End If

        F_dlg = New F_add_adr

        imode = 1
        F_dlg.ShowDialog(Me)
        F_dlg.Dispose()

    End Sub
    Private Sub B_del_adr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_del_adr.Click

        If LST_adr.SelectedItem = "" Then
            Exit Sub
        End If

        If MsgBox("対象範囲(" & LST_adr.SelectedItem & ")を削除します。", vbYesNo, "PingPongメッセージ") = vbYes Then
            LST_adr.Items.Remove(LST_adr.SelectedItem)
        End If

    End Sub
    Private Sub B_end_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_end.Click

        ' Settings are saved before End terminates the process.
        save_info()
        End

    End Sub

    Private Sub F_main_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        save_info()
    End Sub

    Private Sub B_exe_ping_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_exe_ping.Click
        Dim snip_adr As String
        Dim sip_adr(4) As Integer
        Dim start_ip, end_ip As Integer
        Dim adr As Integer

        If LST_adr.Items.Count = 0 Then Exit Sub

        cancelflg = False
        b_off()

        L_stime.Text = Format(Now, "yyyy/MM/dd HH:mm:ss")
        LST_res.Items.Clear()
        LST_res.Refresh()
        B_stp_ping.Focus()

        For i As Integer = 0 To LST_adr.Items.Count - 1 Step 1
            LST_adr.SetSelected(i, True)
            sip_adr(0) = CInt(LST_adr.Items(i).ToString.Substring(0, 3))
            sip_adr(1) = CInt(LST_adr.Items(i).ToString.Substring(4, 3))
            sip_adr(2) = CInt(LST_adr.Items(i).ToString.Substring(8, 3))
            sip_adr(3) = CInt(LST_adr.Items(i).ToString.Substring(12, 3))
            sip_adr(4) = CInt(LST_adr.Items(i).ToString.Substring(28, 3))

            ' Converting through CInt drops the leading zeros, so "001" becomes "1".
            snip_adr = sip_adr(0).ToString & "." & sip_adr(1).ToString & "." & sip_adr(2).ToString & "."
            start_ip = sip_adr(3)
            end_ip = sip_adr(4)

            ' The range is inclusive, and an end value below the start yields no probes.
            For adr = start_ip To end_ip
                ip_adr = snip_adr & adr
                L_nowip.Text = ip_adr
                L_nowip.Refresh()
                exe_ping()
                ' A stop request takes effect only after all retries for the current address
                ' finish. Answering No clears the flag and the scan resumes.
                If cancelflg Then
                    If MsgBox("中断しますか？", vbYesNo, "PingPongメッセージ") = vbYes Then
                        b_on()
                        L_nowip.Text = L_nowip.Text & "->中断"
                        Exit Sub
                    Else
                        cancelflg = False
                    End If
                End If

            Next adr

        Next i
        b_on()
        L_nowip.Text = L_nowip.Text & "->完了"
        MsgBox("完了しました。", vbOKOnly, "PingPongメッセージ")

    End Sub

    Private Sub B_stp_ping_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_stp_ping.Click
        cancelflg = True
    End Sub

    ''' <summary>
    ''' Starts ping_trd and then pumps messages with Sleep(1) and DoEvents, so the stop button stays
    ''' clickable until ok becomes True.
    ''' </summary>
    Private Sub exe_ping()
        Dim th As New Thread(AddressOf ping_trd)

        th.Start()

        ok = False
        While ok = False
            Threading.Thread.Sleep(1)
            Application.DoEvents()
        End While

        ' Addresses with no successful reply add no line to the results.
        If res_cnt = 0 Then Exit Sub

        ' The line holds the address padded to 16 columns, the host name padded or cut to 29, then
        ' successes/attempts, the average time right-aligned in 5 columns, the MAC and the vendor.
        result = (ip_adr & Space(16)).Substring(0, 16)
        result = result & (hname & Space(29)).Substring(0, 29)
        result = result & " " & res_cnt & "/" & NUD_retry.Value
        ' This is integer division: res_time 31 over 3 replies gives 10, and "10" is 2 long, so 3
        ' spaces are inserted.
        result = result & (Space(5 - (res_time \ res_cnt).ToString.Length)) & res_time \ res_cnt
        result = result & " " & mac_adr & " " & vname
        LST_res.Items.Add(result)
        LST_res.SetSelected(LST_res.Items.Count - 1, True)

        ok = True

    End Sub

    ''' <summary>
    ''' Runs on the worker thread and writes its results only into the shared fields.
    ''' </summary>
    Private Sub ping_trd()
        Dim pinger As Ping
        Dim reply As PingReply
        Dim i As Integer
        Dim ex As PingException
        Dim iphe As System.Net.IPHostEntry
        Dim se As Sockets.SocketException

        ' Totals are reset here for each address.
        res_time = 0
        res_cnt = 0
        vname = ""

        ' The control value is the number of attempts: a value of 3 gives retry_cnt 2 and loop
        ' passes 0 to 2.
        retry_cnt = CInt(NUD_retry.Value - 1)
        timeout = CInt(NUD_timeout.Value)

        Try

            pinger = New Ping

            For i = 0 To retry_cnt
                reply = pinger.Send(ip_adr, timeout)

                If reply.Status = IPStatus.Success Then
                    res_time += reply.RoundtripTime
                    res_cnt += 1
                End If

                ' Attempts are spaced 100 ms apart.
                Threading.Thread.Sleep(100)
            Next

        Catch ex
            MsgBox("エラーが発生しました。", vbOKOnly, "PingPongメッセージ")
            If Debugger.IsAttached Then Debugger.Break()
        End Try

        ' A nonzero count converts to True.
        If res_cnt Then

            Try
                ' If the reverse DNS lookup throws a SocketException, the name becomes "---".
                iphe = System.Net.Dns.GetHostByAddress(ip_adr)
                hname = iphe.HostName
            Catch se
                hname = "---"
            End Try

            mac_adr = get_macadr(ip_adr)

            ' The key is the first 8 characters of the MAC text, which are the first three octets
            ' such as "AA-BB-CC". vname stays empty when no lookup is done.
            If venderdt And mac_adr <> "N/A" Then
                get_vender(mac_adr.Substring(0, 8))
            End If

        End If

        ' Setting ok releases the waiting loop in exe_ping.
        ok = True

    End Sub

    Private Function get_macadr(ByVal ip_adr As String) As String
        Dim destip As IPAddress
        ' The buffer holds 7 bytes and its length is passed in, but only the first 6 are
        ' formatted. The SendARP return value is not checked.
        Dim byMacAddr(6) As Byte
        Dim imacaddrlen As Integer
        Dim result As String

        destip = IPAddress.Parse(ip_adr)
        imacaddrlen = byMacAddr.Length

        ' ToInt32 reads the first four address bytes in their network order.
        Dim ipnum As Integer = BitConverter.ToInt32(destip.GetAddressBytes(), 0)
        SendARP(ipnum, 0, byMacAddr, imacaddrlen)

        result = BitConverter.ToString(byMacAddr, 0, 6)

        ' An unfilled buffer formats as all zeros and is reported as "N/A".
        If result = "00-00-00-00-00-00" Then
            get_macadr = "N/A"
        Else
            get_macadr = result
        End If

    End Function

    Private Sub b_on()
        B_add_adr.Enabled = True
        B_mod_adr.Enabled = True
        B_del_adr.Enabled = True
        B_end.Enabled = True
        B_exe_ping.Enabled = True
        B_stp_ping.Enabled = False
        B_rec.Enabled = True
        B_mk_vender.Enabled = True
    End Sub
    Private Sub b_off()
        B_add_adr.Enabled = False
        B_mod_adr.Enabled = False
        B_del_adr.Enabled = False
        B_end.Enabled = False
        B_exe_ping.Enabled = False
        B_stp_ping.Enabled = True
        B_rec.Enabled = False
        B_mk_vender.Enabled = False
    End Sub
    Public Sub save_info()

        Dim dtnm As String
        Dim w As IO.StreamWriter

        dtnm = Application.StartupPath
        If dtnm.Substring(dtnm.Length - 1, 1) <> "\" Then
            dtnm = dtnm & "\PingPong.dt"
        Else
            dtnm = dtnm & "PingPong.dt"
        End If
        w = New IO.StreamWriter(dtnm)
        w.WriteLine(NUD_retry.Value)
        w.WriteLine(NUD_timeout.Value)
        For i As Integer = 0 To LST_adr.Items.Count - 1 Step 1
            w.WriteLine(LST_adr.Items(i))
        Next
        w.Close()

    End Sub

    ''' <summary>
    ''' Reads PingPong.dt in the order save_info writes it. A missing first or second line leaves
    ''' that control unchanged. A non-numeric value makes CDec throw, and a value outside the
    ''' control's range makes the Value assignment throw.
    ''' </summary>
    Private Sub read_info()

        Dim dtnm As String
        Dim rdr As IO.StreamReader
        Dim tx As String

        dtnm = Application.StartupPath
        If dtnm.Substring(dtnm.Length - 1, 1) <> "\" Then
            dtnm = dtnm & "\PingPong.dt"
        Else
            dtnm = dtnm & "PingPong.dt"
        End If

        If File.Exists(dtnm) Then
            rdr = New IO.StreamReader(dtnm)
            tx = rdr.ReadLine
            If tx IsNot Nothing Then
                NUD_retry.Value = CDec(tx)
            End If
            tx = rdr.ReadLine
            If tx IsNot Nothing Then
                NUD_timeout.Value = CDec(tx)
            End If
            LST_adr.Items.Clear()
            Do
                tx = rdr.ReadLine
                If tx Is Nothing Then Exit Do
                LST_adr.Items.Add(tx)
            Loop
            rdr.Close()
        End If

    End Sub

    Private Sub F_main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dtnm As String

        dtnm = Application.StartupPath
        If dtnm.Substring(dtnm.Length - 1, 1) <> "\" Then
            dtnm = dtnm & "\vender.dt"
        Else
            dtnm = dtnm & "vender.dt"
        End If

        If File.Exists(dtnm) Then
            venderdt = True
        Else
            venderdt = False
        End If

        read_info()

    End Sub

    Private Sub B_mk_vender_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_mk_vender.Click

        Dim F_dlg As F_set_vnd
        F_dlg = New F_set_vnd

        F_dlg.ShowDialog(Me)
        F_dlg.Dispose()

    End Sub

    ''' <summary>
    ''' Each fixed-length record is 8 characters of MAC key and 26 of vendor name, so Len(v) gives
    ''' the record length for random access.
    ''' </summary>
    Private Structure macvender
        <VBFixedString(8)> Public mac As String
        <VBFixedString(26)> Public vender As String
    End Structure

    Private Sub get_vender(ByVal mackey As String)

        Dim v As macvender
        Dim dtnm As String
        Dim filelen As Integer

        dtnm = Application.StartupPath
        If dtnm.Substring(dtnm.Length - 1, 1) <> "\" Then
            dtnm = dtnm & "\vender.dt"
        Else
            dtnm = dtnm & "vender.dt"
        End If

        ' Record count is the file length divided by the record length, with integer division.
        filelen = CInt(Microsoft.VisualBasic.FileSystem.FileLen(dtnm))
        ' File number 1 stays open while BinSearch reads records through it.
        FileOpen(1, dtnm, OpenMode.Random, , , Len(v))
        BinSearch(mackey, 1, filelen \ Len(v))
        FileClose(1)

    End Sub

    ''' <summary>
    ''' Binary search over 1-based record numbers. The records must be sorted by mac in the order
    ''' VB's string comparison uses. For example, p1 1 and p2 100 read record 50 first. An empty
    ''' range sets vname to "Vender Not Found".
    ''' </summary>
    Private Sub BinSearch(ByVal skey As String, ByVal p1 As Integer, ByVal p2 As Integer)
        Dim v As macvender

        If p1 > p2 Then
            vname = "Vender Not Found"
        Else
            Dim p As Integer = (p1 + p2) \ 2
            FileGet(1, v, p)
            If skey = v.mac Then
                vname = v.vender
            ElseIf skey < v.mac Then
                BinSearch(skey, p1, p - 1)
            ElseIf skey > v.mac Then
                BinSearch(skey, p + 1, p2)
            End If
        End If

    End Sub

    Private Sub B_rec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_rec.Click

        ' The record dialog opens only when there are results.
        If LST_res.Items.Count <= 0 Then Exit Sub

        Dim F_dlg As F_rec
        F_dlg = New F_rec

        F_dlg.ShowDialog(Me)
        F_dlg.Dispose()

    End Sub

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' CS_NOCLOSE disables the window's close box, so the form is normally closed with
            ' B_end.
            Const CS_NOCLOSE As Integer = &H200
            cp.ClassStyle = cp.ClassStyle Or CS_NOCLOSE
            Return cp
        End Get
    End Property

End Class
