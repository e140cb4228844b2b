''' <summary>
''' A Windows form that passes every user action to one shared vhexoMINOinterface instance. Load
''' builds that instance from a Graphics object on the Canvas control and from the hexoMAXList list
''' box. It then asks the instance to check its file and data, and when that check fails it disables
''' the animate, print, sort and list controls. Button clicks, list selection, sort options,
''' printing and the timer tick each forward to a single interface call, so the shared field must be
''' set before any of them fire.
''' </summary>
Public Class hexoMINOView
    Public Shared hexoInterFace As vhexoMINOinterface
    Private Sub hexoMINOView_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim picCanvas As Graphics = Me.Canvas.CreateGraphics
        Me.Text = My.Resources.hexoMAX_title_for_all
        Me.hexoMAX_symbol.Image = My.Resources.hexoMINO_symbol
        ' The shared field is assigned only here, and every other handler depends on it.
        PentoMIMO.hexoMINOView.hexoInterFace = New vhexoMINOinterface(picCanvas, hexoMAXList)

        Try
            ' A False result disables every control that would read the data, so none of their
            ' handlers can run on it.
            If Not PentoMIMO.hexoMINOView.hexoInterFace.checkFileAndData Then
                Me.command_Animate.Enabled = False
                Me.commnad_print.Enabled = False
                Me.orderByDTAsc.Enabled = False
                Me.orderByDTDesc.Enabled = False
                Me.orderByGrAsc.Enabled = False
                Me.orderByGrDesc.Enabled = False
                Me.hexoMAXList.Enabled = False
            End If

        Catch ex As Exception
            ' Only exceptions from the data check reach here; they are shown with a prefix rather
            ' than ending the load.
            MsgBox("pentointerface:" & ex.Message)
        End Try
    End Sub
    Private Sub command_exit_Click(sender As Object, e As EventArgs) Handles command_exit.Click
        PentoMIMO.hexoMINOView.hexoInterFace.acceptCommandExit()
    End Sub
    Private Sub commnad_print_Click(sender As Object, e As EventArgs) Handles commnad_print.Click
        PentoMIMO.hexoMINOView.hexoInterFace.acceptCommandPrint()
    End Sub
    Private Sub command_Animate_Click(sender As Object, e As EventArgs) Handles command_Animate.Click
        PentoMIMO.hexoMINOView.hexoInterFace.acceptCommandAnimate()
    End Sub
    Private Sub hexoMAXList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles hexoMAXList.SelectedIndexChanged
        PentoMIMO.hexoMINOView.hexoInterFace.viewPento(Me.hexoMAXList.SelectedIndex)
    End Sub
    Private Sub orderByGrAsc_CheckedChanged(sender As Object, e As EventArgs) Handles orderByGrAsc.CheckedChanged
        ' CheckedChanged fires for both the option being cleared and the one being set, so this
        ' guard makes only one sort run for each change.
        If Me.orderByGrAsc.Checked = True Then
            PentoMIMO.hexoMINOView.hexoInterFace.orderByGrAsc()
        End If
    End Sub
    Private Sub orderByGrDesc_CheckedChanged(sender As Object, e As EventArgs) Handles orderByGrDesc.CheckedChanged
        If Me.orderByGrDesc.Checked = True Then
            PentoMIMO.hexoMINOView.hexoInterFace.orderByGrDesc()
        End If
    End Sub
    Private Sub orderByDTAsc_CheckedChanged(sender As Object, e As EventArgs) Handles orderByDTAsc.CheckedChanged
        If Me.orderByDTAsc.Checked = True Then
            PentoMIMO.hexoMINOView.hexoInterFace.orderByDTAsc()
        End If
    End Sub
    Private Sub orderByDTDesc_CheckedChanged(sender As Object, e As EventArgs) Handles orderByDTDesc.CheckedChanged
        If Me.orderByDTDesc.Checked Then
            PentoMIMO.hexoMINOView.hexoInterFace.orderByDTDesc()
        End If
    End Sub
    Private Sub PrintPentoMIMO_PrintPage(sender As Object, e As Drawing.Printing.PrintPageEventArgs) Handles PrintHexoMINO.PrintPage
        ' The print job keeps requesting pages for as long as the interface returns True.
        e.HasMorePages = PentoMIMO.hexoMINOView.hexoInterFace.printAllhexoMINO(e.Graphics)
    End Sub
    Private Sub hexoMAX_Timer_Tick(sender As Object, e As EventArgs)
        PentoMIMO.hexoMINOView.hexoInterFace.animatePentoOne()
    End Sub
    Private Sub hexoMAXTimer1_Tick(sender As Object, e As EventArgs) Handles hexoMINOTimer1.Tick
        ' Each tick advances the animation by one step.
        PentoMIMO.hexoMINOView.hexoInterFace.animatePentoOne()
    End Sub
End Class
