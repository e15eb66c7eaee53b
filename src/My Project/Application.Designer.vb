Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.GDT.AnaForm
        End Sub
    End Class
End Namespace
