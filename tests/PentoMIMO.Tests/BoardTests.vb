''' <summary>
''' Plays hexoMINO03 through its engine with commands and mouse events, then checks the held piece,
''' the tray and the stage map, which it reads from private fields. xUnit makes a new instance for
''' each test, so each test gets a fresh form and, through InTempFolder, its own working folder. A
''' held index of -1 means nothing is held.
''' </summary>
Public Class BoardTests
    Inherits InTempFolder
    Implements IDisposable

    Private ReadOnly board As New Board03

    Public Sub Dispose() Implements IDisposable.Dispose
        board.Dispose()
    End Sub

    ''' <summary>
    ''' Scans with x outer and y inner, so the cells of a vertical piece come out top to bottom;
    ''' entry -1 gives the blocked cells and 0 the empty ones.
    ''' </summary>
    Private Function PlacedCells(entry As Integer) As List(Of Point)
        Dim cells As New List(Of Point)
        For x = 0 To hexostage.COLNO - 1
            For y = 0 To hexostage.ROWNO - 1
                If board.Stage.stageMap(x, y) = entry Then cells.Add(New Point(x, y))
            Next
        Next
        Return cells
    End Function

    <Fact>
    Sub TakeCycleTurnMoveAndPlace()
        ' Down and Up step between neighbouring tray entries; Right and Left step piece 1's
        ' variant from 1 to 2 and back.
        board.Take(1)
        Assert.Equal(1, board.Held.IX)
        board.engine.acceptCommandEvents("DOWN")
        Assert.Equal(2, board.Held.IX)
        board.engine.acceptCommandEvents("UP")
        Assert.Equal(1, board.Held.IX)
        board.engine.acceptCommandEvents("RIGHT")
        Assert.Equal(2, board.Held.elm.hexoIX)
        board.engine.acceptCommandEvents("LEFT")
        Assert.Equal(1, board.Held.elm.hexoIX)

        ' a click on the held piece turns it
        board.Mouse("DOWN", board.Held.elm.hexoCellDest(0))
        board.Mouse("CLICK", board.Held.elm.hexoCellDest(0))
        board.Mouse("UP", board.Held.elm.hexoCellDest(0))
        Assert.Equal(2, board.Held.elm.hexoIX)

        ' Variant 2 is "######" after one quarter turn, so with its corner at (0, 0) it fills
        ' column 0, rows 0 to 5.
        board.MoveTo(New Point(0, 0))
        board.engine.acceptCommandEvents("ENTER")
        Assert.Equal(-1, board.Held.IX)
        Assert.Equal(Enumerable.Range(0, 6).Select(Function(y) New Point(0, y)), PlacedCells(1))

        ' a drag released on the board places the piece there
        board.Take(2)
        board.Mouse("DOWN", board.Held.elm.hexoCellDest(0))
        board.Mouse("MOVE", New Point(2, 0))
        board.Mouse("CLICK", New Point(2, 0))
        board.Mouse("UP", New Point(2, 0))
        Assert.Equal(-1, board.Held.IX)
        Assert.Equal(6, PlacedCells(2).Count)
        Assert.Contains(New Point(2, 1), PlacedCells(2))
    End Sub

    <Fact>
    Sub PlacesThatOverlapLeaveTheBoardOrCoverABlockedCellAreRefused()
        board.Take(1)
        board.engine.acceptCommandEvents("ENTER")
        Assert.Equal(6, PlacedCells(1).Count)

        board.Take(2)
        ' Unturned, piece 2 is a row of five with one cell under it. At (12, 3) the row runs past
        ' the last column, 14, and at (5, 7) it crosses the blocked cells at columns and rows 6 to
        ' 8.
        For Each corner In {board.Held.CRN, New Point(12, 3), New Point(5, 7)}
            board.MoveTo(corner)
            board.engine.acceptCommandEvents("ENTER")
            Assert.Equal(2, board.Held.IX)
            Assert.Empty(PlacedCells(2))
        Next
        Assert.Equal(9, PlacedCells(-1).Count)
    End Sub

    <Fact>
    Sub DeleteOrAReleaseOffTheBoardReturnsAPieceAndAPressPicksAPlacedOneUp()
        board.Take(1)
        board.engine.acceptCommandEvents("DELETE")
        Assert.Equal(-1, board.Held.IX)

        board.Take(1)
        board.engine.acceptCommandEvents("ENTER")
        board.Mouse("DOWN", New Point(9, 0))
        Assert.Equal(1, board.Held.IX)
        Assert.Empty(PlacedCells(1))
        Assert.Equal(setTYPE.inLIB, board.Tray(1).type)

        board.Mouse("MOVE", New Point(3, 3))
        board.Mouse("CLICK", New Point(3, 3))
        ' Pixel x -10 lies left of the canvas, so this release is off the board and the piece
        ' returns to the tray.
        board.engine.acceptMouseEvents("UP", -10, 10)
        Assert.Equal(-1, board.Held.IX)
        Assert.Empty(PlacedCells(1))
    End Sub

    <Fact>
    Sub TrayAndVariantStepsWrapAround()
        board.Take(2)
        board.engine.acceptCommandEvents("ENTER")
        ' With entry 2 placed, Down from 36 wraps to 1 and then skips 2; two Ups go back over 1 to
        ' 36.
        board.Take(36)
        board.engine.acceptCommandEvents("DOWN")
        Assert.Equal(1, board.Held.IX)
        board.engine.acceptCommandEvents("DOWN")
        Assert.Equal(3, board.Held.IX)
        board.engine.acceptCommandEvents("UP")
        board.engine.acceptCommandEvents("UP")
        Assert.Equal(36, board.Held.IX)

        ' Entry 36 copies piece 7, whose variants are 1 + 8 × 6 = 49 to 56, so Left from 49 wraps
        ' to 56.
        board.engine.acceptCommandEvents("LEFT")
        Assert.Equal(56, board.Held.elm.hexoIX)
        board.engine.acceptCommandEvents("RIGHT")
        Assert.Equal(49, board.Held.elm.hexoIX)
    End Sub

    <Fact>
    Sub TheLastPieceSaysGoalWritesOneHistoryLineAndStartsANewGame()
        Dim last = board.Tray(36)
        Dim boxes = Answering(Sub() board.PlaceAll(), DialogResult.OK)
        Assert.Equal({"MessageBoxForm hexoMINO "}, boxes)

        Dim lines = IO.File.ReadAllLines(PentoMIMO.My.Resources.hexoMAX_file)
        Dim fields = lines.Single().Split(","c)
        Assert.Equal({"hexoMINO03", "15", "15"}, {fields(0), fields(4), fields(5)})
        ' Six header fields, ten for each of the 37 records, and one more field: 377.
        Assert.Equal(6 + 37 * 10 + 1, fields.Length)

        Assert.Equal(9, PlacedCells(-1).Count)
        ' A new game follows the goal, with 225 - 9 = 216 empty cells.
        Assert.Equal(15 * 15 - 9, PlacedCells(0).Count)
        Assert.All(board.Tray.Skip(1), Sub(s) Assert.Equal(setTYPE.inLIB, s.type))
    End Sub

    <Fact>
    Sub NewAsksTheSecondTimeAndExitAsks()
        board.Take(1)
        board.engine.acceptCommandEvents("ENTER")
        Assert.Single(Answering(Sub() board.engine.acceptCommandEvents("NEW"), DialogResult.Cancel))
        Assert.Equal(6, PlacedCells(1).Count)
        Assert.Single(Answering(Sub() board.engine.acceptCommandEvents("NEW"), DialogResult.OK))
        Assert.Empty(PlacedCells(1))

        Assert.Single(Answering(Sub() board.engine.acceptCommandEvents("EXIT"), DialogResult.Cancel))
        board.Take(1)
        Assert.Equal(1, board.Held.IX)
    End Sub

    <Fact>
    Sub FullScreenDrawsTheBoardAndNotTheTray()
        Dim canvas As New Bitmap(300, 300), tray As New Bitmap(900, 50)
        Dim engine As New hexointerface(300, 300, Graphics.FromImage(canvas), Graphics.FromImage(tray),
            PentoMIMO.My.Resources.hexoMAX03_title, PentoMIMO.My.Resources.hexoMAX03_col, PentoMIMO.My.Resources.hexoMAX03_row,
            PentoMIMO.My.Resources.hexoMAX03_map, PentoMIMO.My.Resources.hexomax_icon, PentoMIMO.My.Resources.hexoMAX03_backimage,
            PentoMIMO.My.Resources.hexoMAX03_notused)
        engine.setValues(Graphics.FromImage(canvas), 300, 300)
        engine.acceptCommandEvents("NEW")
        ' A new bitmap starts fully transparent, so alpha 255 shows that New drew on the canvas
        ' and alpha 0 that it left the tray bitmap alone.
        Assert.Equal(255, CInt(canvas.GetPixel(10, 10).A))
        Assert.Equal(0, CInt(tray.GetPixel(10, 10).A))
    End Sub
End Class
