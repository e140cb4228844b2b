Namespace My
    ' The start: with MyType WindowsForms the compiler supplies Main, which opens this form.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.PentoMIMO.hexoGameStart
        End Sub
    End Class
End Namespace
