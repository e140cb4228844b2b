''' <summary>
''' Forwards menu and timer commands from the form to a vhexoGameView built on the caller's canvas
''' and list box. Construction only wires up the view; checkFileAndData must succeed before listing,
''' viewing, sorting, printing or animating has any data to work on. Animation starts by enabling
''' the form's timer and drawing the first frame, then animatePentoOne runs on each tick until the
''' view reports that the last piece has been drawn.
''' </summary>
Public Class vhexoMINOinterface
    ' ゲームを管理するテーブル
    ' 置かれた物を管理するテーブル
    Private hexogame As hexogame

    ' テーブル表示
    ' 引数にキャンバスオブジェクトを渡す
    Private hexoGameView As vhexoGameView

    ' **************************************************************************************************
    Public Sub New(ByVal _gCanvas As Graphics, _gList As ListBox)
        hexoGameView = New vhexoGameView(_gCanvas, _gList)
    End Sub
    ' **************************************************************************************************
    Public Function checkFileAndData() As Boolean
        Return hexoGameView.checkFileAndData
    End Function
    ' **************************************************************************************************
    Public Sub acceptCommandExit()
        Dim ans As Integer
        ' Asks for confirmation before the whole application is closed.
        ans = MessageBox.Show("Ends (OK) ? or Not (Cancel) ? ", "hexoMINO ", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        ' Cancel or closing the box leaves the program running.
        If ans = DialogResult.OK Then
            Application.Exit()
        End If
    End Sub
    ' **************************************************************************************************
    Public Sub acceptCommandPrint()
        hexoGameView.printhexoMINO()
    End Sub
    ' **************************************************************************************************
    Public Function printAllhexoMINO(gPrint As Graphics) As Boolean
        ' Returns True while records remain, so the caller can request another page.
        Return hexoGameView.printAllhexoMINO(gPrint)
    End Function
    ' **************************************************************************************************
    Public Sub acceptCommandAnimate()
        ' アニメーションを開始する
        hexoMINOView.hexoMINOTimer1.Enabled = True
        ' 最初の図を描く
        hexoGameView.drawAnime()
    End Sub
    ' **************************************************************************************************
    Public Sub animatePentoOne()
        ' アニメーションを開始する
        If Not hexoGameView.drawAnimeOnehexo Then
            ' drawAnimeOnehexo has already stopped the timer when it returns False; this keeps it
            ' stopped here as well.
            hexoMINOView.hexoMINOTimer1.Enabled = False
        End If
    End Sub
    ' **************************************************************************************************
    Public Sub viewPento(ix As Integer)
        ' ix is a line of the list in its current order, -1 when nothing is selected.
        If ix >= 0 Then
            ' The list index is mapped through gameTitleTable's current order to game_no, so the
            ' selection still finds the right record after any sort.
            hexoGameView.getOne(hexoGameView.gameTitleTable(ix).game_no)
        End If
    End Sub
    ' **************************************************************************************************
    Public Sub orderByGrAsc()
        ' Each ordering call reorders the table and refreshes the list, which also clears the
        ' current selection.
        hexoGameView.sortGrAsc()
    End Sub
    ' **************************************************************************************************
    Public Sub orderByGrDesc()
        hexoGameView.sortGrDesc()
    End Sub
    ' **************************************************************************************************
    Public Sub orderByDTAsc()
        hexoGameView.sortDateAsc()
    End Sub
    ' **************************************************************************************************
    Public Sub orderByDTDesc()
        hexoGameView.sortDateDesc()
    End Sub
    ' **************************************************************************************************

End Class
