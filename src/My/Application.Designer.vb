Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = New Global.MyAstrogator.Main()
        End Sub
    End Class
End Namespace
