<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: a working folder of their own (the history file and thumbnails are
''' written there), answers to modal boxes, and a look at the program's private state.
''' </summary>
Public MustInherit Class InTempFolder
    Protected Sub New()
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "hexoMINO" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Environment.CurrentDirectory = folder
    End Sub

    ''' <summary>
    ''' Runs act; each modal window that opens meanwhile is closed with the next of answers.
    ''' Returns the type and caption of each window answered.
    ''' </summary>
    Public Shared Function Answering(act As Action, ParamArray answers() As DialogResult) As List(Of String)
        Dim seen As New List(Of String)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f.Modal AndAlso seen.Count < answers.Length Then
                                       seen.Add(f.GetType().Name & " " & f.Text)
                                       f.DialogResult = answers(seen.Count - 1)
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            act()
        Finally
            t.Stop()
        End Try
        Return seen
    End Function

    Public Shared Function Peek(o As Object, ParamArray path() As String) As Object
        For Each name In path
            o = o.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(o)
        Next
        Return o
    End Function
End Class

''' <summary>
''' hexoMINO03 opened as the start window opens it, played through its engine as the form passes
''' keys and mouse events on.
''' </summary>
Public Class Board03
    Implements IDisposable

    ' The tiling of hexoMINO03 from shared/hexominoes.txt: the tray entry on each cell, ## blocked.
    Public Shared ReadOnly Tiling() As String = {
        "08 12 12 12 16 01 01 01 01 01 01 07 35 35 35",
        "08 08 08 12 16 16 16 16 07 07 07 07 35 35 35",
        "08 06 13 12 12 16 22 22 22 22 15 07 28 28 28",
        "08 06 13 13 13 27 27 27 22 22 15 15 15 28 28",
        "06 06 29 13 27 27 27 18 09 09 09 36 15 15 28",
        "06 29 29 13 18 18 18 18 19 19 09 36 36 36 36",
        "06 29 29 29 21 18 ## ## ## 19 09 36 11 11 11",
        "17 17 21 21 21 21 ## ## ## 19 09 11 11 23 23",
        "14 17 17 21 30 30 ## ## ## 19 19 11 34 34 23",
        "14 14 17 17 30 04 04 04 04 04 20 34 34 23 23",
        "10 14 14 32 30 30 30 04 20 20 20 20 34 34 23",
        "10 14 32 32 32 02 02 02 02 02 20 33 33 24 24",
        "10 10 10 32 32 05 05 05 05 02 31 31 33 33 24",
        "26 10 26 26 05 05 03 25 25 25 25 31 33 33 24",
        "26 26 26 03 03 03 03 03 25 25 31 31 31 24 24"}

    Public ReadOnly form As New hexoMAX03
    Public ReadOnly engine As hexointerface

    Public Sub New()
        form.Show()
        engine = form.hexomax
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    Public ReadOnly Property Held As hexoset
        Get
            Return InTempFolder.Peek(engine, "gameLogic", "currhexoSet")
        End Get
    End Property

    Public ReadOnly Property Stage As hexostage
        Get
            Return InTempFolder.Peek(engine, "gameLogic", "hexoSetTable", "hexoStageObj")
        End Get
    End Property

    Public ReadOnly Property Tray As hexoset()
        Get
            Return InTempFolder.Peek(engine, "gameLogic", "hexoSetTable", "SetTable")
        End Get
    End Property

    ''' <summary>
    ''' A mouse event at the middle of a cell, in the canvas's pixels.
    ''' </summary>
    Public Sub Mouse(cmd As String, cell As Point)
        Dim canvas As Control = form.Controls("Canvas")
        engine.acceptMouseEvents(cmd, CInt((cell.X + 0.5) * canvas.Width / hexostage.COLNO),
                                 CInt((cell.Y + 0.5) * canvas.Height / hexostage.ROWNO))
    End Sub

    Public Sub Take(entry As Integer)
        engine.acceptMouseEventInLIb((entry - 1) * 25 + 12, 25)
    End Sub

    ''' <summary>
    ''' A press and a move that bring the held piece's corner to cell.
    ''' </summary>
    Public Sub MoveTo(cell As Point)
        Mouse("DOWN", cell)
        Mouse("MOVE", cell)
    End Sub

    Public Shared Function CellsOf(entry As Integer) As List(Of Point)
        Dim cells As New List(Of Point)
        For y = 0 To Tiling.Length - 1
            Dim row() As String = Tiling(y).Split(" "c)
            For x = 0 To row.Length - 1
                If row(x) = entry.ToString("00") Then cells.Add(New Point(x, y))
            Next
        Next
        Return cells
    End Function

    ''' <summary>
    ''' Places entries 1 to 36, in that order, as the tiling lays them: taken from the tray,
    ''' turned with Right, moved by the mouse and placed with Enter.
    ''' </summary>
    Public Sub PlaceAll()
        Dim table As New hexoelmtable
        For entry = 1 To 36
            Dim cells = CellsOf(entry)
            Dim corner As New Point(cells.Min(Function(c) c.X), cells.Min(Function(c) c.Y))
            Dim top As Integer = Tray(entry).hexoElmTop
            Dim turns As Integer = Enumerable.Range(0, 8).First(
                Function(k) table.ElmTable(top + k).hexoCellSrc.All(
                    Function(c) cells.Contains(New Point(corner.X + c.X, corner.Y + c.Y))))
            Take(entry)
            For k = 1 To turns
                engine.acceptCommandEvents("RIGHT")
            Next
            MoveTo(corner)
            engine.acceptCommandEvents("ENTER")
        Next
    End Sub
End Class
