Partial Public Class MntoObraPresup

    ''' <summary>The computed columns of the works' views the works tree pads its text to.</summary>
    Protected Class Fields
        ''' <summary>The width of a work's code (CodTrabajo).</summary>
        Public Const NW As String = "NW"
        ''' <summary>The width of a work's description (DescTrabajo).</summary>
        Public Const NL As String = "NL"
    End Class

    ''' <summary>
    ''' A work's node in the works tree (below oNode, at the root when Nothing): its code and
    ''' description padded to the widest ones (nW, nL) so the amounts line up in the tree's fixed
    ''' font, its icon by line type, the work's ID in its Tag; then its child works in sequence
    ''' order (percentage lines only while chkVerPorcentajes is ticked).
    ''' </summary>
    Protected Overridable Sub PintarNodoTrabajo(ByVal drTrabajo As DataRow, ByVal dtTrabajos As DataTable, ByVal oNode As TreeNode, ByVal nW As Integer, ByVal nL As Integer)
        Dim strNode As String = (drTrabajo("CodTrabajo") & String.Empty).PadRight(nW) & "  " & _
            (drTrabajo("DescTrabajo") & String.Empty).PadRight(nL) & "  " & _
            Format(Nz(drTrabajo("QPresup"), 0), "#,##0.00").PadLeft(12) & "  " & _
            Format(Nz(drTrabajo("ImpPresupQTrabajoVentaA"), 0), "#,##0.00").PadLeft(14)
        Dim nodo As TreeNode
        If oNode Is Nothing Then
            nodo = TvwTrabajos.Nodes.Add(strNode)
        Else
            nodo = oNode.Nodes.Add(strNode)
        End If
        nodo.Tag = New TagTrabajo(CInt(drTrabajo("IDTrabajoPresup")))
        Select Case Nz(drTrabajo("TipoLinea"), enumTipoLineaTrabajo.Trabajo)
            Case enumTipoLineaTrabajo.Capitulo
                nodo.ImageIndex = IconIndex.oCapitulos
            Case enumTipoLineaTrabajo.Mayorizacion
                nodo.ImageIndex = IconIndex.oPorcentajes
            Case Else
                nodo.ImageIndex = IconIndex.oTrabajos
        End Select
        nodo.SelectedImageIndex = nodo.ImageIndex

        Dim flt As New Filter
        flt.Add(New NumberFilterItem("IDTrabajoPresupPadre", drTrabajo("IDTrabajoPresup")))
        If Not chkVerPorcentajes.Checked Then
            flt.Add(New NumberFilterItem("TipoLinea", FilterOperator.NotEqual, enumTipoLineaTrabajo.Mayorizacion))
        End If
        For Each dr As DataRow In dtTrabajos.Select(flt.Compose(New AdoFilterComposer), "Secuencia")
            PintarNodoTrabajo(dr, dtTrabajos, nodo, nW, nL)
        Next
    End Sub

    ''' <summary>
    ''' A new work below work IDTrabajoPresupPadre (the grid's "Nuevo Trabajo"): its types, the next
    ''' free child code, the parent's description, level plus one, the budget's defaults; an
    ''' increment line (blnIncremento) is a percentage line. It joins the works' data as a change of
    ''' the budget, saved with it, and the grid shows the parent's level.
    ''' </summary>
    Protected Overridable Sub NuevoTrabajo(ByVal IDTrabajoPresupPadre As Object, ByVal IDTipoTrabajo As String, ByVal IDSubTipoTrabajo As String, ByVal SubSubTipoTrabajo As String, ByVal blnIncremento As Boolean)
        If Length(IDTrabajoPresupPadre) = 0 OrElse ndTrabajos.Data Is Nothing Then Exit Sub
        drTrabajos = GetdrTrabajos(CInt(IDTrabajoPresupPadre))
        If drTrabajos Is Nothing Then Exit Sub

        Dim dr As DataRow = ndTrabajos.Data.NewRow
        Dim nuevo As DataTable = New Cyrinex.Expertis.Business.Obra.ObraTrabajoPresup().AddNewForm()
        For Each dc As DataColumn In nuevo.Columns
            If dr.Table.Columns.Contains(dc.ColumnName) AndAlso Not nuevo.Rows(0).IsNull(dc) Then dr(dc.ColumnName) = nuevo.Rows(0)(dc)
        Next
        dr("IDPresup") = CurrentRow("IDPresup")
        dr("IDTipoObra") = CurrentRow("IDTipoObra")
        If Length(IDTipoTrabajo) > 0 Then dr("IDTipoTrabajo") = IDTipoTrabajo
        If Length(IDSubTipoTrabajo) > 0 Then dr("IDSubTipoTrabajo") = IDSubTipoTrabajo
        If Length(SubSubTipoTrabajo) > 0 Then dr("SubSubTipoTrabajo") = SubSubTipoTrabajo
        dr("CodTrabajo") = GeneraCodTrabajo(True)
        dr("DescTrabajo") = drTrabajos("DescTrabajo")
        dr("IDTrabajoPresupPadre") = drTrabajos("IDTrabajoPresup")
        If dr.Table.Columns.Contains("CodTrabajoPadre") Then dr("CodTrabajoPadre") = drTrabajos("CodTrabajo")
        dr("Nivel") = Nz(drTrabajos("Nivel"), 0) + 1
        dr("Secuencia") = Nz(ndTrabajos.Data.Compute("MAX(Secuencia)", String.Empty), 0) + 1
        dr("TipoLinea") = If(blnIncremento, enumTipoLineaTrabajo.Mayorizacion, enumTipoLineaTrabajo.Trabajo)
        dr("TipoCosteDI") = enumtcdiTipoCoste.tcdiDirecto
        dr("QPresup") = 1
        dr("QUnidad") = 1
        dr("NoAcumular") = blnNoAcumular
        dr("IDUDMedida") = mstrIDUDMedida
        dr("IDCentroGestion") = Nz(CurrentRow("IDCentroGestion"), mstrIDCGestion)
        If Length(txtNumeroPedido.Text) > 0 Then dr("NumeroPedido") = txtNumeroPedido.Text
        ndTrabajos.Data.Rows.Add(dr)
        Me.RecordsState = RecordsState.Modified

        rbtPorNivelTrabajos.Checked = True
        FiltrarGridTrabajos()
        RefreshArbolTrabajos()
    End Sub

End Class
