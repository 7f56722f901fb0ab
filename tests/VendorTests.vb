''' <summary>
''' Tests the vendor import, which turns each "(hex)" line of oui.txt into a 34-byte vender.dt
''' record: the 8-character prefix and then the name, padded or cut to 26 characters. Records are
''' joined without separators, and lines of any other kind are skipped. It also checks that a
''' missing oui.txt leads to a message and leaves vender.dt absent.
''' </summary>
Public Class VendorTests

    <Fact>
    Sub Import_makes_a_34_byte_record_for_each_hex_line()
        Remove("PingPong.dt")
        WithWindow(Sub(m)
                       ImportVendors(m, Oui)
                       Assert.True(m.venderdt)
                   End Sub)
        ' For example, "Test Host Networks Incorporated" is cut to "Test Host Networks Incorpo",
        ' and "Example Devices" is padded with 11 spaces.
        Assert.Equal("00-11-22Example Devices           " & "AA-BB-CCTest Host Networks Incorpo" & "F0-0F-00Last Example              ",
                     File.ReadAllText(Path.Combine(Folder, "vender.dt")))
    End Sub

    <Fact>
    Sub Import_without_oui_txt_shows_the_message_and_makes_nothing()
        Remove("PingPong.dt")
        Remove("vender.dt")
        Remove("oui.txt")
        WithWindow(Sub(m)
                       ' The dialog stays open after the message, so that oui.txt can be put in place; Cancel leaves it.
                       Dim opened = Answering(Sub(f)
                                                  ' OK shows the message, which the timer answers
                                                  ' while the click is still running; Cancel then
                                                  ' closes the dialog that stayed open.
                                                  Reply(DialogResult.OK)(f)
                                                  If TypeOf f Is F_set_vnd Then CType(f, F_set_vnd).Cancel_Button.PerformClick()
                                              End Sub, Sub() m.B_mk_vender.PerformClick())
                       Assert.IsType(Of F_set_vnd)(opened(0))
                       ' The second window is the program's message box, told apart by its title.
                       Assert.Equal("PingPongメッセージ", opened(1).Text)
                       Assert.False(m.venderdt)
                   End Sub)
        Assert.False(File.Exists(Path.Combine(Folder, "vender.dt")))
    End Sub

End Class
