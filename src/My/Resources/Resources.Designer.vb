Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  実行等で使用される型のキャッシュされたリソース検索などを提供する
    '''    厳密に型指定されたリソース クラスです。
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Public Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  このクラスで使用されているキャッシュされた ResourceManager インスタンスを返します。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("PentoMIMO.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  リソース検索をオーバーライドします。現在のスレッドの CurrentUICulture プロパティを使用して、
        '''  すべてについて、この厳密に型指定されたリソース クラスを使用します。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property copyrights() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("copyrights", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property hexo_lib() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hexo_lib", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property hexo_libr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hexo_libr", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property hexoblack() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hexoblack", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property hexoMAX_file() As String
            Get
                Return ResourceManager.GetString("hexoMAX_file", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  System.Drawing.Icon 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property hexomax_icon() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("hexomax_icon", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property hexoMAX_title_for_all() As String
            Get
                Return ResourceManager.GetString("hexoMAX_title_for_all", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property hexoMAX01_backimage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hexoMAX01_backimage", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property hexoMAX01_col() As String
            Get
                Return ResourceManager.GetString("hexoMAX01_col", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property hexoMAX01_map() As String
            Get
                Return ResourceManager.GetString("hexoMAX01_map", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property hexoMAX01_notused() As String
            Get
                Return ResourceManager.GetString("hexoMAX01_notused", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property hexoMAX01_row() As String
            Get
                Return ResourceManager.GetString("hexoMAX01_row", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property hexoMAX01_title() As String
            Get
                Return ResourceManager.GetString("hexoMAX01_title", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property hexoMAX02_backimage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hexoMAX02_backimage", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property hexoMAX02_col() As String
            Get
                Return ResourceManager.GetString("hexoMAX02_col", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property hexoMAX02_map() As String
            Get
                Return ResourceManager.GetString("hexoMAX02_map", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property hexoMAX02_notused() As String
            Get
                Return ResourceManager.GetString("hexoMAX02_notused", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property hexoMAX02_row() As String
            Get
                Return ResourceManager.GetString("hexoMAX02_row", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property hexoMAX02_SYMBOL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hexoMAX02_SYMBOL", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property hexoMAX02_title() As String
            Get
                Return ResourceManager.GetString("hexoMAX02_title", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property hexoMAX03_backimage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hexoMAX03_backimage", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property hexoMAX03_col() As String
            Get
                Return ResourceManager.GetString("hexoMAX03_col", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property hexoMAX03_map() As String
            Get
                Return ResourceManager.GetString("hexoMAX03_map", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property hexoMAX03_notused() As String
            Get
                Return ResourceManager.GetString("hexoMAX03_notused", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property hexoMAX03_row() As String
            Get
                Return ResourceManager.GetString("hexoMAX03_row", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property hexoMAX03_SYMBOL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hexoMAX03_SYMBOL", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  ローカライズされた文字列を検索します。
        '''</summary>
        Public ReadOnly Property hexoMAX03_title() As String
            Get
                Return ResourceManager.GetString("hexoMAX03_title", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  System.Drawing.Icon 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property hexoMINO_icon() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("hexoMINO_icon", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property hexoMINO_symbol() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hexoMINO_symbol", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property hexoMINO01_SYMBOL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hexoMINO01_SYMBOL", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property hexoMINO02_SYMBOL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hexoMINO02_SYMBOL", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property hexostage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hexostage", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property hexostage2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hexostage2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property hexotemp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hexotemp", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property mail() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mail", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property penVLine11() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("penVLine11", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property penVLine9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("penVLine9", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property polyo234() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("polyo234", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property polyo234r() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("polyo234r", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property tetraMINI01_SYMBOL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tetraMINI01_SYMBOL", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property tetramini02() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tetramini02", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property tetraMINI03_SYMBOL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tetraMINI03_SYMBOL", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property tetroblack() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tetroblack", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property tetroMINI_symbol() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tetroMINI_symbol", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property tetromini01() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tetromini01", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property tetromini02() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tetromini02", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property tetrostage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tetrostage", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property tetrostage2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tetrostage2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property tetrotemp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tetrotemp", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Public ReadOnly Property topPage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("topPage", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
