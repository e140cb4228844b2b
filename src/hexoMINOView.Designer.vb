<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class hexoMINOView
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(hexoMINOView))
        Me.orderByDTDesc = New System.Windows.Forms.RadioButton()
        Me.orderByDTAsc = New System.Windows.Forms.RadioButton()
        Me.orderByGrDesc = New System.Windows.Forms.RadioButton()
        Me.orderByGrAsc = New System.Windows.Forms.RadioButton()
        Me.hexoMAX_symbol = New System.Windows.Forms.PictureBox()
        Me.hexoMAXList = New System.Windows.Forms.ListBox()
        Me.command_Animate = New System.Windows.Forms.Button()
        Me.command_exit = New System.Windows.Forms.Button()
        Me.commnad_print = New System.Windows.Forms.Button()
        Me.Canvas = New System.Windows.Forms.PictureBox()
        Me.hexoMINOTimer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PrintHexoMINO = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewHexoMINO = New System.Windows.Forms.PrintPreviewDialog()
        CType(Me.hexoMAX_symbol, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Canvas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'orderByDTDesc
        '
        Me.orderByDTDesc.AutoSize = True
        Me.orderByDTDesc.Location = New System.Drawing.Point(103, 110)
        Me.orderByDTDesc.Name = "orderByDTDesc"
        Me.orderByDTDesc.Size = New System.Drawing.Size(77, 16)
        Me.orderByDTDesc.TabIndex = 39
        Me.orderByDTDesc.Text = "Date Desc"
        Me.orderByDTDesc.UseVisualStyleBackColor = True
        '
        'orderByDTAsc
        '
        Me.orderByDTAsc.AutoSize = True
        Me.orderByDTAsc.Location = New System.Drawing.Point(103, 88)
        Me.orderByDTAsc.Name = "orderByDTAsc"
        Me.orderByDTAsc.Size = New System.Drawing.Size(71, 16)
        Me.orderByDTAsc.TabIndex = 38
        Me.orderByDTAsc.Text = "Date Asc"
        Me.orderByDTAsc.UseVisualStyleBackColor = True
        '
        'orderByGrDesc
        '
        Me.orderByGrDesc.AutoSize = True
        Me.orderByGrDesc.Location = New System.Drawing.Point(5, 110)
        Me.orderByGrDesc.Name = "orderByGrDesc"
        Me.orderByGrDesc.Size = New System.Drawing.Size(67, 16)
        Me.orderByGrDesc.TabIndex = 37
        Me.orderByGrDesc.Text = "Gr. Desc"
        Me.orderByGrDesc.UseVisualStyleBackColor = True
        '
        'orderByGrAsc
        '
        Me.orderByGrAsc.AutoSize = True
        Me.orderByGrAsc.Location = New System.Drawing.Point(5, 88)
        Me.orderByGrAsc.Name = "orderByGrAsc"
        Me.orderByGrAsc.Size = New System.Drawing.Size(61, 16)
        Me.orderByGrAsc.TabIndex = 36
        Me.orderByGrAsc.Text = "Gr. Asc"
        Me.orderByGrAsc.UseVisualStyleBackColor = True
        '
        'hexoMAX_symbol
        '
        Me.hexoMAX_symbol.Image = My.Resources.Resources.hexoMINO_symbol
        Me.hexoMAX_symbol.Location = New System.Drawing.Point(5, 7)
        Me.hexoMAX_symbol.Name = "hexoMAX_symbol"
        Me.hexoMAX_symbol.Size = New System.Drawing.Size(75, 75)
        Me.hexoMAX_symbol.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.hexoMAX_symbol.TabIndex = 35
        Me.hexoMAX_symbol.TabStop = False
        '
        'hexoMAXList
        '
        Me.hexoMAXList.FormattingEnabled = True
        Me.hexoMAXList.ItemHeight = 12
        Me.hexoMAXList.Location = New System.Drawing.Point(3, 136)
        Me.hexoMAXList.Name = "hexoMAXList"
        Me.hexoMAXList.ScrollAlwaysVisible = True
        Me.hexoMAXList.Size = New System.Drawing.Size(258, 472)
        Me.hexoMAXList.TabIndex = 34
        '
        'command_Animate
        '
        Me.command_Animate.Location = New System.Drawing.Point(86, 7)
        Me.command_Animate.Name = "command_Animate"
        Me.command_Animate.Size = New System.Drawing.Size(75, 38)
        Me.command_Animate.TabIndex = 33
        Me.command_Animate.Text = "Animate"
        Me.command_Animate.UseVisualStyleBackColor = True
        '
        'command_exit
        '
        Me.command_exit.Location = New System.Drawing.Point(163, 51)
        Me.command_exit.Name = "command_exit"
        Me.command_exit.Size = New System.Drawing.Size(75, 38)
        Me.command_exit.TabIndex = 32
        Me.command_exit.Text = "Exit"
        Me.command_exit.UseVisualStyleBackColor = True
        '
        'commnad_print
        '
        Me.commnad_print.Location = New System.Drawing.Point(163, 7)
        Me.commnad_print.Name = "commnad_print"
        Me.commnad_print.Size = New System.Drawing.Size(75, 38)
        Me.commnad_print.TabIndex = 31
        Me.commnad_print.Text = "Print"
        Me.commnad_print.UseVisualStyleBackColor = True
        '
        'Canvas
        '
        Me.Canvas.Location = New System.Drawing.Point(267, 12)
        Me.Canvas.Name = "Canvas"
        Me.Canvas.Size = New System.Drawing.Size(600, 600)
        Me.Canvas.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Canvas.TabIndex = 40
        Me.Canvas.TabStop = False
        '
        'hexoMINOTimer1
        '
        Me.hexoMINOTimer1.Interval = 500
        '
        'PrintHexoMINO
        '
        '
        'PrintPreviewHexoMINO
        '
        Me.PrintPreviewHexoMINO.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewHexoMINO.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewHexoMINO.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewHexoMINO.Document = Me.PrintHexoMINO
        Me.PrintPreviewHexoMINO.Enabled = True
        Me.PrintPreviewHexoMINO.Icon = CType(resources.GetObject("PrintPreviewHexoMINO.Icon"), System.Drawing.Icon)
        Me.PrintPreviewHexoMINO.Name = "PrintPreviewPentoMIMO"
        Me.PrintPreviewHexoMINO.Visible = False
        '
        'hexoMINOView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(875, 616)
        Me.Controls.Add(Me.Canvas)
        Me.Controls.Add(Me.orderByDTDesc)
        Me.Controls.Add(Me.orderByDTAsc)
        Me.Controls.Add(Me.orderByGrDesc)
        Me.Controls.Add(Me.orderByGrAsc)
        Me.Controls.Add(Me.hexoMAX_symbol)
        Me.Controls.Add(Me.hexoMAXList)
        Me.Controls.Add(Me.command_Animate)
        Me.Controls.Add(Me.command_exit)
        Me.Controls.Add(Me.commnad_print)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "hexoMINOView"
        Me.Text = "hexoMINOView"
        CType(Me.hexoMAX_symbol, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Canvas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents orderByDTDesc As System.Windows.Forms.RadioButton
    Friend WithEvents orderByDTAsc As System.Windows.Forms.RadioButton
    Friend WithEvents orderByGrDesc As System.Windows.Forms.RadioButton
    Friend WithEvents orderByGrAsc As System.Windows.Forms.RadioButton
    Friend WithEvents hexoMAX_symbol As System.Windows.Forms.PictureBox
    Friend WithEvents hexoMAXList As System.Windows.Forms.ListBox
    Friend WithEvents command_Animate As System.Windows.Forms.Button
    Friend WithEvents command_exit As System.Windows.Forms.Button
    Friend WithEvents commnad_print As System.Windows.Forms.Button
    Friend WithEvents Canvas As System.Windows.Forms.PictureBox
    Friend WithEvents hexoMINOTimer1 As System.Windows.Forms.Timer
    Friend WithEvents PrintHexoMINO As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewHexoMINO As System.Windows.Forms.PrintPreviewDialog
End Class
