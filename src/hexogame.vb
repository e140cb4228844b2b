' Turns keyboard and mouse actions into moves of a single held piece and passes each move to
' hexoosettable, which holds the board and tray, checks moves and draws. Most actions first check
' currhexoSet.IX, copy the piece the table returns back into currhexoSet, and then redraw. Mouse
' gestures are tracked with flags across acceptMouseDown, acceptMouseClick, acceptMouseMove and
' acceptMouseUp, and the result depends on which of those ran before the release. When a placement
' ends the game, the result is appended to a file and a new game starts at once.
Imports System.Drawing
''' <summary>
''' Game state for one board: the held piece in currhexoSet, the board and tray in hexoSetTable, and
''' the mouse gesture flags. currhexoSet.IX of NOTEMP (-1) means no piece is held.
''' </summary>
Public Class hexogame

    Protected currhexoSet As hexoset
    Private hexoSetTable As hexoosettable
    ''' <summary>
    ''' Shared by all instances, so the most recent constructor or setValues call sets the size for
    ''' every game.
    ''' </summary>
    Public Shared cWidth As Integer
    Public Shared cHeight As Integer

    'mouse action
    Private Const NOTEMP As Integer = -1
    Private Const NEXTP As Integer = 1
    Private Const PREVP As Integer = -1

    Private downDone As Boolean = False
    Private moveDone As Boolean = False
    ''' <summary>
    ''' Set by acceptMouseClick and cleared only by initGame; the other gesture flags are reset on
    ''' each press.
    ''' </summary>
    Private clickDone As Boolean = False
    Private newTemp As Boolean = False
    'date
    Private sv_title As String
    Private dateStarted As Date
    Private dateEnded As Date
    Private fullScreen As Boolean = False

    Protected gCanvas As Graphics
    Protected gLibrary As Graphics

    ''' <summary>
    ''' The board and tray are built by hexoosettable from the title, size, map and image arguments.
    ''' initGame must still run before play, to mark that no piece is held and to reset the table.
    ''' </summary>
    Public Sub New(ByVal gCanvas As Graphics, ByVal gLibrary As Graphics, ByVal cWidth As Integer, ByVal cHeight As Integer _
              , ByVal _title As String, ByVal _col As String, ByVal _row As String _
            , ByVal _map As String, ByVal _icon As Icon, ByVal _backimage As Bitmap, ByVal _notused As String)

        hexogame.cWidth = cWidth
        hexogame.cHeight = cHeight

        Me.gCanvas = gCanvas
        Me.gLibrary = gLibrary
        Me.currhexoSet = New hexoset

        Me.sv_title = _title
        hexoSetTable = New hexoosettable(_title, _col, _row, _map, _icon, _backimage, _notused)
    End Sub

    ''' <summary>
    ''' This resize overload always switches drawImage to the single-canvas full-screen form and
    ''' leaves gLibrary as it was.
    ''' </summary>
    Public Sub setValues(ByVal gCanvas As Graphics, ByVal cWidth As Integer, ByVal cHeight As Integer)
        fullScreen = True
        hexogame.cWidth = cWidth
        hexogame.cHeight = cHeight

        Me.gCanvas = gCanvas
        hexoSetTable.setValues(cWidth, cHeight)
    End Sub
    Public Sub setValues(ByVal gCanvas As Graphics, ByVal cWidth As Integer, ByVal cHeight As Integer, ByVal fullScreen As Boolean)
        Me.fullScreen = fullScreen
        hexogame.cWidth = cWidth
        hexogame.cHeight = cHeight

        Me.gCanvas = gCanvas
        hexoSetTable.setValues(cWidth, cHeight)
    End Sub

    Public Sub New()


    End Sub

    ''' <summary>
    ''' Clears the gesture flags, drops any held piece and records the start time later written by
    ''' saveFinishedGame. The table is reset last.
    ''' </summary>
    Public Sub initGame()

        downDone = False
        moveDone = False
        clickDone = False
        newTemp = False
        Me.currhexoSet.IX = NOTEMP


        dateStarted = Now
        hexoSetTable.initSetTable()


    End Sub

    Public Sub startGame()
        drawImage()
    End Sub

    'move LIB hexo to Hexo stage
    Public Sub selecthexoFromLib(ByVal xPoint As Integer)
        ' Only one piece can be held at a time, so a library pick made while holding a piece is
        ' ignored.
        If currhexoSet.IX <> NOTEMP Then Exit Sub
        ' The piece is offered at the top row near the middle column before the table fills in its
        ' shape.
        currhexoSet.CRN.X = hexostage.COLNO / 2
        currhexoSet.CRN.Y = 0

        currhexoSet.copySet(hexoSetTable.selecthexoFromLib(Me.currhexoSet, xPoint))
        drawImage()
    End Sub

    Public Sub selecthexo(ByVal stepP As Integer)

        If Me.currhexoSet.IX <> NOTEMP Then
            Me.currhexoSet.copySet(hexoSetTable.selecthexo(Me.currhexoSet, stepP))
            drawImage()
        End If
    End Sub
    'return hexo to the library
    Public Sub returnhexo()

        If Me.currhexoSet.IX <> NOTEMP Then
            Me.currhexoSet.IX = NOTEMP
            drawImage()
        End If
    End Sub

    Public Sub changehexo(ByVal stepP As Integer)

        If Me.currhexoSet.IX <> NOTEMP Then

            Me.currhexoSet.copySet(hexoSetTable.changehexo(Me.currhexoSet, stepP))
            drawImage()
        End If
    End Sub

    Public Sub sethexo()

        If Me.currhexoSet.IX <> NOTEMP Then

            ' The piece is released only when the table accepts the placement; on refusal it stays
            ' held and nothing is redrawn.
            Dim success As Boolean = hexoSetTable.sethexo(Me.currhexoSet)
            If success Then
                Me.currhexoSet.IX = NOTEMP
                If hexoSetTable.checkGameEnd() Then
                    saveFinishedGame()

                End If
                drawImage()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Places the given piece directly and ignores the result. It leaves the held piece untouched
    ''' and does not redraw.
    ''' </summary>
    Public Sub edithexo(ByVal _hexoset As hexoset)

        hexoSetTable.sethexo(_hexoset)

    End Sub
    Public Sub resethexo(ByVal ix As Integer)

        Me.currhexoSet.copySet(hexoSetTable.resethexo(ix))
        drawImage()
    End Sub
    Public Sub acceptMouseDown(ByVal xyPoint As Point)

        moveDone = False
        downDone = False
        newTemp = False

        ' With a piece held, a press counts only if it hits one of that piece's six destination
        ' cells. With no piece held, the press takes whatever piece the table returns for that
        ' cell, and newTemp marks it as just taken.
        If Me.currhexoSet.IX <> NOTEMP Then

            If xyPoint = Me.currhexoSet.elm.hexoCellDest(0) Or _
               xyPoint = Me.currhexoSet.elm.hexoCellDest(1) Or _
               xyPoint = Me.currhexoSet.elm.hexoCellDest(2) Or _
               xyPoint = Me.currhexoSet.elm.hexoCellDest(3) Or _
               xyPoint = Me.currhexoSet.elm.hexoCellDest(4) Or _
               xyPoint = Me.currhexoSet.elm.hexoCellDest(5) Then

                downDone = True
            End If
        Else

            newTemp = True
            Me.currhexoSet.copySet(hexoSetTable.gethexo(xyPoint))

        End If

        drawImage()


    End Sub
    Public Sub acceptMouseUp(ByVal xyPoint As Point)

        Dim success As Boolean = True

        ' acceptMouseClick must have run before this release for either click branch to apply. On
        ' a press and release without moving, a piece taken by this press stays as it is. An
        ' already held piece is anchored at the release cell and changed to its next form.
        If moveDone = False And clickDone = True Then
            If newTemp = True Then
            Else
                Me.currhexoSet.CRN = xyPoint
                Me.currhexoSet.copySet(hexoSetTable.changehexo(Me.currhexoSet, NEXTP))

            End If
        ElseIf moveDone = True And clickDone = True Then
            ' A drag released outside the COLNO by ROWNO grid drops the held piece. Inside the
            ' grid, the piece is moved to that cell and placed, and it stays held if the table
            ' refuses it.
            If xyPoint.X < 0 Or xyPoint.X >= hexostage.COLNO Or xyPoint.Y < 0 Or xyPoint.Y >= hexostage.ROWNO Then
                Me.currhexoSet.IX = NOTEMP
            Else
                Me.currhexoSet.CRN = xyPoint
                Me.currhexoSet.elm.updateDest(Me.currhexoSet.CRN)
                success = hexoSetTable.sethexo(Me.currhexoSet)
                If success Then
                    Me.currhexoSet.IX = NOTEMP
                    If hexoSetTable.checkGameEnd() Then
                        saveFinishedGame()
                    End If
                End If
            End If
        ElseIf moveDone = True And clickDone = False Then
            ' A drag with no click event drops the held piece.
            Me.currhexoSet.IX = NOTEMP
        End If

        drawImage()

    End Sub
    Public Sub saveFinishedGame()

        Dim cmdLine As String
        drawImage()

        System.Windows.Forms.MessageBox.Show("Goal! Congratulation! New Game!", "hexoMINO ", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
        dateEnded = Now

        ' Record fields, in order: title, start, end, first interface address, column and row
        ' counts, table data, then the title again. One line is appended for each finished game.
        cmdLine = sv_title & "," & dateStarted & "," & dateEnded & "," & getMacAddress() & "," & _
             hexostage.COLNO & "," & hexostage.ROWNO & "," & hexoSetTable.getDataSTR() & sv_title & vbCrLf


        My.Computer.FileSystem.WriteAllText(My.Resources.hexoMAX_file, cmdLine, True)

        initGame()
        startGame()


    End Sub
    Private Function getMacAddress() As String

        Dim strMacAddress As String = "************"
        ' Returns the physical address of the first interface enumerated, or the asterisk
        ' placeholder when the list is empty.
        Dim networkCards() As System.Net.NetworkInformation.NetworkInterface = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces

        For Each networkCard As System.Net.NetworkInformation.NetworkInterface In networkCards
            Dim physicalAddress As System.Net.NetworkInformation.PhysicalAddress = networkCard.GetPhysicalAddress
            strMacAddress = physicalAddress.ToString
            Exit For
        Next

        Return strMacAddress

    End Function
    Public Sub acceptMouseClick(ByVal xyPoint As Point)

        clickDone = True
    End Sub
    Public Sub acceptMouseMove(ByVal xyPoint As Point)
        ' Redraws only when the pointer enters a new cell, and marks the gesture as a drag for
        ' acceptMouseUp.
        If Me.currhexoSet.IX <> NOTEMP And xyPoint <> Me.currhexoSet.CRN Then

            Me.currhexoSet.CRN = xyPoint
            Me.currhexoSet.elm.updateDest(Me.currhexoSet.CRN)
            drawImage()

            moveDone = True
        End If
    End Sub
    Public Sub drawImage()

        '1.default
        '2.fullScreen
        If fullScreen Then
            hexoSetTable.drawImage(gCanvas, currhexoSet)
        Else
            hexoSetTable.drawImage(gCanvas, gLibrary, currhexoSet)
        End If
    End Sub
    Public Function getDrawImage() As Bitmap

        Return hexoSetTable.getDrawImage()

    End Function

End Class
