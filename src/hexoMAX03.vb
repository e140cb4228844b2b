''' <summary>
''' Runs a third hexomino puzzle screen, handing the Canvas and inLibrary drawing surfaces and the
''' hexoMAX03 resources to a new hexointerface and then relaying user input to it. Every handler
''' uses hexomax, so none may run before Load has assigned it. Keyboard input becomes command
''' strings through acceptCommandEvents. Canvas mouse input goes through acceptMouseEvents with a
''' tag and pixel coordinates. Library presses use acceptMouseEventInLIb with coordinates only.
''' </summary>
Public Class hexoMAX03
    ' create a hexoMINO object
    Public hexomax As hexointerface

    Private Sub hexoMAX03_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' define a graphic object and pass to the hexomino interface 
        Dim g As System.Drawing.Graphics = Canvas.CreateGraphics
        Dim g_inLB As Graphics = inLibrary.CreateGraphics
        Me.Text = My.Resources.hexoMAX_title_for_all
        ' Unlike the other screens, the symbol image comes from a hexoMAX03-named resource rather
        ' than a hexoMINO-named one.
        hexomax_symbol.Image = My.Resources.hexoMAX03_SYMBOL
        hexomax = New hexointerface(Canvas.Width, Canvas.Height, g, g_inLB,
        My.Resources.hexoMAX03_title, My.Resources.hexoMAX03_col, My.Resources.hexoMAX03_row, My.Resources.hexoMAX03_map,
        My.Resources.hexomax_icon, My.Resources.hexoMAX03_backimage, My.Resources.hexoMAX03_notused)

        ' reset the refresh manibulation
        Me.Refresh()
        ' initialize the hexomino interface
        hexomax.setValues(Canvas.CreateGraphics, Canvas.Width,
                        Canvas.Height, False)
        ' start the hexomino
        hexomax.acceptCommandEvents("NEW")
    End Sub

    ''' <summary>
    ''' Only arrow keys, Enter and Delete are passed on, each as a fixed string; unlisted keys do
    ''' nothing, and these UP and DOWN strings are commands, not the mouse tags used below.
    ''' </summary>
    Private Sub Form1_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Up Then
            hexomax.acceptCommandEvents("UP")
        ElseIf e.KeyCode = Keys.Down Then
            hexomax.acceptCommandEvents("DOWN")
        ElseIf e.KeyCode = Keys.Left Then
            hexomax.acceptCommandEvents("LEFT")
        ElseIf e.KeyCode = Keys.Right Then
            hexomax.acceptCommandEvents("RIGHT")
        ElseIf e.KeyCode = Keys.Enter Then
            hexomax.acceptCommandEvents("ENTER")
        ElseIf e.KeyCode = Keys.Delete Then
            hexomax.acceptCommandEvents("DELETE")
        End If
    End Sub

    Private Sub Canvas_MouseClick(sender As Object, e As MouseEventArgs) Handles Canvas.MouseClick
        hexomax.acceptMouseEvents("CLICK", e.X, e.Y)
    End Sub
    Private Sub Canvas_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Canvas.MouseDoubleClick
        hexomax.acceptMouseEvents("DCLICK", e.X, e.Y)
    End Sub
    Private Sub Canvas_MouseDown(sender As Object, e As MouseEventArgs) Handles Canvas.MouseDown
        hexomax.acceptMouseEvents("DOWN", e.X, e.Y)
    End Sub
    Private Sub Canvas_MouseMove(sender As Object, e As MouseEventArgs) Handles Canvas.MouseMove
        hexomax.acceptMouseEvents("MOVE", e.X, e.Y)
    End Sub
    Private Sub Canvas_MouseUp(sender As Object, e As MouseEventArgs) Handles Canvas.MouseUp
        hexomax.acceptMouseEvents("UP", e.X, e.Y)
    End Sub

    ''' <summary>
    ''' inLibrary has its own Graphics from Load and its own method; only a press is forwarded, so
    ''' movement and release over it never reach the interface.
    ''' </summary>
    Private Sub inLibrary_MouseDown(sender As Object, e As MouseEventArgs) Handles inLibrary.MouseDown
        hexomax.acceptMouseEventInLIb(e.X, e.Y)
    End Sub

End Class
