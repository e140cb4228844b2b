''' <summary>
''' Tracks the pieces of a board-filling game in which each piece covers six cells, and draws the
''' board and the piece tray. hexoosettable owns 37 hexoset entries and one hexostage. A click goes
''' through gethexo. The board cell's value decides the outcome: a blocked cell gives no piece, an
''' empty cell gets the next tray piece as a floating preview, and an occupied cell sends its piece
''' back to the tray. selecthexo and changehexo move or reshape the preview, and sethexo commits it
''' once checkCell accepts its cells. hexoview is a separate canvas that draws sets on their own.
''' </summary>
Public Class hexoosettable
    ''' <summary>
    ''' Entry 0 is a notUsed placeholder and entries 1 to 36 are real pieces. Each entry's IX equals
    ''' its array index, and that index is what hexostage writes into occupied board cells.
    ''' </summary>
    Private SetTable(0 To 36) As hexoset
    Private hexoElmData As hexoelmtable
    Private hexoStageObj As hexostage
    ''' <summary>
    ''' Index of the last piece chosen by selecthexo. gethexo starts its next search from here, so
    ''' repeated clicks on empty cells step through the tray in order.
    ''' </summary>
    Private setTableIX As Integer = 0
    ''' <summary>
    ''' Running count of successful placements. It rises only when sethexo's cell check passes, and
    ''' each placed set keeps the value as its sno.
    ''' </summary>
    Private setSNO As Integer = 0
    Private sv_notused As String = ""
    ''' <summary>
    ''' getCell returns -1 for a blocked cell, 0 for an empty one, and otherwise the IX of the piece
    ''' on it. A result with IX -1 tells drawCanvasImage to draw no preview. The point must lie
    ''' inside the stage map or the array lookup fails.
    ''' </summary>
    Function gethexo(ByVal xyPoint As System.Drawing.Point) As hexoset

        Dim tmpVal As Integer
        Dim rtnSet As New hexoset

        tmpVal = hexoStageObj.getCell(xyPoint)
        If tmpVal = -1 Then
            rtnSet.IX = -1
            Return rtnSet
        End If

        If tmpVal = 0 Then
            ' Seeding IX with the last selection makes selecthexo, stepping by +1, return the next
            ' tray piece after it, anchored at the clicked cell.
            rtnSet.IX = setTableIX
            rtnSet.CRN.X = xyPoint.X
            rtnSet.CRN.Y = xyPoint.Y
            Return selecthexo(rtnSet, 1)
        Else
            Return resethexo(tmpVal)
        End If

    End Function
    ''' <summary>
    ''' Returns a copy, never the table entry. If entry libix is not in the tray, the copy of oldSet
    ''' comes back unchanged. Unlike selecthexo, it leaves setTableIX as it was.
    ''' </summary>
    Function selecthexoFromLib(ByVal oldSet As hexoset, ByVal libix As Integer) As hexoset
        Dim retSet As New hexoset
        retSet.copySet(oldSet)

        If SetTable(libix).type = setTYPE.inLIB Then
            SetTable(libix).CRN.X = oldSet.CRN.X
            SetTable(libix).CRN.Y = oldSet.CRN.Y
            SetTable(libix).elm.updateDest(SetTable(libix).CRN)
            retSet.copySet(SetTable(libix))
        End If

        Return retSet
    End Function
    ''' <summary>
    ''' Walks the table in steps of stepV, wrapping at both ends, until it reaches an inLIB entry.
    ''' For example, from IX 36 with +1 it goes to 0, which is notUsed, then to 1. From 1 with -1 it
    ''' goes 0, then 36. The loop only ends on an inLIB entry, so it needs at least one piece still
    ''' in the tray.
    ''' </summary>
    Function selecthexo(ByVal oldSet As hexoset, ByVal stepV As Integer) As hexoset

        Dim newIX As Integer = oldSet.IX
        Do
            newIX = newIX + stepV
            If newIX < 0 Then
                newIX = SetTable.Length - 1
            End If
            If newIX >= SetTable.Length Then
                newIX = 0
            End If
        Loop Until SetTable(newIX).type = setTYPE.inLIB

        ' The chosen entry takes over the preview's anchor cell, and updateDest recomputes its
        ' cell positions from that anchor before the entry is returned live.
        SetTable(newIX).CRN.X = oldSet.CRN.X
        SetTable(newIX).CRN.Y = oldSet.CRN.Y
        SetTable(newIX).elm.updateDest(SetTable(newIX).CRN)
        setTableIX = newIX

        Return SetTable(newIX)
    End Function
    ''' <summary>
    ''' Cycles the entry's current variant within its own ElmTable range, top to top + count - 1,
    ''' wrapping. With top 9 and count 8, variant 16 plus 1 becomes 9, and variant 9 minus 1 becomes
    ''' 16. The range is read from oldSet, not from the table entry.
    ''' </summary>
    Function changehexo(ByVal oldSet As hexoset, ByVal stepV As Integer) As hexoset

        Dim newIX As Integer = oldSet.IX
        Dim newElmIX As Integer = SetTable(newIX).elm.hexoIX
        newElmIX = newElmIX + stepV
        If newElmIX < oldSet.hexoElmTop Then
            newElmIX = oldSet.hexoElmTop + oldSet.hexoElmNo - 1
        End If
        If newElmIX >= oldSet.hexoElmTop + oldSet.hexoElmNo Then
            newElmIX = oldSet.hexoElmTop
        End If
        SetTable(newIX).elm.copyElm(hexoElmData.ElmTable(newElmIX))
        ' Point is a structure, so the entry gets its own copy of the anchor.
        SetTable(newIX).CRN = oldSet.CRN
        SetTable(newIX).elm.updateDest(SetTable(newIX).CRN)

        Return SetTable(newIX)
    End Function
    ''' <summary>
    ''' Changes nothing unless all six destination cells are inside the board and empty. On success,
    ''' the entry takes the preview's data, becomes atSTAGE, and is stamped with the next serial
    ''' number and the current time. Only then does hexostage mark the cells and draw the piece.
    ''' </summary>
    Function sethexo(ByVal oldSet As hexoset) As Boolean

        Dim returnCheckCell As Boolean = hexoStageObj.checkCell(oldSet.elm.hexoCellDest)
        If returnCheckCell = True Then
            setSNO = setSNO + 1
            SetTable(oldSet.IX).copySet(oldSet)
            SetTable(oldSet.IX).type = setTYPE.atSTAGE
            SetTable(oldSet.IX).sno = setSNO
            SetTable(oldSet.IX).regdate = Now
            hexoStageObj.sethexo(oldSet)
        End If

        Return returnCheckCell
    End Function
    ''' <summary>
    ''' Puts the entry back in the tray and has hexostage clear its cells and restore its tray slot.
    ''' It returns the live entry, so gethexo hands the lifted piece back to the caller.
    ''' </summary>
    Function resethexo(ByVal ix As Integer) As hexoset
        SetTable(ix).type = setTYPE.inLIB
        hexoStageObj.resethexo(SetTable(ix))
        Return SetTable(ix)
    End Function
    Sub drawImage(ByRef stG As Graphics, ByVal libG As Graphics, ByVal currhexoSet As PentoMIMO.hexoset)
        hexoStageObj.drawImage(stG, libG, currhexoSet)
    End Sub
    Sub drawImage(ByRef stG As Graphics, ByVal currhexoSet As PentoMIMO.hexoset)
        hexoStageObj.drawImage(stG, currhexoSet)
    End Sub
    Function getDrawImage() As Bitmap
        Return hexoStageObj.getDrawImage()
    End Function
    Function checkGameEnd() As Boolean
        Return hexoStageObj.checkGameEnd()
    End Function

    ''' <summary>
    ''' Each entry's record ends with a comma, so the result is one flat comma list of ten fields
    ''' per entry, 370 fields for the 37 entries, with no separate record break.
    ''' </summary>
    Public Function getDataSTR() As String
        Dim wkStr As String = ""

        For hexoCount = 0 To SetTable.Length - 1
            wkStr = wkStr + SetTable(hexoCount).getDataSTR()
        Next hexoCount

        Return wkStr
    End Function
    Sub setValues(ByVal cWidth As Integer, ByVal cHeight As Integer)
        hexoStageObj.setValues(cWidth, cHeight)
    End Sub
    ''' <summary>
    ''' Every tray entry goes back to the tray (entry 0 stays notUsed) and the board is cleared.
    ''' </summary>
    Sub initSetTable()
        For sIX = 1 To SetTable.Length - 1
            SetTable(sIX).type = setTYPE.inLIB
        Next sIX
        hexoStageObj.initStage()
    End Sub

    ''' <summary>
    ''' Builds the stage first and the variant table before any copyElm call reads it. Entry 0 gets
    ''' a single variant. Entries 1 to 35 get eight consecutive variants starting at 1 + 8 × (n -
    ''' 1), and a tray slot at x = 25 × (n - 1). Entry 3, for example, has variants 17 to 24 and its
    ''' slot at x 50. Each piece starts out showing its first variant.
    ''' </summary>
    Public Sub New(ByVal _title As String, ByVal _col As String, ByVal _row As String, ByVal _map As String, _
                   ByVal _icon As Icon, ByVal _backimage As Bitmap, ByVal _notused As String)
        Dim sIX As Integer

        hexoElmData = New hexoelmtable
        hexoStageObj = New hexostage(_title, _col, _row, _map, _icon, _backimage)
        sIX = 0

        SetTable(sIX) = New hexoset(0, "0", setTYPE.notUsed, 0, 1, 0)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        SetTable(sIX) = New hexoset(1, "1", setTYPE.inLIB, 1, 8, 0)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        SetTable(sIX) = New hexoset(2, "2", setTYPE.inLIB, 9, 8, 25)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        SetTable(sIX) = New hexoset(3, "3", setTYPE.inLIB, 17, 8, 50)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        SetTable(sIX) = New hexoset(4, "4", setTYPE.inLIB, 25, 8, 75)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        SetTable(sIX) = New hexoset(5, "5", setTYPE.inLIB, 33, 8, 100)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        SetTable(sIX) = New hexoset(6, "6", setTYPE.inLIB, 41, 8, 125)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        SetTable(sIX) = New hexoset(7, "7", setTYPE.inLIB, 49, 8, 150)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        SetTable(sIX) = New hexoset(8, "8", setTYPE.inLIB, 57, 8, 175)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        SetTable(sIX) = New hexoset(9, "9", setTYPE.inLIB, 65, 8, 200)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        SetTable(sIX) = New hexoset(10, "10", setTYPE.inLIB, 73, 8, 225)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        SetTable(sIX) = New hexoset(11, "11", setTYPE.inLIB, 81, 8, 250)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        SetTable(sIX) = New hexoset(12, "12", setTYPE.inLIB, 89, 8, 275)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        SetTable(sIX) = New hexoset(13, "13", setTYPE.inLIB, 97, 8, 300)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        SetTable(sIX) = New hexoset(14, "14", setTYPE.inLIB, 105, 8, 325)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        SetTable(sIX) = New hexoset(15, "15", setTYPE.inLIB, 113, 8, 350)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        SetTable(sIX) = New hexoset(16, "16", setTYPE.inLIB, 121, 8, 375)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        SetTable(sIX) = New hexoset(17, "17", setTYPE.inLIB, 129, 8, 400)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        SetTable(sIX) = New hexoset(18, "18", setTYPE.inLIB, 137, 8, 425)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        SetTable(sIX) = New hexoset(19, "19", setTYPE.inLIB, 145, 8, 450)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        SetTable(sIX) = New hexoset(20, "20", setTYPE.inLIB, 153, 8, 475)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        SetTable(sIX) = New hexoset(21, "21", setTYPE.inLIB, 161, 8, 500)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        SetTable(sIX) = New hexoset(22, "22", setTYPE.inLIB, 169, 8, 525)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        SetTable(sIX) = New hexoset(23, "23", setTYPE.inLIB, 177, 8, 550)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        SetTable(sIX) = New hexoset(24, "24", setTYPE.inLIB, 185, 8, 575)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        SetTable(sIX) = New hexoset(25, "25", setTYPE.inLIB, 193, 8, 600)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        SetTable(sIX) = New hexoset(26, "26", setTYPE.inLIB, 201, 8, 625)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        SetTable(sIX) = New hexoset(27, "27", setTYPE.inLIB, 209, 8, 650)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        SetTable(sIX) = New hexoset(28, "28", setTYPE.inLIB, 217, 8, 675)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        SetTable(sIX) = New hexoset(29, "29", setTYPE.inLIB, 225, 8, 700)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        SetTable(sIX) = New hexoset(30, "30", setTYPE.inLIB, 233, 8, 725)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        SetTable(sIX) = New hexoset(31, "31", setTYPE.inLIB, 241, 8, 750)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        SetTable(sIX) = New hexoset(32, "32", setTYPE.inLIB, 249, 8, 775)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        SetTable(sIX) = New hexoset(33, "33", setTYPE.inLIB, 257, 8, 800)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        SetTable(sIX) = New hexoset(34, "34", setTYPE.inLIB, 265, 8, 825)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        SetTable(sIX) = New hexoset(35, "35", setTYPE.inLIB, 273, 8, 850)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        SetTable(sIX) = New hexoset(36, "36", setTYPE.inLIB, 49, 8, 875)
        SetTable(sIX).elm.copyElm(hexoElmData.ElmTable(SetTable(sIX).hexoElmTop))
        sIX = sIX + 1
        sv_notused = _notused
    End Sub
End Class
''' <summary>
''' One piece: its table index, anchor cell, current shape variant, state, placement stamp, variant
''' range and slot in the tray image.
''' </summary>
Public Class hexoset
    Public IX As Integer
    Public ID As String
    ''' <summary>
    ''' Anchor cell on the stage grid. updateDest derives the piece's cell and image positions from
    ''' it.
    ''' </summary>
    Public CRN As System.Drawing.Point
    Public elm As hexoelm
    Public type As setTYPE
    Public regdate As Date
    Public sno As Integer

    ''' <summary>
    ''' First index in hexoelmtable.ElmTable of this piece's variants, and how many there are.
    ''' changehexo wraps inside this range.
    ''' </summary>
    Public hexoElmTop As Integer
    Public hexoElmNo As Integer
    Public hexoRect As Rectangle

    Public Sub New()
        ' Creating elm here lets copySet and copyElm write into it without a null check. The other
        ' constructor calls this one for that reason.
        elm = New hexoelm
    End Sub
    ''' <summary>
    ''' x is the left edge of the piece's 25 x 50 slot in the 900 x 50 tray image.
    ''' </summary>
    Public Sub New(ByVal _IX As Integer, ByVal _ID As String, ByVal _type As setTYPE,
                   ByVal _hexoElmTop As Integer, ByVal _hexoElmNo As Integer, ByVal x As Integer)
        Me.New()
        IX = _IX
        ID = _ID
        type = _type
        hexoElmTop = _hexoElmTop
        hexoElmNo = _hexoElmNo
        hexoRect = New Rectangle(x, 0, 25, 50)
    End Sub

    ''' <summary>
    ''' elm is filled through copyElm instead of being reassigned, so the two sets keep separate elm
    ''' objects. The Point and Rectangle fields are structures and are copied by value.
    ''' </summary>
    Sub copySet(ByVal srcSet As hexoset)
        IX = srcSet.IX
        ID = srcSet.ID
        CRN.X = srcSet.CRN.X
        CRN.Y = srcSet.CRN.Y
        elm.copyElm(srcSet.elm)
        type = srcSet.type
        regdate = srcSet.regdate
        sno = srcSet.sno
        hexoElmTop = srcSet.hexoElmTop
        hexoElmNo = srcSet.hexoElmNo
        hexoRect = srcSet.hexoRect
    End Sub

    ''' <summary>
    ''' Ten comma-terminated fields. type is written through CStr, which gives the enum's underlying
    ''' number. regdate is written in the current culture's date format.
    ''' </summary>
    Public Function getDataSTR() As String
        Dim wkStr As String = ""

        wkStr = wkStr + CStr(IX) + ","
        wkStr = wkStr + ID + ","
        wkStr = wkStr + CStr(CRN.X) + "," + CStr(CRN.Y) + ","
        wkStr = wkStr + CStr(elm.hexoIX) + ","
        wkStr = wkStr + CStr(hexoElmTop) + "," + CStr(hexoElmNo) + ","
        wkStr = wkStr + CStr(type) + ","
        wkStr = wkStr + CStr(regdate) + ","
        wkStr = wkStr + CStr(sno) + ","

        Return (wkStr)
    End Function
End Class

''' <summary>
''' The board: a cell map, the board bitmap with placed pieces, and the tray bitmap.
''' </summary>
Public Class hexostage
    ''' <summary>
    ''' Shared fields, so the dimensions from the most recent constructor apply to every instance.
    ''' </summary>
    Public Shared WIDTH As Integer
    Public Shared HEIGHT As Integer
    Public Shared COLNO As Integer
    Public Shared ROWNO As Integer
    Public Shared ICON As Icon

    Public originalImage As Bitmap
    Public stageImage As Bitmap
    ''' <summary>
    ''' Indexed (column, row). 0 means empty, -1 blocked, and any other value is the IX of the piece
    ''' covering that cell.
    ''' </summary>
    Public stageMap(,) As Integer
    Public stageTitle As String
    ''' <summary>
    ''' stageLibrary is the tray as drawn. Slots of placed pieces are painted over from
    ''' originalOutLibrary and restored from originalLibrary.
    ''' </summary>
    Public originalLibrary As Bitmap
    Public stageLibrary As Bitmap
    Public originalOutLibrary As Bitmap
    Public negCellStr() As String
    Public negNo As Integer

    Public imagehexo As Bitmap
    Public imageTemp As Bitmap
    Public stageRect As Rectangle 'レイアウトデータ用のRectangle
    Public canvasRect As Rectangle 'canvas表示データ用のRectangle

    Dim stIG As Graphics
    Dim libG As Graphics
    Dim wImage As Bitmap
    Const NOTEMP As Integer = -1

    ''' <summary>
    ''' The stage is 100 px a cell; _map lists the blocked cells that initStage marks.
    ''' </summary>
    Public Sub New(ByVal _title As String, ByVal _col As String, ByVal _row As String, ByVal _map As String,
                   ByVal _icon As Icon, ByVal _backimage As Bitmap)
        ' CInt throws if the column or row text is not numeric. The map is only sized here;
        ' initStage fills it.
        COLNO = CInt(_col)
        ROWNO = CInt(_row)
        WIDTH = COLNO * 100
        HEIGHT = ROWNO * 100
        ICON = _icon
        ReDim stageMap(COLNO - 1, ROWNO - 1)
        stageTitle = _title
        originalImage = _backimage
        stageImage = New Bitmap(WIDTH, HEIGHT)
        wImage = New Bitmap(WIDTH, HEIGHT)
        originalLibrary = My.Resources.hexo_lib
        stageLibrary = My.Resources.hexo_lib
        originalOutLibrary = My.Resources.hexo_libr
        imagehexo = My.Resources.hexostage
        imageTemp = My.Resources.hexotemp
        stageRect = New Rectangle(0, 0, WIDTH, HEIGHT)
        canvasRect = stageRect
        negCellStr = Split(_map, ",")
        negNo = negCellStr.Length
    End Sub

    ''' <summary>
    ''' Must run before play, because it zeroes the map, marks the blocked cells and repaints the
    ''' background over every placed piece.
    ''' </summary>
    Sub initStage()
        Dim tmpX As Integer
        Dim tmpY As Integer
        Dim tmpI As Integer
        Dim stageIG As Graphics = Graphics.FromImage(stageImage)

        For tmpX = 0 To COLNO - 1
            For tmpY = 0 To ROWNO - 1
                stageMap(tmpX, tmpY) = 0
            Next tmpY
        Next tmpX

        'ネガティブ設定
        'Cell (0,0)START
        If negNo <> 0 Then
            For tmpI = 0 To negNo - 1
                If negCellStr(tmpI) <> "" Then
                    ' Blocked-cell numbers are 1-based and row-major. With COLNO 5, entry "7"
                    ' gives 6 mod 5 = 1 and floor(6 / 5) = 1, so cell (1, 1) is blocked.
                    tmpX = CInt(negCellStr(tmpI) - 1) Mod COLNO
                    tmpY = Math.Floor((CInt(negCellStr(tmpI) - 1) / COLNO))
                    stageMap(tmpX, tmpY) = -1
                End If
            Next tmpI
        End If
        stageIG.DrawImage(originalImage, stageRect, stageRect, GraphicsUnit.Pixel)
        stageIG.Dispose()
        stageLibrary = My.Resources.hexo_lib
    End Sub
    Sub resetLibrary(ByVal currsethexo As hexoset)
        Dim stageLibraryG As Graphics = Graphics.FromImage(stageLibrary)
        stageLibraryG.DrawImage(originalOutLibrary, currsethexo.hexoRect, currsethexo.hexoRect, GraphicsUnit.Pixel)
    End Sub
    ''' <summary>
    ''' drawCanvasImage scales stageRect into canvasRect. A 400-wide canvas shows an 800-wide stage
    ''' at half size.
    ''' </summary>
    Sub setValues(ByVal cWidth As Integer, ByVal cHeight As Integer)
        canvasRect.Width = cWidth
        canvasRect.Height = cHeight
    End Sub
    ''' <summary>
    ''' Blocked and occupied cells both count as filled, so the game ends as soon as no cell holds
    ''' 0.
    ''' </summary>
    Function checkGameEnd() As Boolean
        Dim tmpX As Integer
        Dim tmpY As Integer

        For tmpX = 0 To COLNO - 1
            For tmpY = 0 To ROWNO - 1
                If stageMap(tmpX, tmpY) = 0 Then
                    Return False
                End If
            Next tmpY
        Next tmpX

        Return True
    End Function

    Function checkCell(ByVal hexoCellDest() As System.Drawing.Point) As Boolean
        Dim cellIX As Integer

        ' Every piece covers exactly six cells. Any other count is refused outright.
        If hexoCellDest.Length <> 6 Then
            Return False
        End If

        For cellIX = 0 To 5
            ' The bounds test must come before the map lookup below so the lookup never indexes
            ' outside the array.
            If hexoCellDest(cellIX).X < 0 Or hexoCellDest(cellIX).X >= COLNO Or
                hexoCellDest(cellIX).Y < 0 Or hexoCellDest(cellIX).Y >= ROWNO Then
                Return False
            End If

            If stageMap(hexoCellDest(cellIX).X, hexoCellDest(cellIX).Y) <> 0 Then
                Return False
            End If
        Next cellIX

        Return True
    End Function

    Function getCell(ByVal xyPoint As System.Drawing.Point) As Integer
        Return stageMap(xyPoint.X, xyPoint.Y)
    End Function

    Sub sethexo(ByVal currsethexo As hexoset)
        Dim cellIX As Integer
        Dim stageIG As Graphics = Graphics.FromImage(stageImage)
        Dim stageLibraryG As Graphics = Graphics.FromImage(stageLibrary)

        ' Writing the piece's IX into each cell is what lets a later click find the piece through
        ' getCell.
        For cellIX = 0 To 5
            stageIG.DrawImage(imagehexo, currsethexo.elm.hexoImgDest(cellIX), currsethexo.elm.hexoImgSrc(cellIX), GraphicsUnit.Pixel)
            stageMap(currsethexo.elm.hexoCellDest(cellIX).X, currsethexo.elm.hexoCellDest(cellIX).Y) = currsethexo.IX
        Next
        stageLibraryG.DrawImage(originalOutLibrary, currsethexo.hexoRect, currsethexo.hexoRect, GraphicsUnit.Pixel)
        stageIG.Dispose()
        stageLibraryG.Dispose()
    End Sub
    Sub resethexo(ByVal sethexo As hexoset)

        Dim cellIX As Integer
        ' Each cell is repainted with the first 100 by 100 tile of imagehexo, and its map value
        ' goes back to 0.
        Dim tmpRct As New Rectangle(0, 0, 100, 100)
        Dim stageIG As Graphics = Graphics.FromImage(stageImage)
        Dim stageLibraryG As Graphics = Graphics.FromImage(stageLibrary)

        For cellIX = 0 To 5
            stageIG.DrawImage(imagehexo, sethexo.elm.hexoImgDest(cellIX), tmpRct, GraphicsUnit.Pixel)
            stageMap(sethexo.elm.hexoCellDest(cellIX).X, sethexo.elm.hexoCellDest(cellIX).Y) = 0
        Next cellIX
        stageLibraryG.DrawImage(originalLibrary, sethexo.hexoRect, sethexo.hexoRect, GraphicsUnit.Pixel)
        stageIG.Dispose()
        stageLibraryG.Dispose()
    End Sub
    Sub drawImage(ByVal gCanvas As Graphics, ByVal gLibrary As Graphics, ByVal currSethexo As hexoset)
        drawCanvasImage(gCanvas, currSethexo)
        gLibrary.DrawImage(stageLibrary, 0, 0)
    End Sub
    Sub drawImage(ByVal gCanvas As Graphics, ByVal currSethexo As hexoset)
        drawCanvasImage(gCanvas, currSethexo)
    End Sub
    ''' <summary>
    ''' Composes the board into the scratch image wImage so that stageImage itself never holds the
    ''' preview, then overlays the preview cells from imageTemp and scales the result onto the
    ''' canvas.
    ''' </summary>
    Sub drawCanvasImage(ByVal gCanvas As Graphics, ByVal currSethexo As hexoset)
        Dim cellIX As Integer
        Dim gwImage As Graphics = Graphics.FromImage(wImage)

        gwImage.DrawImage(stageImage, 0, 0)

        If currSethexo.IX <> NOTEMP Then
            For cellIX = 0 To 5
                If currSethexo.elm.hexoCellDest(cellIX).X >= 0 And currSethexo.elm.hexoCellDest(cellIX).X <= COLNO And
                  currSethexo.elm.hexoCellDest(cellIX).Y >= 0 And currSethexo.elm.hexoCellDest(cellIX).Y <= ROWNO Then
                    gwImage.DrawImage(imageTemp, currSethexo.elm.hexoImgDest(cellIX), currSethexo.elm.hexoImgSrc(cellIX), GraphicsUnit.Pixel)
                End If
            Next cellIX
        End If

        gCanvas.DrawImage(wImage, canvasRect, stageRect, GraphicsUnit.Pixel)
        gwImage.Dispose()

    End Sub

    ''' <summary>
    ''' Returns the live board bitmap, not a copy, so drawing on it changes the board.
    ''' </summary>
    Function getDrawImage() As Bitmap
        Return stageImage
    End Function

End Class

''' <summary>
''' A fixed 3000 by 3000 canvas on which sets are drawn in either the normal or the black cell
''' image.
''' </summary>
Public Class hexoview
    Dim canvasImage As New Bitmap(3000, 3000)
    Dim imagehexo As Bitmap
    Dim imagehexoB As Bitmap


    Public Sub New()
        imagehexo = My.Resources.hexostage
        imagehexoB = My.Resources.hexoblack
    End Sub

    Sub initImage()
        Dim canvasG As Graphics = Graphics.FromImage(canvasImage)
        canvasG.Clear(Color.DarkGray)
        canvasG.Dispose()
    End Sub
    Sub drawhexo(ByVal _drawSet As hexoset)
        Dim tmpN As Integer
        Dim canvasG As Graphics = Graphics.FromImage(canvasImage)
        For tmpN = 0 To 5
            canvasG.DrawImage(imagehexo, _drawSet.elm.hexoImgDest(tmpN), _drawSet.elm.hexoImgSrc(tmpN), GraphicsUnit.Pixel)
        Next tmpN
        canvasG.Dispose()
    End Sub
    Sub drawhexoBlack(ByVal _drawSet As hexoset)
        Dim tmpN As Integer
        Dim canvasG As Graphics = Graphics.FromImage(canvasImage)
        For tmpN = 0 To 5
            canvasG.DrawImage(imagehexoB, _drawSet.elm.hexoImgDest(tmpN), _drawSet.elm.hexoImgSrc(tmpN), GraphicsUnit.Pixel)
        Next tmpN
        canvasG.Dispose()
    End Sub
    Function getImage() As Bitmap
        ' Clone hands the caller a separate bitmap, so later drawing here does not change images
        ' already returned.
        Return canvasImage.Clone()
    End Function

End Class
