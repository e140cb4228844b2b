''' <summary>
''' Runs one hexomino puzzle screen by building a hexointerface from the Canvas and inLibrary
''' drawing surfaces plus this form's resources, then forwarding user input to it. Load must run
''' first, since every handler calls into hexomax and it stays Nothing until then. Keys become
''' command strings for acceptCommandEvents. Canvas mouse events go to acceptMouseEvents with a tag
''' and pixel coordinates. Presses on inLibrary go to acceptMouseEventInLIb with coordinates only.
''' </summary>
Public Class hexoMAX01
    ' create a hexoMINO object
    Public hexomax As hexointerface

    Private Sub tetraMINI01_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' define a graphic object and pass to the hexomino interface 
        Dim g As System.Drawing.Graphics = Canvas.CreateGraphics
        Dim g_inLB As Graphics = inLibrary.CreateGraphics
        Me.Text = My.Resources.hexoMAX_title_for_all
        hexomax_symbol.Image = My.Resources.hexoMINO01_SYMBOL
        ' The canvas size passed here is read once at load; setValues below is given the same
        ' width and height together with a second Graphics created from Canvas.
        hexomax = New hexointerface(Canvas.Width, Canvas.Height, g, g_inLB,
        My.Resources.hexoMAX01_title, My.Resources.hexoMAX01_col, My.Resources.hexoMAX01_row, My.Resources.hexoMAX01_map,
        My.Resources.hexomax_icon, My.Resources.hexoMAX01_backimage, My.Resources.hexoMAX01_notused)

        ' reset the refresh manibulation
        Me.Refresh()
        ' initialize the hexomino interface
        hexomax.setValues(Canvas.CreateGraphics, Canvas.Width,
                        Canvas.Height, False)
        ' start the hexomino
        hexomax.acceptCommandEvents("NEW")
    End Sub

    ''' <summary>
    ''' Only these six keys are forwarded and any other key is ignored; UP and DOWN here are
    ''' commands, kept apart from the mouse tags of the same name below because they reach a
    ''' different method.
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

    ''' <summary>
    ''' A single click arrives as DOWN, CLICK, UP in that order at the same point, since WinForms
    ''' raises MouseDown, then MouseClick, then MouseUp.
    ''' </summary>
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

    Private Sub inLibrary_MouseDown(sender As Object, e As MouseEventArgs) Handles inLibrary.MouseDown
        hexomax.acceptMouseEventInLIb(e.X, e.Y)
    End Sub
End Class
