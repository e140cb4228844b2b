''' <summary>
''' Sets the window title from a resource when the form loads. Each of the four picture-box clicks
''' opens a different game form modally and waits until it closes. The click handler then disposes
''' that form, so each click starts from a fresh instance.
''' </summary>
Public Class hexoGameStart
    Private Sub hexoGameStart_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = My.Resources.hexoMAX_title_for_all
    End Sub

    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles PictureBox6.Click
        Dim gameForm As New hexoMAX02
        gameForm.ShowDialog()
        gameForm.Dispose()
    End Sub

    Private Sub PictureBox9_Click(sender As Object, e As EventArgs) Handles PictureBox9.Click
        Dim hexoGameView As New hexoMINOView
        hexoGameView.ShowDialog()
        hexoGameView.Dispose()
    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        Dim gameForm As New hexoMAX01
        gameForm.ShowDialog()
        gameForm.Dispose()
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Dim gameForm As New hexoMAX03
        gameForm.ShowDialog()
        gameForm.Dispose()
    End Sub
End Class
