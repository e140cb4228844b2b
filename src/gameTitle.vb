''' <summary>
''' One solved game as the viewer lists it; game_no is its line in vhexoGameView.gameDataTable.
''' </summary>
Public Class gameTitle
    Public game_no As Integer
    Public game_title As String
    Public game_startdate As Date
    Public game_enddate As Date
    Public game_colno As Integer
    Public game_rowno As Integer

    Public Sub New(ByVal _no As Integer, ByVal _title As String, ByVal _startdate As Date, ByVal _enddate As Date,
                   ByVal _colno As Integer, ByVal _rowno As Integer)
        game_no = _no
        game_title = _title
        game_startdate = _startdate
        game_enddate = _enddate
        game_colno = _colno
        game_rowno = _rowno
    End Sub

    ''' <summary>
    ''' Swaps every value with other, so the sorts reorder the table in place.
    ''' </summary>
    Sub Exchange(ByVal other As gameTitle)
        Swap(game_no, other.game_no)
        Swap(game_title, other.game_title)
        Swap(game_startdate, other.game_startdate)
        Swap(game_enddate, other.game_enddate)
        Swap(game_colno, other.game_colno)
        Swap(game_rowno, other.game_rowno)
    End Sub

    Private Shared Sub Swap(Of T)(ByRef a As T, ByRef b As T)
        Dim wk As T = a
        a = b
        b = wk
    End Sub
End Class
