''' <summary>
''' Entry 0 is the placeholder of the unused tray entry. Entries 1 + 8 × (n - 1) to 8 × n hold
''' piece n, n = 1 to 35, in its four turns and then the four turns of its mirror image, so a
''' symmetric piece repeats. Each variant's offsets start at 0 across and down.
''' </summary>
Public Class hexoelmtable
    Public ElmTable(0 To 280) As hexoelm

    ' The 35 free hexominoes in the tray's order, row by row ("/" between rows, # a cell).
    ' Piece 7 covers 4 squares of one colour and 2 of the other, which lets its copy in tray
    ' entry 36 complete the 216 cells of every board.
    Private Shared ReadOnly pieces() As String = {
        "######", "#####/#", "#####/.#", "#####/..#", "####/...##", "###/..###", "#/####/#",
        "####/.#/.#", "####/#/#", "###/..##/..#", "###/..##/...#", "###/..#/..##", "##/.###/.#",
        "##/.###/..#", "##/.###/...#", "#/####/.#", "##/.##/..##", "#/####/..#", "#/####/...#",
        ".#/####/.#", ".#/####/..#", "####/##", "####/#.#", "####/#..#", "####/.##", "###/#.##",
        "###/.###", "###/##/#", "##/###/#", "###/#/##", "#.#/###/#", "##/###/.#", "##/##/.##",
        "#.#/###/.#", "###/###"}

    Public Sub New()
        ElmTable(0) = New hexoelm
        For pieceNo = 1 To pieces.Length
            Dim cells As New List(Of Point)
            Dim rows() As String = pieces(pieceNo - 1).Split("/"c)
            For y = 0 To rows.Length - 1
                For x = 0 To rows(y).Length - 1
                    If rows(y)(x) = "#"c Then cells.Add(New Point(x, y))
                Next x
            Next y
            For variantNo = 0 To 7
                Dim elm As New hexoelm
                elm.hexoIX = 1 + 8 * (pieceNo - 1) + variantNo
                For cellIX = 0 To 5
                    Dim cell As Point = cells(cellIX)
                    If variantNo >= 4 Then cell.X = -cell.X
                    For turn = 1 To variantNo Mod 4
                        cell = New Point(-cell.Y, cell.X)
                    Next turn
                    elm.hexoCellSrc(cellIX) = cell
                    ' Tile n of the sheets is piece n's; tile 0 is the empty cell.
                    elm.hexoImgSrc(cellIX) = New Rectangle(100 * pieceNo, 0, 100, 100)
                Next cellIX
                Dim minX As Integer = elm.hexoCellSrc.Min(Function(c) c.X)
                Dim minY As Integer = elm.hexoCellSrc.Min(Function(c) c.Y)
                For cellIX = 0 To 5
                    elm.hexoCellSrc(cellIX).Offset(-minX, -minY)
                Next cellIX
                elm.updateDest(New Point(0, 0))
                ElmTable(elm.hexoIX) = elm
            Next variantNo
        Next pieceNo
    End Sub
End Class
