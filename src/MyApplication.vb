Namespace My
    ' The compiler supplies Sub Main and the rest of My.Application; this part names the startup form.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.TheCheat.Form1
        End Sub
    End Class
End Namespace
