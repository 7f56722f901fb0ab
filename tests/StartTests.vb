''' <summary>
''' Tests how the main window loads PingPong.dt, whose lines are the retry count, the timeout and
''' then one range entry each, and how closing the window writes it back. The first test runs the
''' real MyApplication.Main and records the state of the one window it opens before closing it,
''' which lets Main return.
''' </summary>
Public Class StartTests

    <Fact>
    Sub Start_loads_settings_and_ranges_and_notes_vender_dt()
        File.WriteAllLines(Path.Combine(Folder, "PingPong.dt"), {"3", "400", "127.000.000.001～127.000.000.002"})
        ' An empty vender.dt is enough for venderdt to be True.
        File.WriteAllBytes(Path.Combine(Folder, "vender.dt"), {})
        Dim loaded As Object() = Nothing
        Dim opened = Answering(Sub(f)
                                   Dim m = CType(f, F_main)
                                   ' Also checks that Main shows the same default instance that
                                   ' Window gives.
                                   loaded = {m.NUD_retry.Value, m.NUD_timeout.Value, m.LST_adr.Items.Cast(Of String).ToArray(), m.venderdt, m.Text, m Is Window()}
                                   m.Close()
                               End Sub, Sub() PingPong.My.MyApplication.Main(New String() {}))

        Assert.IsType(Of F_main)(opened.Single())
        Assert.Equal(New Object() {3D, 400D, New String() {"127.000.000.001～127.000.000.002"}, True, "PingPong1.01", True}, loaded)
    End Sub

    <Fact>
    Sub Start_without_settings_keeps_designer_defaults()
        Remove("PingPong.dt")
        Remove("vender.dt")
        WithWindow(Sub(m)
                       ' Without PingPong.dt the window keeps 1 retry, a 200 timeout and no
                       ' entries.
                       Assert.Equal({1D, 200D, 0D}, {m.NUD_retry.Value, m.NUD_timeout.Value, m.LST_adr.Items.Count})
                       Assert.False(m.venderdt)
                   End Sub)
    End Sub

    <Fact>
    Sub Closing_saves_settings_that_the_next_start_reads()
        Remove("PingPong.dt")
        WithWindow(Sub(m)
                       m.NUD_retry.Value = 4
                       m.NUD_timeout.Value = 1000
                       m.LST_adr.Items.AddRange({"127.000.000.001～127.000.000.003", "127.000.000.005～127.000.000.005"})
                   End Sub)

        ' Closing writes retry, timeout and the entries, one per line, in list order.
        Dim saved = {"4", "1000", "127.000.000.001～127.000.000.003", "127.000.000.005～127.000.000.005"}
        Assert.Equal(saved, File.ReadAllLines(Path.Combine(Folder, "PingPong.dt")))
        ' The closed default instance is replaced by a fresh one, which must read the same values
        ' back.
        WithWindow(Sub(m) Assert.Equal(saved, {m.NUD_retry.Value.ToString(), m.NUD_timeout.Value.ToString()}.Concat(m.LST_adr.Items.Cast(Of String))))
    End Sub

End Class
