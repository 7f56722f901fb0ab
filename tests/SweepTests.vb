''' <summary>
''' Tests the ping sweep, which goes through each range entry and adds a row to LST_res for each
''' host that replied. The host named by PINGPONG_TEST_HOST gives a real MAC address, and vender.dt
''' is built from Oui so that the MAC can be matched to a vendor name. Each message box the sweep
''' opens gets the same answer.
''' </summary>
Public Class SweepTests

    ''' <summary>The project's test host (tests/run makes it), with the MAC address AA-BB-CC-DD-EE-FF.</summary>
    ReadOnly Host As String = Environment.GetEnvironmentVariable("PINGPONG_TEST_HOST")

    ''' <summary>A range entry from the test host's address to the next one, which nobody answers.</summary>
    Function HostRange() As String
        Dim o = Host.Split("."c).Select(Function(x) CInt(x)).ToArray()
        Return String.Format("{0:000}.{1:000}.{2:000}.{3:000}～{0:000}.{1:000}.{2:000}.{4:000}", o(0), o(1), o(2), o(3), o(3) + 1)
    End Function

    ''' <summary>Sweeps the ranges, answering its messages with answer.</summary>
    Function Sweep(m As F_main, ranges As String(), Optional answer As DialogResult = DialogResult.OK) As String()
        m.LST_adr.Items.AddRange(ranges)
        Answering(Reply(answer), Sub() m.B_exe_ping.PerformClick())
        Return m.LST_res.Items.Cast(Of String).ToArray()
    End Function

    <Fact>
    Sub Sweep_shows_a_row_for_each_host_that_replied()
        Remove("PingPong.dt")
        WithWindow(Sub(m)
                       ImportVendors(m, Oui)
                       m.NUD_retry.Value = 2
                       Dim rows = Sweep(m, {"127.000.000.001～127.000.000.002", HostRange()})

                       Assert.Equal(3, rows.Length)
                       ' Each row has the address padded to 16 columns, a 29-column name, replies
                       ' over retries (2/2 here), a five-column number, and then either the MAC
                       ' and vendor or N/A for loopback.
                       Assert.Matches("^127\.0\.0\.1 {7}localhost {20} 2/2[ \d]{4}\d N/A $", rows(0))
                       Assert.Matches("^127\.0\.0\.2 {7}.{29} 2/2[ \d]{4}\d N/A $", rows(1))
                       ' The vendor name is cut to 26 characters, the width of a vender.dt record.
                       Assert.Matches("^" & (Host & Space(16)).Substring(0, 16).Replace(".", "\.") & ".{29} 2/2[ \d]{4}\d AA-BB-CC-DD-EE-FF Test Host Networks Incorpo$", rows(2))
                       Assert.EndsWith("->完了", m.L_nowip.Text)
                   End Sub)
    End Sub

    <Fact>
    Sub Sweep_without_ranges_does_nothing_and_an_unknown_prefix_is_not_found()
        Remove("PingPong.dt")
        WithWindow(Sub(m)
                       ' With no entries the sweep opens no window and never sets the start time.
                       Assert.Empty(Answering(Reply(DialogResult.OK), Sub() m.B_exe_ping.PerformClick()))
                       Assert.Equal("", m.L_stime.Text)

                       ' Dropping only the AA-BB-CC "(hex)" line leaves the prefix unknown even
                       ' though other lines remain.
                       ImportVendors(m, Oui.Where(Function(l) Not l.StartsWith("AA-BB-CC")).ToArray())
                       Assert.EndsWith(" AA-BB-CC-DD-EE-FF Vender Not Found", Sweep(m, {HostRange()}).Single())
                   End Sub)
    End Sub

    <Fact>
    Sub Stop_ends_the_sweep_after_a_yes_and_goes_on_after_a_no()
        Dim ended As New List(Of String)
        For Each answer In {DialogResult.Yes, DialogResult.No}
            Remove("PingPong.dt")
            WithWindow(Sub(m)
                           ' The stop click waits in the queue until the sweep pumps messages.
                           m.BeginInvoke(Sub() m.B_stp_ping.PerformClick())
                           ' Yes ends the sweep after the first row, with the ->中断 suffix; No lets
                           ' it finish all three addresses with ->完了.
                           Sweep(m, {"127.000.000.001～127.000.000.003"}, answer)
                           ended.Add(m.LST_res.Items.Count & " " & m.L_nowip.Text)
                       End Sub)
        Next
        Assert.Equal({"1 127.0.0.1->中断", "3 127.0.0.3->完了"}, ended)
    End Sub

    <Fact>
    Sub Record_writes_the_sweep_to_a_log_file()
        Remove("PingPong.dt")
        WithWindow(Sub(m)
                       Dim before = Directory.GetFiles(Folder, "*.log")
                       ' Before any sweep, record writes no log and opens no window.
                       Assert.Empty(Answering(Reply(DialogResult.OK), Sub() m.B_rec.PerformClick()))
                       Assert.Equal(before, Directory.GetFiles(Folder, "*.log"))

                       Sweep(m, {"127.000.000.001～127.000.000.001"})
                       Answering(Reply(DialogResult.OK), Sub() m.B_rec.PerformClick())
                       Dim log = Directory.GetFiles(Folder, "*.log").Except(before).Single()
                       Dim lines = File.ReadAllLines(log)

                       Assert.Matches("^\d{14}\.log$", Path.GetFileName(log))
                       ' The log holds the start time at index 3, the range at index 6 and the
                       ' last status at index 9. It ends with the result rows, and the header line
                       ' comes three lines from the end.
                       Assert.Equal({m.L_stime.Text, "127.000.000.001～127.000.000.001", m.L_nowip.Text, m.LST_res.Items(0)},
                                    {lines(3), lines(6), lines(9), lines.Last()})
                       Assert.StartsWith("IPアドレス", lines(lines.Length - 3))
                   End Sub)
    End Sub

End Class
