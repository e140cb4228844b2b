Namespace My
    ' The start: with MyType WindowsForms the compiler supplies Main, which opens this form.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.PentoMIMO.hexoGameStart
        End Sub

        ' Under Mono, Application.Exit called in a dialog (the viewer's Exit, the boards' EXIT) closes
        ' every form, but its quit message goes to the closed dialog and the start window's message
        ' loop waits on; once that window is gone, the loop is ended here.
        Protected Overrides Sub OnRun()
            OnCreateMainForm()
            AddHandler MainForm.Disposed, Sub(sender, e)
                                              ApplicationContext.MainForm = Nothing
                                              AddHandler Windows.Forms.Application.Idle, Sub() Windows.Forms.Application.ExitThread()
                                          End Sub
            MyBase.OnRun()
        End Sub
    End Class
End Namespace
