Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.SolteRa.Start_Form
        End Sub
    End Class
End Namespace
