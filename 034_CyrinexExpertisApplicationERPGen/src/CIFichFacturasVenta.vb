' Lists sales invoices from the vFichFacturasVenta view for review and editing. On load, outside
' the designer, it binds enumeration lists and adds the form and grid actions. Each query builds
' its filter from the search controls, reads the view and binds the result to the grid. Saving a
' record sends the grid's whole table to the business layer and then re-runs the query; cancelling
' re-runs it as well.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Ficheros.FicherosModelo

Public Class CIFichFacturasVenta
    Inherits CIMnto

    Private Sub LoadEnums()
        ' The grid column and the search combo use the same enumeration view, so the operation key
        ' codes shown in rows match the ones offered as a filter.
        Me.Grid.Columns("ClaveOperacion").DropDown.SetDataBinding(EnumData.EnumView("ClaveOperacion"), Nothing)
        Me.CmbClaveOperacion.DataSource = EnumData.EnumView("ClaveOperacion")
        Me.Grid.Columns("TipoOperIntra").DropDown.SetDataBinding(EnumData.EnumView("enumTipoOperacionIntra"), Nothing)
    End Sub

    Private Sub LoadFormActions()
        Me.FormActions.Add("Ver/Modificar Inmuebles", New ActionProcedure(AddressOf AccionAbrirInmuebles), ExpertisApp.GetIcon("server_client_exchange.ico"))
    End Sub

    Private Sub LoadGridActions()
        Me.Grid.AddSeparator()
        Me.Grid.Actions.Add("Abrir Factura", New ActionProcedure(AddressOf AccionAbrirFactura), ExpertisApp.GetIcon("xFacturaCompra.ico"))
        Me.Grid.Actions.Add("Abrir Cliente", New ActionProcedure(AddressOf AccionAbrirCliente), ExpertisApp.GetIcon("xClientes.ico"))
    End Sub

    Private Sub AccionAbrirInmuebles()
        ExpertisApp.OpenForm("INMCAB")
    End Sub

    Private Sub AccionAbrirFactura()
        ' Nothing opens when the current row has no invoice ID, so the invoice form is never
        ' opened without a filter.
        If Length(Me.Grid.GetValue("IDFactura")) > 0 Then
            ExpertisApp.OpenForm("MFACTV", New FilterItem("IDFactura", FilterOperator.Equal, Me.Grid.GetValue("IDFactura")))
        End If
    End Sub

    Private Sub AccionAbrirCliente()
        If Length(Me.Grid.GetValue("IDCliente")) > 0 Then
            ExpertisApp.OpenForm("MCLIENTE", New FilterItem("IDCliente", FilterOperator.Equal, Me.Grid.GetValue("IDCliente")))
        End If
    End Sub

    Private Sub CIFichFacturasVenta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Enumeration and action setup is skipped in the designer, where the application services
        ' these calls use are not running.
        If Not Me.DesignMode Then
            LoadEnums()
            LoadFormActions()
            LoadGridActions()
        End If
    End Sub

    Protected Overridable Sub CIFichFacturasVenta_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' Each pair of "from" and "to" controls gives an inclusive range on one column; the dates
        ' are compared as date values.
        e.Filter.Add("IDFactura", FilterOperator.GreaterThanOrEqual, AdvFacturaDesde.Value)
        e.Filter.Add("IDFactura", FilterOperator.LessThanOrEqual, AdvFacturaHasta.Value)
        e.Filter.Add("FechaFactura", FilterOperator.GreaterThanOrEqual, ClbFechaFactDesde.Value, FilterType.Date)
        e.Filter.Add("FechaFactura", FilterOperator.LessThanOrEqual, ClbFechaFactHasta.Value, FilterType.Date)
        e.Filter.Add("IDCliente", FilterOperator.Equal, AdvCliente.Value)
        e.Filter.Add("IDPais", FilterOperator.Equal, AdvPais.Value)
        e.Filter.Add("IDFacturaRectificada", FilterOperator.Equal, AdvFactRectif.Value)
        e.Filter.Add("ClaveOperacion", FilterOperator.Equal, CmbClaveOperacion.Value)

        Dim dt As DataTable = (New DataEngine).Filter("vFichFacturasVenta", e.Filter.InnerFilter)

        ' Edit events are bound on the new table before the grid shows it.
        Me.BindEditEvents(dt)
        Me.Grid.DataSource = dt

    End Sub
    Private Sub CIFichFacturasVenta_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.RecordUpdating
        Dim DtCabecera As DataTable = CType(Me.Grid.DataSource, DataTable)
        Dim FicherosBE As New Cyrinex.Expertis.Business.Ficheros.FicherosModelo
        ' The table is renamed so the business call receives it as the sales invoice header
        ' entity; every loaded row is passed, not only the edited one.
        DtCabecera.TableName = "FacturaVentaCabecera"
        ExpertisApp.ExecuteTask(Of DataTable)(AddressOf FicherosBE.ActualizarDatosEntidad, DtCabecera)
        ' Re-running the query reloads the grid from the view, so it shows the saved values.
        Me.Execute()
    End Sub

    Private Sub CIFichFacturasVenta_RecordCanceled(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.RecordCanceled
        ' Reloading from the view replaces the grid's rows, which drops the cancelled changes.
        Me.Execute()
    End Sub
End Class
