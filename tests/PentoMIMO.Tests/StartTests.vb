''' <summary>
''' Builds the application object by reflection, because its class and these members are not public,
''' lets it create the start form, and checks the form's type and caption. It then clicks four
''' pictures through PictureBox's protected OnClick. Each picture opens a modal window that is
''' answered Cancel, and the recorded type names show which one opened.
''' </summary>
Public Class StartTests
    Inherits InTempFolder

    <Fact>
    Sub StartWindowHasTheTitleAndItsPicturesOpenTheBoardsAndTheViewer()
        Dim appType = GetType(hexoGameStart).Assembly.GetType("PentoMIMO.My.MyApplication")
        Dim app = Activator.CreateInstance(appType, True)
        appType.GetMethod("OnCreateMainForm", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(app, Nothing)
        Dim start As Form = appType.GetProperty("MainForm", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(app)
        start.Show()
        Assert.IsType(Of hexoGameStart)(start)
        Assert.Equal(PentoMIMO.My.Resources.hexoMAX_title_for_all, start.Text)

        Dim opened As New List(Of String)
        For Each picture In {"PictureBox3", "PictureBox6", "PictureBox1", "PictureBox9"}
            Dim click = GetType(PictureBox).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic)
            opened.AddRange(Answering(Sub() click.Invoke(start.Controls(picture), {EventArgs.Empty}), DialogResult.Cancel))
        Next
        ' Three pictures open boards 01 to 03 and the fourth opens the viewer, each as a modal
        ' window captioned hexoMINO.
        Assert.Equal({"hexoMAX01 hexoMINO", "hexoMAX02 hexoMINO", "hexoMAX03 hexoMINO", "hexoMINOView hexoMINO"}, opened)
        start.Close()
    End Sub
End Class
