' Runs a query over invoice data only when a unit of measure is chosen, shows the matching rows in
' the grid and lets the user open the invoice of the selected row. Before each query, the search
' controls become filters on article, family, type, supplier, management centre, invoice number,
' unit and invoice date. After each query, the quantity and amount columns are summed into two
' total fields.
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class EFCUnidad
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Private Sub EFCUnidad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadGridActions()
    End Sub

    Private Sub LoadGridActions()
        Grid.AddSeparator()
        ' The grid action calls AccionAbrirFactura, which reads the invoice id of the current row.
        Grid.Actions.Add("Abrir Factura", AddressOf Me.AccionAbrirFactura, ExpertisApp.GetIcon("xFacturaVenta.ico", Nothing))
    End Sub

    Private Sub AccionAbrirFactura()
        ' Rows with an empty IDFactura do nothing, so no form opens with an empty filter.
        If Length(Grid.Value("IDFactura")) > 0 Then
            ' Opens the form "MFACC" filtered to the one invoice, with the id treated as a number.
            ExpertisApp.OpenForm("MFACC", New NumberFilterItem("IDFactura", Grid.Value("IDFactura")), Nothing, Nothing)
        End If
    End Sub

    Private Sub EFCUnidad_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' A typed unit that is not one of the combo's items counts as missing, the same as a blank
        ' one, and cancels the query.
        If Length(cbxUnidad.Value) = 0 OrElse cbxUnidad.NotInList Then
            ExpertisApp.GenerateMessage("Es necesario introducir la Unidad.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            e.Cancel = True
        Else

            ' Each range uses two filters, >= From and <= To, on the same field: article as a
            ' string, invoice as a number and date as a DateTime.
            e.Filter.Add("IDArticulo", FilterOperator.GreaterThanOrEqual, AdvArticuloDesde.text, FilterType.[String])
            e.Filter.Add("IDArticulo", FilterOperator.LessThanOrEqual, AdvArticuloHasta.text, FilterType.[String])
            If Length(txtDescArticulo.Text) > 0 Then
                ' Description is a like match, added only when text is present.
                e.Filter.Add(New LikeFilterItem("DescArticulo", txtDescArticulo.Text))
            End If
            e.Filter.Add("IDFamilia", FilterOperator.Equal, AdvFamilia.text, FilterType.[String])
            e.Filter.Add("IDTipo", FilterOperator.Equal, AdvTipo.text, FilterType.[String])
            e.Filter.Add("IDProveedor", FilterOperator.Equal, AdvProveedor.text, FilterType.[String])
            e.Filter.Add("IDCentroGestion", FilterOperator.Equal, AdvIDCentrogestion.Text, FilterType.[String])
            e.Filter.Add("IDFactura", FilterOperator.GreaterThanOrEqual, AdvFacturaDesde.Value, FilterType.Numeric)
            e.Filter.Add("IDFactura", FilterOperator.LessThanOrEqual, AdvFacturaHasta.Value, FilterType.Numeric)
            e.Filter.Add("IDUDMedidaB", FilterOperator.Equal, cbxUnidad.Value, FilterType.[String])
            e.Filter.Add("FechaFactura", FilterOperator.GreaterThanOrEqual, cbxFechaDesde.Value, FilterType.DateTime)
            e.Filter.Add("FechaFactura", FilterOperator.LessThanOrEqual, cbxFechaHasta.Value, FilterType.DateTime)
        End If
    End Sub

    Private Sub EFCUnidad_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles Me.QueryExecuted
        ' Recomputed after every query, so the totals always match the rows last loaded.
        FwiTotalCantidad.Value = Grid.GetTotal(Grid.Columns("CantidadU"), Janus.Windows.GridEX.AggregateFunction.Sum)
        FwiTotalImporte.Value = Grid.GetTotal(Grid.Columns("Importe"), Janus.Windows.GridEX.AggregateFunction.Sum)
    End Sub

    Private Sub AdvFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvFamilia.SetPredefinedFilter
        ' When a type is chosen, the family lookup lists only families of that type.
        If Length(Me.AdvTipo.Text) > 0 Then e.Filter.Add(New StringFilterItem("IDTipo", Me.AdvTipo.Text))
    End Sub

End Class
