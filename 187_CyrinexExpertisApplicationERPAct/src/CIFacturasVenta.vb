' Provides a sales-invoice query and maintenance form. On load it binds enum lists to grid
' drop-down columns and a filter combo, adds grid actions and clears the invoice-number range.
' Each query run builds its filter from the criteria controls. Saving unchecks all records, sends
' the grid's table to the entity update task and reruns the query. The grid actions open the
' invoice or customer form filtered by the current row's ID, closing any instance already open.
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.ActualizacionesDirectas
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports System.Windows.Forms
Imports System.Data


Public Class CIFacturasVenta
    Inherits CIMnto


    Protected cnACCION_ABRIR_CLIENTE As String = "Abrir Cliente"
    Protected cnACCION_ABRIR_FACTURA As String = "Abrir Factura"
    Protected cnACCION_ACTUALIZACION_MASIVA As String = "Actualización masiva de Facturas"

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Names the table after the grid's EntityName before handing it to
    ''' Comunes.UpdateEntityDataTable through ExpertisApp.ExecuteTask, then clicks the query button
    ''' so the grid reloads from the saved data.
    ''' </summary>
    Public Overrides Sub UpdateData(Optional ByVal endCurrentEdit As Boolean = True)
        UnCheckAllRecords()
        Dim dt As DataTable = Grid.DataSource
        dt.TableName = Grid.EntityName
        ExpertisApp.ExecuteTask(Of DataTable)(AddressOf Comunes.UpdateEntityDataTable, dt)
        ExecuteQuery.InvokeOnClick()
    End Sub

    Protected Overridable Sub CIFacturasVenta_BusinessCalling(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCallingEventArgs) Handles MyBase.BusinessCalling
        ' Every BusinessCalling event raised by the base form is cancelled here, for all callers.
        e.Cancel = True
    End Sub

    Protected Overridable Sub CIFacturasVenta_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        ' Clearing the filter also resets the invoice-number range through the same overridable
        ' routine used at load.
        LoadInitValues()
    End Sub

    Protected Overridable Sub CIFacturasVenta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadEnums()
            LoadFormActions()
            LoadGridActions()
            LoadInitValues()
        End If

    End Sub

    Protected Overridable Sub LoadEnums()
        ' The same ClaveOperacion enum view feeds both the grid column and the filter combo, so
        ' the values offered for filtering match those shown in the grid.
        Grid.Columns("ClaveOperacion").DropDown.SetDataBinding(EnumData.EnumView("ClaveOperacion"), Nothing)
        CmbClaveOperacion.DataSource = EnumData.EnumView("ClaveOperacion")

        Grid.Columns("TipoOperIntra").DropDown.SetDataBinding(EnumData.EnumView("enumTipoOperacionIntra"), Nothing)
        Grid.Columns("TipoDocIdentidad").DropDown.SetDataBinding(EnumData.EnumView("enumTipoDocIdent"), Nothing)
    End Sub

    ''' <summary>
    ''' Empty hook that derived forms can override to register form-level actions.
    ''' </summary>
    Protected Overridable Sub LoadFormActions()
    End Sub

    Protected Overridable Sub LoadInitValues()
        ' Only the invoice-number range is reset; the date, customer, country and other criteria
        ' keep their values.
        AdvFacturaDesde.Value = Nothing
        AdvFacturaHasta.Text = Nothing
    End Sub

    Protected Overridable Sub LoadGridActions()
        Grid.AddSeparator()

        Grid.Actions.Add(cnACCION_ABRIR_FACTURA, AddressOf AccionGridAbrirFactura, ExpertisApp.GetIcon("xFacturaVenta.ico", Nothing))
        Grid.Actions.Add(cnACCION_ABRIR_CLIENTE, AddressOf AccionGridAbrirCliente, ExpertisApp.GetIcon("xClientes.ico", Nothing))

    End Sub

    Private Sub AccionGridAbrirFactura()

        ' With an empty IDFactura in the current row, the action does nothing.
        If Length(Grid.GetValue("IDFactura")) > 0 Then

            Dim formName As String = "MFACTV"

            ' Any open invoice form is closed first, so it is reopened with this row's filter.
            If ExpertisApp.IsFormOpen(formName) Then ExpertisApp.CloseForm(formName)

            ExpertisApp.OpenForm(formName, New FilterItem("IDFactura", Grid.GetValue("IDFactura")), Nothing, Nothing)

        End If
    End Sub


    Private Sub AccionGridAbrirCliente()
        If Length(Grid.GetValue("IDCliente")) > 0 Then

            Dim formName As String = "MCLIENTE"

            If ExpertisApp.IsFormOpen(formName) Then ExpertisApp.CloseForm(formName)

            ExpertisApp.OpenForm(formName, New FilterItem("IDCliente", Grid.GetValue("IDCliente")), Nothing, Nothing)
        End If
    End Sub

    Protected Overridable Sub CIFacturasVenta_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' The invoice-number bounds are passed as FilterType.String, so they are compared as text:
        ' "10" sorts before "9".
        e.Filter.Add("NFactura", FilterOperator.GreaterThanOrEqual, AdvFacturaDesde.Text, FilterType.String)
        e.Filter.Add("NFactura", FilterOperator.LessThanOrEqual, AdvFacturaHasta.Text, FilterType.String)

        e.Filter.Add("FechaFactura", FilterOperator.GreaterThanOrEqual, ClbFechaFactDesde.Value, FilterType.Date)
        e.Filter.Add("FechaFactura", FilterOperator.LessThanOrEqual, ClbFechaFactHasta.Value, FilterType.Date)

        e.Filter.Add("IDCliente", FilterOperator.Equal, AdvCliente.Value, FilterType.String)
        e.Filter.Add("IDPais", FilterOperator.Equal, AdvPais.Value, FilterType.String)
        e.Filter.Add("IDFacturaRectificada", FilterOperator.Equal, AdvFactRectif.Value, FilterType.Numeric)
        e.Filter.Add("ClaveOperacion", FilterOperator.Equal, CmbClaveOperacion.Value, FilterType.Numeric)
    End Sub
End Class
