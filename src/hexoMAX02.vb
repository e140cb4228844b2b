''' <summary>
''' Runs a second hexomino puzzle screen the same way as the first, building a hexointerface from
''' the Canvas and inLibrary drawing surfaces and the hexoMAX02 resources, then forwarding all input
''' to it. Load has to run before any handler, because each one dereferences hexomax. Key presses
''' become command strings for acceptCommandEvents. Canvas mouse events become tagged calls to
''' acceptMouseEvents with pixel coordinates. Presses on inLibrary use acceptMouseEventInLIb, which
''' takes coordinates only.
''' </summary>
Public Class hexoMAX02
    ' create a hexoMINO object
    Public hexomax As hexointerface

    Private Sub hexoMAX02_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' define a graphic object and pass to the hexomino interface 
        Dim g As System.Drawing.Graphics = Canvas.CreateGraphics
        Dim g_inLB As Graphics = inLibrary.CreateGraphics
        Me.Text = My.Resources.hexoMAX_title_for_all
        hexomax_symbol.Image = My.Resources.hexoMINO02_SYMBOL
        ' The call matches the other screens' and differs only in the hexoMAX02 resource set;
        ' title, column, row, map, background and notused all come from that set, while the icon
        ' is shared.
        hexomax = New hexointerface(Canvas.Width, Canvas.Height, g, g_inLB,
        My.Resources.hexoMAX02_title, My.Resources.hexoMAX02_col, My.Resources.hexoMAX02_row, My.Resources.hexoMAX02_map,
        My.Resources.hexomax_icon, My.Resources.hexoMAX02_backimage, My.Resources.hexoMAX02_notused)

        ' reset the refresh manibulation
        Me.Refresh()
        ' initialize the hexomino interface
        hexomax.setValues(Canvas.CreateGraphics, Canvas.Width,
                        Canvas.Height, False)
        ' start the hexomino
        hexomax.acceptCommandEvents("NEW")
    End Sub

    ''' <summary>
    ''' Six keys map to fixed command strings and every other key falls through without effect; the
    ''' UP and DOWN commands here are separate from the mouse tags below because they go to
    ''' acceptCommandEvents.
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
    ''' <summary>
    ''' A double click delivers a full single click (DOWN, CLICK, UP) before DCLICK, because
    ''' WinForms raises MouseDoubleClick only on the second press, followed by another DOWN and UP.
    ''' </summary>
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
