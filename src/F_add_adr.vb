''' <summary>
''' A dialog for adding or editing one address-range entry in F_main.LST_adr, where both ends share
''' the first three parts and differ only in the last. On load, mode 1 (F_main.imode = 1) fills the
''' spinners from the selected entry, and any other mode fills them with defaults. OK orders the
''' last-part bounds, builds both addresses with ip_str, then replaces or appends the entry.
''' </summary>
Public Class F_add_adr

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim str_ip As String
        Dim tmp_d As Integer
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' Reversed bounds are swapped so the entry always lists the lower value first.
        If NUD_ip_from3.Value > NUD_ip_to3.Value Then
            tmp_d = NUD_ip_to3.Value
            NUD_ip_to3.Value = NUD_ip_from3.Value
            NUD_ip_from3.Value = tmp_d
        End If
        str_ip = ip_str(NUD_ip_from0.Value, NUD_ip_from1.Value, NUD_ip_from2.Value, NUD_ip_from3.Value)
        str_ip += "～" & ip_str(NUD_ip_from0.Value, NUD_ip_from1.Value, NUD_ip_from2.Value, NUD_ip_to3.Value)
        ' Mode 1 overwrites the selected entry instead of adding one.
        If F_main.imode = 1 Then
            F_main.LST_adr.Items(F_main.LST_adr.SelectedIndex) = str_ip
        Else
            F_main.LST_adr.Items.Add(str_ip)
        End If
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' Each part is padded by putting "000" in front and keeping the last three characters, so "7"
    ''' becomes "0007" and then "007". This gives every entry the fixed width that the load offsets
    ''' read back.
    ''' </summary>
    Private Function ip_str(ByVal ip0 As String, ByVal ip1 As String, ByVal ip2 As String, ByVal ip3 As String) As String
        Dim str_ip As String
        Dim str_tmp As String = "000" & ip0
        str_ip = str_tmp.Substring(str_tmp.Length - 3, 3) & "."
        str_tmp = "000" & ip1
        str_ip = str_ip & str_tmp.Substring(str_tmp.Length - 3, 3) & "."
        str_tmp = "000" & ip2
        str_ip = str_ip & str_tmp.Substring(str_tmp.Length - 3, 3) & "."
        str_tmp = "000" & ip3
        str_ip += str_tmp.Substring(str_tmp.Length - 3, 3)
        Return str_ip
    End Function

    Private Sub F_add_adr_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If F_main.imode = 1 Then
            ' Mode 1 needs an entry selected and written in ip_str's layout. The three-character
            ' pieces are converted to numbers when they are assigned to Value.
            Dim sel As String = F_main.LST_adr.SelectedItem
            NUD_ip_from0.Value = sel.Substring(0, 3)
            NUD_ip_from1.Value = sel.Substring(4, 3)
            NUD_ip_from2.Value = sel.Substring(8, 3)
            NUD_ip_from3.Value = sel.Substring(12, 3)
            ' The offsets depend on that fixed width: the first address takes 15 characters, "～"
            ' sits at 15, and the second address's last part starts at 16 + 12 = 28.
            NUD_ip_to3.Value = sel.Substring(28, 3)
        Else
            ' A new entry starts from this default range.
            NUD_ip_from0.Value = 192
            NUD_ip_from1.Value = 168
            NUD_ip_from2.Value = 0
            NUD_ip_from3.Value = 1
            NUD_ip_to3.Value = 254
        End If

    End Sub
End Class
