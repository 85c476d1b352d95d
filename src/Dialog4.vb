''' <summary>
''' Picks the encoding that Load Table and Edit > From File read their files with.
''' </summary>
Public Class Dialog4
    Public Encoding As System.Text.Encoding = System.Text.Encoding.UTF8

    Private Sub Dialog4_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible = False Then Exit Sub
        ' The list is filled once; each showing selects the encoding in use, so a Cancel is not kept.
        If ComboBox1.Items.Count = 0 Then
            ComboBox1.DisplayMember = "Name"
            ComboBox1.Items.AddRange(System.Text.Encoding.GetEncodings())
        End If
        For Each Info As System.Text.EncodingInfo In ComboBox1.Items
            If Info.CodePage = Encoding.CodePage Then ComboBox1.SelectedItem = Info
        Next
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Encoding = CType(ComboBox1.SelectedItem, System.Text.EncodingInfo).GetEncoding()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
