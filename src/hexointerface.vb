' Adapts form input to hexogame: named keyboard commands and mouse positions in control pixels are
' checked against whether a game has started, converted to grid cells and passed to the matching
' hexogame method. Scale factors map the control's size onto hexostage's size. They are recomputed
' by setValues, which keeps them in step with the canvas when the control is resized. NEW and EXIT
' always work, while all other input is ignored until NEW has started a game.
Imports System.Drawing


Public Class hexointerface

    Private gameLogic As hexogame
    Private gameStarted As Boolean = False

    ''' <summary>
    ''' True only between a DOWN and the next UP, so MOVE is forwarded only during a drag.
    ''' </summary>
    Private mouseUsable As Boolean = False
    Private scaleFactorW As Single = 1.0
    Private scaleFactorH As Single = 1.0

    'mouse action
    Private Const NEXTP As Integer = 1
    Private Const PREVP As Integer = -1
    Private fullScreen As Boolean = False
    Sub New(ByVal width As Integer, ByVal height As Integer, ByVal gCanvas As Graphics, ByVal gLibrary As Graphics,
            ByVal _title As String, ByVal _col As String, ByVal _row As String,
            ByVal _map As String, ByVal _icon As Icon, ByVal _backimage As Bitmap, ByVal _notused As String)

        ' If construction fails, the message is shown and the error is passed on to the caller.
        Try
            gameLogic = New hexogame(gCanvas, gLibrary, width, height, _title, _col, _row, _map, _icon, _backimage, _notused)

            ' Stage units per control pixel, used by acceptMouseEvents to turn pixels into cells.
            scaleFactorW = hexostage.WIDTH / width
            scaleFactorH = hexostage.HEIGHT / height

        Catch ex As Exception
            MsgBox("hexointerface:" + ex.Message)
            Throw
        End Try

    End Sub

    Public Sub setValues(ByVal gCanvas As Graphics, ByVal width As Integer, ByVal height As Integer)
        gameLogic.setValues(gCanvas, width, height)
        scaleFactorW = hexostage.WIDTH / width
        scaleFactorH = hexostage.HEIGHT / height
        fullScreen = True
    End Sub

    Public Sub setValues(ByVal gCanvas As Graphics, ByVal width As Integer, ByVal height As Integer, ByVal fullScreen As Boolean)
        gameLogic.setValues(gCanvas, width, height, fullScreen)
        scaleFactorW = hexostage.WIDTH / width
        scaleFactorH = hexostage.HEIGHT / height
        Me.fullScreen = fullScreen
    End Sub
    Public Sub acceptCommandEvents(ByVal cmd As String)

        Dim result As Integer
        If cmd = "NEW" Then
            ' The first NEW starts without asking; later ones ask before discarding the current
            ' game.
            If Me.gameStarted = False Then
                gameLogic.initGame()
                Me.gameLogic.startGame()
                Me.gameStarted = True
            Else
                result = System.Windows.Forms.MessageBox.Show("New Game(OK) ? or Cancel(Cancel) ? ", "hexoMINO",
                                                              Windows.Forms.MessageBoxButtons.OKCancel,
                                                              Windows.Forms.MessageBoxIcon.Question)
                If result = vbOK Then
                    gameLogic.initGame()
                    Me.gameLogic.startGame()
                    Me.gameStarted = True
                End If
            End If
        ElseIf cmd = "EXIT" Then

            result = System.Windows.Forms.MessageBox.Show("Ends (OK) ? or Not (Cancel) ? ", "hexoMINO ", Windows.Forms.MessageBoxButtons.OKCancel, Windows.Forms.MessageBoxIcon.Question)
            If result = vbOK Then
                Me.gameStarted = False
                Application.Exit()
            End If
        ElseIf Me.gameStarted = True Then

            ' UP and DOWN step the held piece through selecthexo, while LEFT and RIGHT step it
            ' through changehexo.
            If cmd = "ENTER" Then

                Me.gameLogic.sethexo()
            ElseIf cmd = "DELETE" Then
                Me.gameLogic.returnhexo()
            ElseIf cmd = "UP" Then
                Me.gameLogic.selecthexo(PREVP)
            ElseIf cmd = "DOWN" Then
                Me.gameLogic.selecthexo(NEXTP)
            ElseIf cmd = "LEFT" Then
                Me.gameLogic.changehexo(PREVP)
            ElseIf cmd = "RIGHT" Then
                Me.gameLogic.changehexo(NEXTP)

            End If
        End If

    End Sub

    Public Sub acceptMouseEvents(ByVal cmd As String, ByVal x As Integer, ByVal y As Integer)
        Dim xyPoint As Point
        ' Scaling to stage units and then dividing by 100 gives the cell. For example, with a
        ' factor of 2, x = 130 gives Floor(2.6) = 2.
        xyPoint.X = Math.Floor(x * scaleFactorW / 100)
        xyPoint.Y = Math.Floor(y * scaleFactorH / 100)
        If Me.gameStarted = True Then


            If cmd = "DOWN" Then
                Me.mouseUsable = True
                gameLogic.acceptMouseDown(xyPoint)
            ElseIf cmd = "UP" Then

                Me.mouseUsable = False
                gameLogic.acceptMouseUp(xyPoint)
            ElseIf cmd = "MOVE" Then
                If Me.mouseUsable = True Then
                    gameLogic.acceptMouseMove(xyPoint)

                End If

            ElseIf cmd = "CLICK" Then
                gameLogic.acceptMouseClick(xyPoint)
            ElseIf cmd = "DCLICK" Then
                gameLogic.acceptMouseClick(xyPoint)

            End If
        End If

    End Sub
    Public Sub acceptMouseEventInLIb(ByVal x As Integer, ByVal y As Integer)

        Dim iX As Integer

        ' Library slots are 25 pixels wide, counted from 1 and not scaled: x from 0 to 24 gives 1,
        ' and 25 to 49 gives 2.
        iX = Math.Floor(x / 25) + 1

        If Me.gameStarted = True Then


            gameLogic.selecthexoFromLib(iX)

        End If
    End Sub
End Class
