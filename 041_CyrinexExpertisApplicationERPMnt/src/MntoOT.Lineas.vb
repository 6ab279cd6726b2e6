Option Compare Text

' The work order's line grids: a line added in each one is of that grid's type (planned: labour,
' material, contract, expense; actual: the same), its time in hours where it has one.
Partial Public Class MntoOT

    Private Shared Sub TipoDeLinea(ByVal grid As Engine.UI.Grid, ByVal tipo As Integer, ByVal conTiempo As Boolean)
        If grid.Columns("Tipo") IsNot Nothing Then grid.Columns("Tipo").DefaultValue = tipo
        If conTiempo AndAlso grid.Columns("UDTiempo") IsNot Nothing Then grid.Columns("UDTiempo").DefaultValue = CInt(enumorTiempo.Hora)
    End Sub

    Private Sub GridManoObra_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridManoObra.GotFocus
        TipoDeLinea(GridManoObra, enumOTTipoLineasPrev.ManoObra, True)
    End Sub

    Private Sub GridMateriales_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMateriales.GotFocus
        TipoDeLinea(GridMateriales, enumOTTipoLineasPrev.Material, False)
    End Sub

    Private Sub GridContratas_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridContratas.GotFocus
        TipoDeLinea(GridContratas, enumOTTipoLineasPrev.Subcontratas, True)
    End Sub

    Private Sub GridGastos_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridGastos.GotFocus
        TipoDeLinea(GridGastos, enumOTTipoLineasPrev.Gastos, False)
    End Sub

    Private Sub GridManoObraCtrl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridManoObraCtrl.GotFocus
        TipoDeLinea(GridManoObraCtrl, enumOTTipoLineasControl.MOD, True)
    End Sub

    Private Sub GridMaterialesCtrl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaterialesCtrl.GotFocus
        TipoDeLinea(GridMaterialesCtrl, enumOTTipoLineasControl.Material, False)
    End Sub

    Private Sub GridContratasCtrl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridContratasCtrl.GotFocus
        TipoDeLinea(GridContratasCtrl, enumOTTipoLineasControl.Contrata, True)
    End Sub

    Private Sub GridGastosCtrl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridGastosCtrl.GotFocus
        TipoDeLinea(GridGastosCtrl, enumOTTipoLineasControl.Gasto, False)
    End Sub

End Class

' The lookups of the order's header that depend on what it already holds.
Partial Public Class MntoOT

    ''' <summary>The fault points offered are those of the class of the order's asset, when it has one.</summary>
    Private Sub AdvPuntoAveria_SetPredefinedFilter(ByVal sender As Object, ByVal e As UI.AdvSearchFilterEventArgs) Handles AdvPuntoAveria.SetPredefinedFilter
        If Length(AdvActivo.Text) = 0 Then Exit Sub
        Dim activo As DataTable = New Cyrinex.Expertis.Business.Negocio.Activo().SelOnPrimaryKey(AdvActivo.Text)
        If activo.Rows.Count > 0 AndAlso Length(activo.Rows(0)("IDClaseActivo")) > 0 Then
            e.Filter.Add("IDClaseActivo", FilterOperator.Equal, activo.Rows(0)("IDClaseActivo"), FilterType.String)
        End If
    End Sub

    ''' <summary>The works offered are those of the order's site work, when it has one.</summary>
    Private Sub advIDTrabajo_SetPredefinedFilter(ByVal sender As Object, ByVal e As UI.AdvSearchFilterEventArgs) Handles advIDTrabajo.SetPredefinedFilter
        If Length(advIDObra.Value) > 0 Then e.Filter.Add("IDObra", FilterOperator.Equal, advIDObra.Value, FilterType.Numeric)
    End Sub

End Class
