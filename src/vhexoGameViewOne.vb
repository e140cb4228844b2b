Partial Public Class vhexoGameView
    ''' <summary>
    ''' Shows game n, the line gameDataTable(n), as its finished board, and keeps it in wset for
    ''' Animate with the placed pieces first, in the order they were placed.
    ''' </summary>
    Public Sub getOne(ByVal n As Integer)
        ' title, start, end, address, COLNO, ROWNO, then 37 records of ten fields as
        ' hexoosettable.getDataSTR wrote them
        Dim config() As String = Split(gameDataTable(n), ",")
        wwidth = CInt(config(4))
        wheight = CInt(config(5))
        For ix = 0 To wset.Length - 1
            Dim rec As Integer = 6 + ix * 10
            wset(ix) = New hexoset(CInt(config(rec)), config(rec + 1), CInt(config(rec + 7)),
                                   CInt(config(rec + 5)), CInt(config(rec + 6)), 0)
            wset(ix).CRN = New Point(CInt(config(rec + 2)), CInt(config(rec + 3)))
            wset(ix).elm.copyElm(elmTab.ElmTable(CInt(config(rec + 4))))
            wset(ix).elm.updateDest(wset(ix).CRN)
            wset(ix).sno = CInt(config(rec + 9))
        Next

        Dim animeOrder = Function(s As hexoset) If(s.type = setTYPE.atSTAGE, s.sno, Integer.MaxValue)
        Array.Sort(wset, Function(a, b) animeOrder(a).CompareTo(animeOrder(b)))
        animeTop = 0
        animeEnd = Array.FindLastIndex(wset, Function(s) s.type = setTYPE.atSTAGE)

        hexoview.initImage()
        For ix = animeTop To animeEnd
            hexoview.drawhexo(wset(ix))
        Next
        Dim aField As Bitmap = hexoview.getImage
        Dim rcBack As New Rectangle(0, 0, hexoMINOView.Canvas.Width, (hexoMINOView.Canvas.Width / wwidth) * wheight)
        Dim rcDraw As New Rectangle(0, 0, 100 * wwidth, 100 * wheight)
        _gCanvasMILO.Clear(hexoMINOView.Canvas.BackColor)
        _gCanvasMILO.DrawImage(aField, rcBack, rcDraw, GraphicsUnit.Pixel)
        hexoSelected = True

        ' The thumbnail that printAllhexoMINO prints, 10 px a cell.
        Dim jpgFN = "hexoMINO" + CDate(config(1)).Ticks.ToString + "S.jpg"
        If Not IO.File.Exists(jpgFN) Then
            Dim thumb As New Bitmap(10 * wwidth, 10 * wheight)
            Using thumbG As Graphics = Graphics.FromImage(thumb)
                thumbG.DrawImage(aField, New Rectangle(0, 0, thumb.Width, thumb.Height), rcDraw, GraphicsUnit.Pixel)
            End Using
            thumb.Save(jpgFN, Imaging.ImageFormat.Jpeg)
            thumb.Dispose()
        End If
        aField.Dispose()
    End Sub
End Class
