''' <summary>
''' Drives the history viewer on history files written for each test. On its first call, WriteGames
''' plays hexoMINO03 to its goal and keeps that history line in a shared field. Each call then
''' copies the line under every title and start date it is given. The tests read the list box, the
''' sort buttons, the thumbnail files and the viewer's image.
''' </summary>
Public Class ViewerTests
    Inherits InTempFolder
    Implements IDisposable

    ' A history line as finishing hexoMINO03 writes it, made once by the board.
    Private Shared finishedLine As String
    Private view As hexoMINOView

    Public Sub Dispose() Implements IDisposable.Dispose
        view?.Dispose()
    End Sub

    ''' <summary>
    ''' Writes the history file: the finished game once a start date, under the title given with it.
    ''' </summary>
    Private Sub WriteGames(ParamArray games() As (title As String, start As Date))
        ' The first call plays the board in that test's folder; later calls reuse the line, and
        ' every call overwrites the file with its own games.
        If finishedLine Is Nothing Then
            Using board As New Board03
                Answering(Sub() board.PlaceAll(), DialogResult.OK)
            End Using
            finishedLine = IO.File.ReadAllLines(PentoMIMO.My.Resources.hexoMAX_file).Single()
        End If
        Dim fields = finishedLine.Split(","c)
        ' Only title and start change; the rest of the line stays as the board wrote it.
        IO.File.WriteAllText(PentoMIMO.My.Resources.hexoMAX_file, String.Concat(games.Select(
            Function(g) g.title & "," & g.start & "," & String.Join(",", fields.Skip(2)) & vbCrLf)))
    End Sub

    Private Function Open() As hexoMINOView
        view = New hexoMINOView
        view.Show()
        Return view
    End Function

    Private ReadOnly Property List As ListBox
        Get
            Return view.Controls("hexoMAXList")
        End Get
    End Property

    ''' <summary>
    ''' getOne builds the same name from the date it parses back out of the line; whole-hour dates
    ''' keep their Ticks through that text.
    ''' </summary>
    Private Shared Function Thumbnail(start As Date) As String
        Return "hexoMINO" & start.Ticks & "S.jpg"
    End Function

    Private Shared ReadOnly day1 As New Date(2026, 3, 1, 9, 0, 0), day2 As New Date(2026, 3, 2, 9, 0, 0), day3 As New Date(2026, 3, 3, 9, 0, 0)

    <Fact>
    Sub WithoutAHistoryFileItSaysNoDataFileAndLeavesOnlyExit()
        Open()
        Assert.Contains(" -----   NO DATA FILE   -----", List.Items.Cast(Of String))
        Dim enabled = view.Controls.Cast(Of Control).Where(Function(c) TypeOf c IsNot PictureBox AndAlso c.Enabled)
        Assert.Equal({"command_exit"}, enabled.Select(Function(c) c.Name))
    End Sub

    <Fact>
    Sub AFileWithNoUsableLineSaysNoData()
        ' A line too short to hold a game gives NO DATA and a disabled list.
        IO.File.WriteAllText(PentoMIMO.My.Resources.hexoMAX_file, "short" & vbCrLf)
        Open()
        Assert.Contains(" -----   NO DATA   -----", List.Items.Cast(Of String))
        Assert.False(List.Enabled)
    End Sub

    <Fact>
    Sub ListsOneLinePerGameAndTheSortButtonsReorderIt()
        WriteGames(("B", day2), ("A", day3), ("C", day1))
        Open()
        ' Items keep file order as "number title start"; titles hold no space, so the second word
        ' of each item is its title.
        Assert.Equal({"1 B " & day2, "2 A " & day3, "3 C " & day1}, List.Items.Cast(Of String))

        Dim order = Function(button As String)
                        CType(view.Controls(button), RadioButton).Checked = True
                        Return String.Concat(List.Items.Cast(Of String).Select(Function(item) item.Split(" "c)(1)))
                    End Function
        ' Gr sorts by title and DT by start date, so ascending start puts C (day 1) before B (day
        ' 2) and A (day 3).
        Assert.Equal("ABC", order("orderByGrAsc"))
        Assert.Equal("CBA", order("orderByGrDesc"))
        Assert.Equal("CBA", order("orderByDTAsc"))
        Assert.Equal("ABC", order("orderByDTDesc"))
    End Sub

    <Fact>
    Sub ChoosingALineShowsThatLinesGameInAnySortOrder()
        WriteGames(("A", day1), ("B", day2))
        Open()
        CType(view.Controls("orderByDTDesc"), RadioButton).Checked = True
        List.SelectedIndex = -1
        List.SelectedIndex = 0
        Assert.True(IO.File.Exists(Thumbnail(day2)))
        Assert.False(IO.File.Exists(Thumbnail(day1)))
        Using thumb = Image.FromFile(Thumbnail(day2))
            ' 150 = 15 cells at 10 px each.
            Assert.Equal(New Size(150, 150), thumb.Size)
        End Using
        List.SelectedIndex = -1
    End Sub

    <Fact>
    Sub AnimateBlacksTheBoardOutThenAddsThePiecesBackInTheOrderPlaced()
        WriteGames(("A", day1))
        Open()
        List.SelectedIndex = 0
        Dim cellColour = Function(entry As Integer)
                             Dim cell = Board03.CellsOf(entry)(0)
                             ' Samples the middle of the entry's first tiling cell in the viewer's
                             ' image, at 100 px a cell.
                             Using shown As Bitmap = Peek(hexoMINOView.hexoInterFace, "hexoGameView", "hexoview").getImage()
                                 Return shown.GetPixel(cell.X * 100 + 50, cell.Y * 100 + 50).ToArgb()
                             End Using
                         End Function
        Dim black = Color.Black.ToArgb()

        hexoMINOView.hexoInterFace.acceptCommandAnimate()
        Assert.Equal(black, cellColour(1))
        ' PlaceAll placed entries 1 to 36 in order, so the first tick brings back entry 1 alone
        ' and 35 more ticks bring back the rest.
        hexoMINOView.hexoInterFace.animatePentoOne()
        Assert.NotEqual(black, cellColour(1))
        Assert.Equal(black, cellColour(2))
        For tick = 2 To 36
            hexoMINOView.hexoInterFace.animatePentoOne()
        Next
        Assert.All(Enumerable.Range(1, 36), Sub(entry) Assert.NotEqual(black, cellColour(entry)))
    End Sub

    <Fact>
    Sub PrintingPutsTwelveGamesAPage()
        Dim games = Enumerable.Range(1, 13).Select(Function(d) ("G", New Date(2026, 1, d, 9, 0, 0))).ToArray()
        WriteGames(games)
        Open()
        Using page As New Bitmap(850, 1100), g = Graphics.FromImage(page)
            ' Thirteen games fill one page of twelve and leave one over, so the first call reports
            ' a further page and the second none.
            Assert.True(hexoMINOView.hexoInterFace.printAllhexoMINO(g))
            Assert.False(hexoMINOView.hexoInterFace.printAllhexoMINO(g))
        End Using
        Assert.All(games, Sub(game) Assert.True(IO.File.Exists(Thumbnail(game.Item2))))
    End Sub

    <Fact>
    Sub ExitAsksFirst()
        Open()
        Dim exitButton As Button = view.Controls("command_exit")
        Assert.Single(Answering(Sub() exitButton.PerformClick(), DialogResult.Cancel))
        Assert.True(view.Visible)
    End Sub
End Class
