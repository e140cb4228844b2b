' Loads game records from a comma-separated text file into two parallel tables, lists them in a
' ListBox, and draws, animates, prints and sorts them on a supplied Graphics canvas.
' checkFileAndData must run first: readFileToStr fills inStr, setStrToTab builds gameDataTable
' (raw lines) and gameTitleTable (parsed entries), and addToList fills the list. The sort methods
' reorder only gameTitleTable, while each entry's game_no keeps pointing at its raw line.
' drawAnime paints the stage pieces and rewinds animeNow, after which a timer calls
' drawAnimeOnehexo once per piece; printAllhexoMINO is called once per page, with printNow
' carrying the position between calls.
Partial Public Class vhexoGameView
    ' テーブルの作成  0:none 1:disp 2:stage 3:temp
    Public gameTitleTable() As gameTitle
    ''' <summary>
    ''' Raw record lines in file order, indexed by game_no; the sort methods never reorder this
    ''' array, so it stays the lookup for a title's full data.
    ''' </summary>
    Public gameDataTable() As String

    ' 外部から読み込むためのファイル
    Private inStr As String

    ' セルの大きさと行列数
    Private cWidth As Integer '24 + 1 -> 25
    Private cHeight As Integer
    Private cColno As Integer
    Private cRowno As Integer

    ' セルテーブル
    Private elmTab As New hexoelmtable

    ' 配置テーブル
    Private wset(36) As hexoset

    ' twosetデータの大きさ
    Private wwidth As Integer
    ''' <summary>
    ''' Field size in cells; source rectangles use 100 pixels per cell.
    ''' </summary>
    Private wheight As Integer

    ' アニメーションについて
    Private animeTop, animeEnd As Integer
    ''' <summary>
    ''' Index into wset of the next piece the timer will draw, running from animeTop to animeEnd.
    ''' </summary>
    Private animeNow As Integer
    ''' <summary>
    ''' Index into gameTitleTable of the next record to print; it survives between page calls and is
    ''' reset to 0 when printing ends.
    ''' </summary>
    Private printNow As Integer

    '選択されているアイテムが存在するかの制御
    Private hexoSelected As Boolean = False

    '外部キャンバスオブジェクト
    Private _gCanvasMILO As Graphics
    Private _gListMILO As ListBox

    '$#################################################################################################################
    Private hexoview As New hexoview


    ' **************************************************************************************************
    Public Sub New(ByVal _gCanvas As Graphics, _gList As ListBox)
        _gCanvasMILO = _gCanvas
        _gListMILO = _gList
        hexoSelected = False
    End Sub
    ' **************************************************************************************************
    Public Function checkFileAndData() As Boolean
        Return readFileToStr()
    End Function
    ' **************************************************************************************************
    Private Function readFileToStr() As Boolean
        ' 読み込んだファイルから１行づつ表データに設定する

        If IO.File.Exists(My.Resources.hexoMAX_file) Then
            ' ASCII decoding turns any non-ASCII byte into a question mark.
            inStr = My.Computer.FileSystem.ReadAllText(My.Resources.hexoMAX_file, System.Text.Encoding.ASCII)
            Return setStrToTab()
        Else
            _gListMILO.Items.Clear()
            _gListMILO.Items.Add("")
            _gListMILO.Items.Add(" -----   NO DATA FILE   -----")
            Return False
        End If
    End Function
    ' **************************************************************************************************
    Private Function setStrToTab() As Boolean
        Dim config() As String
        Dim sLen As Integer
        Dim splitStr() As String
        Dim ix As Integer
        Dim wCount As Integer = 0

        ' inStrを分解して必要な項目を表データに設定する
        splitStr = Split(inStr, vbNewLine)
        sLen = splitStr.Length
        wCount = 0

        For ix = 0 To sLen - 1
            ' Lines shorter than 10 characters, such as the empty element after a trailing
            ' newline, are skipped; counting first lets both tables be sized exactly.
            If splitStr(ix).Length >= 10 Then
                wCount += 1
            End If
        Next
        If wCount = 0 Then
            _gListMILO.Items.Clear()
            _gListMILO.Items.Add("")
            _gListMILO.Items.Add(" -----   NO DATA   -----")
            Return False
        End If

        ReDim gameTitleTable(wCount - 1)
        ReDim gameDataTable(wCount - 1)

        Dim nx As Integer = 0
        For ix = 0 To sLen - 1
            If splitStr(ix).Length >= 10 Then
                gameDataTable(nx) = splitStr(ix)
                config = Split(splitStr(ix), ",")
                ' Fields 0, 1, 2, 4 and 5 are passed and field 3 is not; nx ties the entry to its
                ' row in gameDataTable even after sorting.
                gameTitleTable(nx) = New gameTitle(nx, config(0), config(1), config(2), config(4), config(5))
                config.Initialize()
                nx += 1
            End If
        Next

        ' Only reached when at least one record was loaded, so the list never shows an empty
        ' table.
        addToList()

        Return True
    End Function
    ' **************************************************************************************************
    Private Sub addToList()

        Dim ix As Integer
        _gListMILO.Items.Clear()
        For ix = 0 To gameTitleTable.Length - 1
            ' The leading number is the position in the current order plus one, which matches the
            ' list index viewPento receives.
            _gListMILO.Items.Add((ix + 1).ToString + " " + gameTitleTable(ix).game_title + " " + gameTitleTable(ix).game_startdate)
        Next

        _gCanvasMILO.Clear(hexoMINOView.Canvas.BackColor)
        ' Rebuilding the list clears the canvas and the selection, so animation stays off until a
        ' record is selected again.
        hexoSelected = False
    End Sub
    ' **************************************************************************************************

    ' **************************************************************************************************
    Public Sub drawAnime()
        If Not hexoSelected Then
            Return
        End If

        ' The canvas width is scaled to keep the field's aspect ratio: with a 600-pixel canvas,
        ' wwidth 10 and wheight 6, the target is 600 by 360 while the source below is 1000 by 600.
        Dim rcBack As New Rectangle(0, 0, hexoMINOView.Canvas.Width, (hexoMINOView.Canvas.Width / wwidth) * wheight)
        Dim ix As Integer
        Dim rcDraw As New Rectangle(0, 0, 100 * wwidth, 100 * wheight)

        For ix = 0 To wset.Length - 1
            ' Only pieces already placed on stage are drawn for the first frame; the rest appear
            ' one per tick.
            If wset(ix).type = setTYPE.atSTAGE Then
                hexoview.drawhexoBlack(wset(ix))
            End If
        Next

        Dim aField As Bitmap = hexoview.getImage

        _gCanvasMILO.Clear(hexoMINOView.Canvas.BackColor)
        _gCanvasMILO.DrawImage(aField, rcBack, rcDraw, GraphicsUnit.Pixel)

        ' Rewinds so the timer-driven drawAnimeOnehexo starts from the first animated piece.
        animeNow = animeTop
    End Sub
    ' **************************************************************************************************
    Public Function drawAnimeOnehexo() As Boolean
        Dim ans As Boolean = True

        If Not hexoSelected Then
            ' Stopping the timer here ends an animation started with nothing selected on its first
            ' tick.
            hexoMINOView.hexoMINOTimer1.Enabled = False
            Return False
        End If

        Dim rcBack As New Rectangle(0, 0, hexoMINOView.Canvas.Width, (hexoMINOView.Canvas.Width / wwidth) * wheight)
        Dim rcDraw As New Rectangle(0, 0, 100 * wwidth, 100 * wheight)

        ' Each piece is drawn onto the same hexoview image, so earlier pieces remain in the
        ' composite.
        hexoview.drawhexo(wset(animeNow))

        Dim aField As Bitmap = hexoview.getImage
        _gCanvasMILO.DrawImage(aField, rcBack, rcDraw, GraphicsUnit.Pixel)
        animeNow += 1
        ' Past the last piece the timer is stopped and False tells the caller the animation is
        ' over.
        If animeNow > animeEnd Then
            hexoMINOView.hexoMINOTimer1.Enabled = False
            ans = False
        End If
        Return ans
    End Function
    ' **************************************************************************************************
    Public Sub printhexoMINO()

        hexoMINOView.PrintPreviewHexoMINO.ShowDialog()
        ' Runs after the preview dialog closes, so the next print starts from the first record.
        printNow = 0
    End Sub
    ' **************************************************************************************************
    Public Function printAllhexoMINO(_gPrint As Graphics) As Boolean
        ' Pages hold 3 columns by 4 rows, twelve records each.
        Dim aMaxX As Integer = 3
        Dim aMaxY As Integer = 4
        Dim ix, iy As Integer

        Dim font = New Font("メイリオ", 8, FontStyle.Regular)
        Dim xx, yy As Integer
        yy = 100

        For iy = 0 To aMaxY - 1
            xx = 60
            For ix = 0 To aMaxX - 1
                If printNow < gameTitleTable.Length Then
                    Dim config() As String
                    ' game_no selects the raw line, so records print in the list's current sort
                    ' order.
                    config = Split(gameDataTable(gameTitleTable(printNow).game_no), ",")
                    ' The image file name is built from field 1 read as a date; the file is read
                    ' back below after getOne, which runs with the canvas hidden.
                    Dim jpgFN = "hexoMINO" + CDate(config(1)).Ticks.ToString + "S.jpg"
                    hexoMINOView.Canvas.Visible = False
                    getOne(gameTitleTable(printNow).game_no)
                    hexoMINOView.Canvas.Visible = True

                    Dim fa As IO.FileAttributes = IO.File.GetAttributes(jpgFN)
                    IO.File.SetAttributes(jpgFN, fa Or IO.FileAttributes.Hidden)
                    Dim thumbnail As Bitmap = Image.FromFile(jpgFN)

                    _gPrint.DrawString(CDate(config(1)), font, Brushes.Black, xx, yy)
                    _gPrint.DrawImage(thumbnail, xx, yy + 20, thumbnail.Width, thumbnail.Height)
                    xx += 250
                    printNow += 1
                    ' Image.FromFile keeps the file locked until the bitmap is disposed.
                    thumbnail.Dispose()
                Else
                    font.Dispose()
                    printNow = 0
                    ' Running out mid-page ends the job; with 30 records, pages one and two return
                    ' True and page three returns False after six thumbnails.
                    Return False
                End If
            Next
            yy += 270
        Next
        font.Dispose()
        ' With exactly twelve records the loops finish, printNow equals the length, and False ends
        ' printing.
        If printNow < gameTitleTable.Length Then
            Return True
        Else
            printNow = 0
            Return False
        End If
    End Function
    ' **************************************************************************************************
    Public Sub sortDateAsc()
        Dim x, y As Integer

        ' 入れ替え
        For x = gameTitleTable.Length - 1 To 1 Step -1
            For y = x - 1 To 0 Step -1
                ' Each x is compared with every earlier position, from x minus 1 down to 0, and
                ' Exchange is called on the pair when entry x orders before entry y.
                If gameTitleTable(x).game_startdate < gameTitleTable(y).game_startdate Then
                    gameTitleTable(y).Exchange(gameTitleTable(x))
                End If
            Next
        Next
        ' The list is rebuilt so its line numbers match the new table order.
        addToList()
    End Sub
    ' **************************************************************************************************
    Public Sub sortDateDesc()
        Dim x, y As Integer

        ' 入れ替え
        For x = gameTitleTable.Length - 1 To 1 Step -1
            For y = x - 1 To 0 Step -1
                ' Same pass as sortDateAsc with the comparison reversed.
                If gameTitleTable(x).game_startdate > gameTitleTable(y).game_startdate Then
                    gameTitleTable(y).Exchange(gameTitleTable(x))
                End If
            Next
        Next
        addToList()
    End Sub
    ' **************************************************************************************************
    Public Sub sortGrAsc()
        Dim x, y As Integer

        ' 入れ替え
        For x = gameTitleTable.Length - 1 To 1 Step -1
            For y = x - 1 To 0 Step -1
                ' Titles are compared with the < operator on their values.
                If gameTitleTable(x).game_title < gameTitleTable(y).game_title Then
                    gameTitleTable(y).Exchange(gameTitleTable(x))
                End If
            Next
        Next
        addToList()
    End Sub
    ' **************************************************************************************************
    Public Sub sortGrDesc()
        Dim x, y As Integer

        ' 入れ替え
        For x = gameTitleTable.Length - 1 To 1 Step -1
            For y = x - 1 To 0 Step -1
                ' Same pass as sortGrAsc with the comparison reversed.
                If gameTitleTable(x).game_title > gameTitleTable(y).game_title Then
                    gameTitleTable(y).Exchange(gameTitleTable(x))
                End If
            Next
        Next
        addToList()
    End Sub
    ' **************************************************************************************************

End Class
