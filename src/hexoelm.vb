''' <summary>
''' One variant of a piece: the offsets of its six cells from the piece's corner, and where those
''' cells lie on the board, in the stage image (100 px a cell) and on the tile sheets.
''' </summary>
Public Class hexoelm
    Public hexoIX As Integer
    Public hexoCellSrc(0 To 5) As Point
    Public hexoCellDest(0 To 5) As Point
    Public hexoImgDest(0 To 5) As Rectangle
    Public hexoImgSrc(0 To 5) As Rectangle

    ''' <summary>
    ''' Copies the values into this object's own arrays, so two sets never share them.
    ''' </summary>
    Sub copyElm(ByVal srcElm As hexoelm)
        hexoIX = srcElm.hexoIX
        srcElm.hexoCellSrc.CopyTo(hexoCellSrc, 0)
        srcElm.hexoCellDest.CopyTo(hexoCellDest, 0)
        srcElm.hexoImgDest.CopyTo(hexoImgDest, 0)
        srcElm.hexoImgSrc.CopyTo(hexoImgSrc, 0)
    End Sub

    Sub updateDest(ByVal CRN As Point)
        For cellIX = 0 To 5
            hexoCellDest(cellIX) = New Point(CRN.X + hexoCellSrc(cellIX).X, CRN.Y + hexoCellSrc(cellIX).Y)
            hexoImgDest(cellIX) = New Rectangle(hexoCellDest(cellIX).X * 100, hexoCellDest(cellIX).Y * 100, 100, 100)
        Next cellIX
    End Sub
End Class
