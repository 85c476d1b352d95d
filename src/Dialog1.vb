''' <summary>
''' Asks for a new font's layout when it has no .cfg yet: a BFW strip, or a grid of cells of the
''' given size.
''' </summary>
Public Class Dialog1
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Open Font reads these as soon as ShowDialog returns, then writes them into the new .cfg.
        Form1.IsBFWFont = CheckBox1.Checked
        Form1.CharFontWidth = NumericUpDown1.Value
        Form1.CharFontHeight = NumericUpDown2.Value
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
