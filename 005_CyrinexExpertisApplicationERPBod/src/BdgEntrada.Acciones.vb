Option Compare Text

Imports Cyrinex.Expertis.Business.Bodega

''' <summary>The intake's toolbar actions (LoadToolbarActions) that its files name, and its grids' events.</summary>
Partial Public Class BdgEntrada

    ''' <summary>
    ''' "Copiar Datos Vendimia Anterior": the grower's card of the previous harvest (booklet,
    ''' hectares and maxima) copied into the panel's card of this one, saved with the intake.
    ''' </summary>
    Private Sub AccionRecoverVendimia()
        If Len(fwiIDCartillista.Text) = 0 OrElse Not IsNumeric(FwiVendimia.Text) OrElse PrvtCV1.mdttCV Is Nothing OrElse PrvtCV1.mdttCV.Rows.Count = 0 Then Exit Sub
        Dim f As New Filter
        f.Add(New StringFilterItem("IDCartillista", fwiIDCartillista.Text))
        f.Add(New NumberFilterItem("Vendimia", CInt(FwiVendimia.Text) - 1))
        Dim dt As DataTable = New Cyrinex.Expertis.Business.Bodega.BdgCartillistaVendimia().Filter(f)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            ExpertisApp.GenerateMessage("El cartillista no tiene datos en la vendimia anterior.")
            Exit Sub
        End If
        For Each strCampo As String In New String() {"NCartilla", "HaT", "HaB", "MaxT", "MaxB"}
            If dt.Columns.Contains(strCampo) AndAlso PrvtCV1.mdttCV.Columns.Contains(strCampo) Then PrvtCV1.mdttCV.Rows(0)(strCampo) = dt.Rows(0)(strCampo)
        Next
        Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.Modified
    End Sub

    ''' <summary>"Abrir Trazabilidad": the traceability query (BDGCITR) on the wine of the deposit line.</summary>
    Private Sub AccionAbrirTrazabilidad()
        If Length(jsgDepositos.GetValue("IDVino")) = 0 Then Exit Sub
        Dim myParameters As New Hashtable
        myParameters.Add("IDArticulo", jsgDepositos.GetValue("IDArticulo"))
        myParameters.Add("Producto", True)
        myParameters.Add("IDVinos", New Guid() {CType(jsgDepositos.GetValue("IDVino"), Guid)})
        If ExpertisApp.IsFormOpen("BDGCITR") Then ExpertisApp.CloseForm("BDGCITR")
        ExpertisApp.OpenForm("BDGCITR", , myParameters)
    End Sub

    ''' <summary>"Ver Movimientos": the wines the intake put in its deposits, in the deposits' wines query.</summary>
    Private Sub AccionVerMovimientos()
        If Length(jsgDepositos.GetValue("IDDeposito")) = 0 Then Exit Sub
        AccionAbrirDeposito()
    End Sub

    ''' <summary>A deposit line whose item can't be a wine's is refused (CancelArticuloVino).</summary>
    Private Sub jsgDepositos_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles jsgDepositos.UpdatingRecord
        If Not e.Cancel Then e.Cancel = CancelArticuloVino(jsgDepositos)
    End Sub

    ''' <summary>A new variety line takes what is left of the net weight and of 100%, as the growers' lines do.</summary>
    Private Sub jsgVariedades_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles jsgVariedades.AddingRecord
        AsignarRestoNeto(jsgVariedades)
    End Sub

    ''' <summary>A new vineyard line takes what is left of the net weight and of 100%.</summary>
    Private Sub jsgFincas_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles jsgFincas.AddingRecord
        AsignarRestoNeto(jsgFincas)
    End Sub

    Private Sub AsignarRestoNeto(ByVal grd As Grid)
        ' A line arriving with its own weight keeps it; a negative rest is not written.
        If Nz(grd.GetValue("Neto"), 0) <> 0 Then Exit Sub
        Dim dblNeto As Double = 0
        Dim dblPorcentaje As Double = 100
        If IsNumeric(FwiNeto.Value) Then dblNeto = CDbl(FwiNeto.Value)
        Dim dt As DataTable = grd.DataSource
        If Not dt Is Nothing Then
            For Each dr As DataRow In dt.Rows
                If dr.RowState <> DataRowState.Deleted Then
                    dblNeto -= CDbl(Nz(dr("Neto"), 0))
                    dblPorcentaje -= CDbl(Nz(dr("Porcentaje"), 0))
                End If
            Next
        End If
        If dblNeto >= 0 Then grd.SetValue("Neto", dblNeto)
        If dblPorcentaje >= 0 Then grd.SetValue("Porcentaje", dblPorcentaje)
    End Sub

    ''' <summary>The degree's analysis value typed in the grid shows in the theoretical degree box.</summary>
    Private Sub jsgAnalisis_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles jsgAnalisis.CellUpdated
        If e.Column.Key = "Valor" AndAlso Length(mstrVariableGrado) > 0 AndAlso CStr(jsgAnalisis.GetValue("IDVariable") & String.Empty) = mstrVariableGrado Then
            ntxtGradoTeorico.Text = jsgAnalisis.GetValue("Valor") & String.Empty
        End If
    End Sub

End Class
