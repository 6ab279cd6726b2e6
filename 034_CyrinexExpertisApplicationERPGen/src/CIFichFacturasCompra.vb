' Option Compare Text makes string comparisons in this file case-insensitive. The form lists
' purchase invoices read from the vFichFacturasCompra view, using the invoice, date, supplier,
' country, rectified-invoice and operation-key criteria as the filter. On load it binds the enum
' dropdowns and adds grid actions that open the current row's invoice or supplier. When a record
' is updated, the whole grid table is passed to FicherosModelo.ActualizarDatosEntidad and Execute
' is called. Cancelling a record also calls Execute.
Option Compare Text
Imports System.ComponentModel
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine

Public Class CIFichFacturasCompra

#Region "Declaraciones"  ' No hay Controles
    ''' <summary>
    ''' The ClaveOperacion enum view is bound both to the grid column's dropdown and to the
    ''' CmbClaveOperacion filter combo, whose value later filters the query.
    ''' </summary>
    Private Sub LoadEnums()
        Me.Grid.Columns("ClaveOperacion").DropDown.SetDataBinding(EnumData.EnumView("ClaveOperacion"), Nothing)
        'Pasamos un datasource enlazado con la misma vista que se usa en el dropdown del grid y q no es "readonly" para q no de problemas
        CmbClaveOperacion.DataSource = EnumData.EnumView("ClaveOperacion")

        Me.Grid.Columns("TipoOperIntra").DropDown.SetDataBinding(EnumData.EnumView("enumTipoOperacionIntra"), Nothing)

    End Sub
    ''' <summary>
    ''' The separator divides these two actions from the grid's existing actions. Each action reads
    ''' its key from the grid's current row.
    ''' </summary>
    Private Sub LoadGridActions()
        Me.Grid.AddSeparator()
        Me.Grid.Actions.Add("Abrir Factura", New ActionProcedure(AddressOf AccionAbrirFactura), ExpertisApp.GetIcon("xFacturaCompra.ico", Nothing))
        Me.Grid.Actions.Add("Abrir Proveedor", New ActionProcedure(AddressOf AccionAbrirProveedor), ExpertisApp.GetIcon("xProveedores.ico", Nothing))
    End Sub
    Private Sub AccionAbrirFactura()
        ' If the current row has no IDFactura, no form is opened.
        If Length(Me.Grid.GetValue("IDFactura")) > 0 Then
            ExpertisApp.OpenForm("MFACC", New FilterItem("IDFactura", FilterOperator.Equal, Me.Grid.GetValue("IDFactura")), Nothing, Nothing)
        End If
    End Sub
    Private Sub AccionAbrirProveedor()
        If Length(Me.Grid.GetValue("IDProveedor")) > 0 Then
            ExpertisApp.OpenForm("MPROV", New FilterItem("IDProveedor", FilterOperator.Equal, Me.Grid.GetValue("IDProveedor")), Nothing, Nothing)
        End If
    End Sub
#End Region

#Region "Eventos de Formulario"
    Private Sub CIFichFacturasCompra_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipping this in the designer keeps the designer from calling EnumData and ExpertisApp.
        If Not Me.DesignMode Then
            LoadEnums()
            LoadGridActions()
        End If
    End Sub
#End Region

#Region "Eventos de Grid"
    ''' <summary>
    ''' The Desde/Hasta pairs give inclusive ranges at both ends. The FechaFactura bounds are
    ''' compared as DateTime values.
    ''' </summary>
    Protected Overridable Sub CIFichFacturasCompra_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting

        e.Filter.Add("IDFactura", FilterOperator.MoreThanOrEqual, Me.AdvFacturaDesde.Value)
        e.Filter.Add("IDFactura", FilterOperator.LessThanOrEqual, Me.AdvFacturaHasta.Value)
        e.Filter.Add("FechaFactura", FilterOperator.MoreThanOrEqual, Me.ClbFechaFactDesde.Value, FilterType.DateTime)
        e.Filter.Add("FechaFactura", FilterOperator.LessThanOrEqual, Me.ClbFechaFactHasta.Value, FilterType.DateTime)
        e.Filter.Add("IDProveedor", FilterOperator.Equal, Me.AdvProveedor.Value)
        e.Filter.Add("IDPais", FilterOperator.Equal, Me.AdvPais.Value)
        e.Filter.Add("IDFacturaRectificada", FilterOperator.Equal, Me.AdvFactRectif.Value)
        e.Filter.Add("ClaveOperacion", FilterOperator.Equal, Me.CmbClaveOperacion.Value)

        Dim oDTFichFacturasVentas As DataTable = New DataEngine().Filter("vFichFacturasCompra", e.Filter.InnerFilter, Nothing, Nothing, False, False)
        ' The result table is hooked for edit events before it becomes the grid's data source.
        Me.BindEditEvents(oDTFichFacturasVentas)

        Me.Grid.DataSource = oDTFichFacturasVentas

    End Sub

#End Region


    Private Sub CIFichFacturasCompra_RecordUpdating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.RecordUpdating
        Dim dtFacturas As DataTable = CType(Me.Grid.DataSource, DataTable)
        ' The table is renamed from its view origin to FacturaCompraCabecera and passed whole, not
        ' only the edited row, to ActualizarDatosEntidad.
        dtFacturas.TableName = "FacturaCompraCabecera"
        ExpertisApp.ExecuteTask(Of DataTable)(AddressOf FicherosModelo.ActualizarDatosEntidad, dtFacturas)
        ' Execute is called only after the update task returns.
        Me.Execute()
    End Sub

    Private Sub CIFichFacturasCompra_RecordCanceled(ByVal sender As Object, ByVal e As EventArgs) Handles Me.RecordCanceled
        ' A cancelled edit calls Execute too, the same call made after a save.
        Me.Execute()
    End Sub

End Class
