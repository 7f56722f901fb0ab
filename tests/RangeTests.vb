''' <summary>
''' Tests the add, modify and delete buttons of the range list by driving the F_add_adr dialog from
''' inside Answering. Edit reads the five number boxes the dialog shows when it opens, overwrites as
''' many as it was given, and presses OK. Each test deletes PingPong.dt first, so the window starts
''' with an empty range list.
''' </summary>
Public Class RangeTests

    ''' <summary>Opens the range dialog by button, gives the numbers it shows, sets new ones (if any) and presses OK.</summary>
    Function Edit(button As Button, ParamArray numbers() As Decimal) As Decimal()
        ' Stays Nothing when no dialog opens, which is how a click that does nothing shows up.
        Dim shown As Decimal() = Nothing
        Answering(Sub(f)
                      Dim d = CType(f, F_add_adr)
                      ' Numbers are matched to these boxes by position; boxes past the end of
                      ' numbers keep what the dialog put in them.
                      Dim boxes = {d.NUD_ip_from0, d.NUD_ip_from1, d.NUD_ip_from2, d.NUD_ip_from3, d.NUD_ip_to3}
                      shown = boxes.Select(Function(b) b.Value).ToArray()
                      For i = 0 To numbers.Length - 1
                          boxes(i).Value = numbers(i)
                      Next
                      d.OK_Button.PerformClick()
                  End Sub, Sub() button.PerformClick())
        Return shown
    End Function

    <Fact>
    Sub Add_shows_the_default_range_and_adds_the_entry_in_order()
        Remove("PingPong.dt")
        WithWindow(Sub(m)
                       Assert.Equal({192D, 168D, 0D, 1D, 254D}, Edit(m.B_add_adr, 127, 0, 0, 12, 9))
                       Assert.Equal({"127.000.000.009～127.000.000.012"}, m.LST_adr.Items.Cast(Of String))
                   End Sub)
    End Sub

    <Fact>
    Sub Modify_overwrites_the_selected_entry_and_needs_a_selection()
        Remove("PingPong.dt")
        WithWindow(Sub(m)
                       m.LST_adr.Items.AddRange({"127.000.000.001～127.000.000.003", "127.000.000.005～127.000.000.006"})
                       ' With nothing selected, modify opens no dialog, so Edit returns Nothing.
                       Assert.Null(Edit(m.B_mod_adr))

                       m.LST_adr.SelectedIndex = 1
                       ' The dialog is prefilled from the selected entry (5 to 6), and OK replaces
                       ' that entry in place with 5 to 8.
                       Assert.Equal({127D, 0D, 0D, 5D, 6D}, Edit(m.B_mod_adr, 127, 0, 0, 5, 8))
                       Assert.Equal({"127.000.000.001～127.000.000.003", "127.000.000.005～127.000.000.008"}, m.LST_adr.Items.Cast(Of String))
                   End Sub)
    End Sub

    <Fact>
    Sub Delete_removes_the_selected_entry_after_a_yes()
        Remove("PingPong.dt")
        WithWindow(Sub(m)
                       m.LST_adr.Items.AddRange({"127.000.000.001～127.000.000.003", "127.000.000.005～127.000.000.006"})
                       ' With no selection, delete opens no window at all.
                       Assert.Empty(Answering(Reply(DialogResult.Yes), Sub() m.B_del_adr.PerformClick()))

                       m.LST_adr.SelectedIndex = 1
                       ' A No on the message box leaves both entries.
                       Answering(Reply(DialogResult.No), Sub() m.B_del_adr.PerformClick())
                       Assert.Equal(2, m.LST_adr.Items.Count)

                       m.LST_adr.SelectedIndex = 1
                       ' Yes removes only the selected second entry.
                       Answering(Reply(DialogResult.Yes), Sub() m.B_del_adr.PerformClick())
                       Assert.Equal({"127.000.000.001～127.000.000.003"}, m.LST_adr.Items.Cast(Of String))
                   End Sub)
    End Sub

End Class
