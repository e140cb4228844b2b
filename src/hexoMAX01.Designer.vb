<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class hexoMAX01
    Inherits System.Windows.Forms.Form

    'Form 重寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(hexoMAX01))
        Me.hexomax_symbol = New System.Windows.Forms.PictureBox()
        Me.inLibrary = New System.Windows.Forms.PictureBox()
        Me.Canvas = New System.Windows.Forms.PictureBox()
        CType(Me.hexomax_symbol, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.inLibrary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Canvas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'hexomax_symbol
        '
        Me.hexomax_symbol.Image = My.Resources.Resources.hexoMINO01_SYMBOL
        Me.hexomax_symbol.Location = New System.Drawing.Point(4, 4)
        Me.hexomax_symbol.Name = "hexomax_symbol"
        Me.hexomax_symbol.Size = New System.Drawing.Size(50, 50)
        Me.hexomax_symbol.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.hexomax_symbol.TabIndex = 34
        Me.hexomax_symbol.TabStop = False
        '
        'inLibrary
        '
        Me.inLibrary.Image = CType(resources.GetObject("inLibrary.Image"), System.Drawing.Image)
        Me.inLibrary.Location = New System.Drawing.Point(59, 3)
        Me.inLibrary.Name = "inLibrary"
        Me.inLibrary.Size = New System.Drawing.Size(900, 50)
        Me.inLibrary.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.inLibrary.TabIndex = 42
        Me.inLibrary.TabStop = False
        '
        'Canvas
        '
        Me.Canvas.Image = CType(resources.GetObject("Canvas.Image"), System.Drawing.Image)
        Me.Canvas.Location = New System.Drawing.Point(7, 58)
        Me.Canvas.Name = "Canvas"
        Me.Canvas.Size = New System.Drawing.Size(950, 630)
        Me.Canvas.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Canvas.TabIndex = 43
        Me.Canvas.TabStop = False
        '
        'hexoMAX01
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(959, 687)
        Me.Controls.Add(Me.Canvas)
        Me.Controls.Add(Me.inLibrary)
        Me.Controls.Add(Me.hexomax_symbol)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "hexoMAX01"
        Me.Text = "hexoMINO01"
        CType(Me.hexomax_symbol, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.inLibrary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Canvas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents hexomax_symbol As System.Windows.Forms.PictureBox
    Friend WithEvents inLibrary As System.Windows.Forms.PictureBox
    Friend WithEvents Canvas As System.Windows.Forms.PictureBox
End Class
