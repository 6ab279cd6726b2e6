' Lists purchase invoice lines from the view vFichActualizarIVASCompraInversion so they can be
' edited and saved back. On load, grid actions are added that open the invoice, supplier or
' article of the current row. On each query, the filter is built from the range and selection
' controls, the view is read, edit events are bound, and the result becomes the grid's data
' source. Saving passes the whole grid table to FicherosModelo.ActualizarDatosEntidad and then
' calls Execute, and cancelling also calls Execute.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Ficheros

Partial Public Class CIFichActuaIVAInversion
    Inherits CIMnto

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    Private Sub LoadGridActions()
        Grid.AddSeparator()
        ' Each action reads its ID column from the current grid row and opens the matching form
        ' filtered to that single record.
        Grid.Actions.Add("Abrir Factura", AddressOf AccionAbrirFactura, ExpertisApp.GetIcon("xFacturaCompra.ico", Nothing))
        Grid.Actions.Add("Abrir Proveedor", AddressOf AccionAbrirProveedor, ExpertisApp.GetIcon("xProveedores.ico", Nothing))
        Grid.Actions.Add("Abrir Artículo", AddressOf AccionAbrirArticulo, ExpertisApp.GetIcon("xArticulos.ico", Nothing))
    End Sub

    Private Sub AccionAbrirFactura()
        ' The form opens only when Length of the row's IDFactura is above zero, so a row without
        ' an invoice opens nothing.
        If Length(Grid.GetValue("IDFactura")) > 0 Then
            ExpertisApp.OpenForm("MFACC", New FilterItem("IDFactura", FilterOperator.Equal, Grid.GetValue("IDFactura")), Nothing, Nothing)
        End If
    End Sub

    Private Sub AccionAbrirProveedor()
        If Length(Grid.GetValue("IDProveedor")) > 0 Then
            ExpertisApp.OpenForm("MPROV", New FilterItem("IDProveedor", FilterOperator.Equal, Grid.GetValue("IDProveedor")), Nothing, Nothing)
        End If
    End Sub

    Private Sub AccionAbrirArticulo()
        If Length(Grid.GetValue("IDArticulo")) > 0 Then
            ExpertisApp.OpenForm("MARTICULO", New FilterItem("IDArticulo", FilterOperator.Equal, Grid.GetValue("IDArticulo")), Nothing, Nothing)
        End If
    End Sub


    Private Sub CIFichActuaIVAInversion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadGridActions()
    End Sub

    Private Sub CIFichActuaIVAInversion_FilterCleared(sender As Object, e As EventArgs) Handles MyBase.FilterCleared
        'Se resetean los datos del calendarbox(y no del calendarcombo) para que se pase un null en el filtro.
        ClbFechaDesde.TextBox.Text = String.Empty
        ClbFechaFactHasta.TextBox.Text = String.Empty
    End Sub

    Private Sub CIFichActuaIVAInversion_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' The Desde/Hasta pairs give inclusive bounds on IDFactura and FechaFactura, and the
        ' remaining controls add exact matches.
        e.Filter.Add("IDFactura", FilterOperator.GreaterThanOrEqual, AdvFacturaDesde.Value)
        e.Filter.Add("IDFactura", FilterOperator.LessThanOrEqual, AdvFacturaHasta.Value)
        e.Filter.Add("FechaFactura", FilterOperator.GreaterThanOrEqual, ClbFechaDesde.Value, FilterType.MustTranslate)
        e.Filter.Add("FechaFactura", FilterOperator.LessThanOrEqual, ClbFechaFactHasta.Value, FilterType.MustTranslate)
        e.Filter.Add("IDArticulo", FilterOperator.Equal, AdvArticulo.Value)
        e.Filter.Add("IDProveedor", FilterOperator.Equal, AdvProveedor.Value)
        e.Filter.Add("IDTipoIVA", FilterOperator.Equal, AdvTipoIVA.Value)
        ' The table is read from the view and is used both for edit tracking and as the grid's
        ' data source.
        Dim dtFacturasVentaLinea As DataTable = (New BE.DataEngine).Filter("vFichActualizarIVASCompraInversion", e.Filter.InnerFilter, Nothing, Nothing, False, False)
        BindEditEvents(dtFacturasVentaLinea)
        grid.DataSource = dtFacturasVentaLinea
    End Sub

    Private Sub CIFichActuaIVAInversion_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.RecordUpdating
        Dim dtFacturaVentaLinea As DataTable = Grid.DataSource
        ' The whole grid table, with every row it holds, is renamed to FacturaCompraLinea before
        ' it is handed to the update task.
        dtFacturaVentaLinea.TableName = "FacturaCompraLinea"
        ExpertisApp.ExecuteTask(Of DataTable)(AddressOf FicherosModelo.ActualizarDatosEntidad, dtFacturaVentaLinea)
        ' Execute runs after the task, so the grid is requeried once the save has been sent.
        Execute()
    End Sub

    Private Sub CIFichActuaIVAInversion_RecordCanceled(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.RecordCanceled
        ' Cancelling calls Execute as well, which reloads the grid from the current filter.
        Execute()
    End Sub
End Class
