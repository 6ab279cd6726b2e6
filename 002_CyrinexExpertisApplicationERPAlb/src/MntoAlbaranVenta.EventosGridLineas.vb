
' The note lines' grid (EVENTS.md): a click on the lots/serials icon of a line opens its breakdown,
' and its context menu offers, for the line under the mouse, only what that line has to open or post.
Partial Public Class MntoAlbaranVenta

    ''' <summary>A click on a line's Desglose cell opens its lots or serial numbers (Desglose).</summary>
    Private Sub GridLineaAlbaran_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLineaAlbaran.Click
        With Me.GridLineaAlbaran
            If .HitTest() = Janus.Windows.GridEX.GridArea.Cell Then
                Dim col As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint()
                If Not col Is Nothing AndAlso col.Key = "Desglose" Then Desglose()
            End If
        End With
    End Sub

    ''' <summary>
    ''' A right click shows the line actions that apply to the current line: its order, project and
    ''' promotion only where the line has them; with permanent inventory, posting a line not yet
    ''' posted and unposting one that is.
    ''' </summary>
    Private Sub GridLineaAlbaran_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridLineaAlbaran.MouseUp
        If e.Button = MouseButtons.Right AndAlso Me.GridLineaAlbaran.RowCount > 0 AndAlso Me.GridLineaAlbaran.Row >= 0 Then
            With Me.GridLineaAlbaran
                Dim cmds As Janus.Windows.UI.CommandBars.UICommandCollection = .UiCommandManager1.ContextMenus("LinesContextMenu").Commands
                cmds(cnABRIRPEDIDOVENTA).Visible = VisibleSi([Global].Length(.GetValue("IDPedido")) > 0)
                cmds(cnABRIROBRA).Visible = VisibleSi([Global].Length(.GetValue("IDObra")) > 0)
                cmds(cnABRIRPROMOCION).Visible = VisibleSi([Global].Length(.GetValue("IDPromocion")) > 0)
                If mblnGestionInventarioPermanente Then
                    Dim contabilizada As Boolean = [Global].Nz(.GetValue("Contabilizado"), Cyrinex.Expertis.Business.BusinessEnum.enumContabilizado.ssNo) <> Cyrinex.Expertis.Business.BusinessEnum.enumContabilizado.ssNo
                    cmds(cnCONTABILIZAR_LINEA).Visible = VisibleSi(Not contabilizada)
                    cmds(cnDESCONTABILIZAR_LINEA).Visible = VisibleSi(contabilizada)
                End If
            End With
        End If
    End Sub

    Private Shared Function VisibleSi(ByVal condicion As Boolean) As Janus.Windows.UI.InheritableBoolean
        Return If(condicion, Janus.Windows.UI.InheritableBoolean.True, Janus.Windows.UI.InheritableBoolean.False)
    End Function

End Class
