' Builds a searchable grid of invoice records with filters for invoice number, invoice date,
' supplier, country, rectified invoice and operation key. On load it binds enum lists, registers
' grid actions that open the invoice or supplier form for the current row, and clears the
' invoice-number range. Before each query it turns the filter controls into filter conditions.
' Saving pushes the grid's DataTable through a shared update task and then re-runs the query.
Option Compare Text
Option Explicit On

#Region " Imports "


Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.Data
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.UI.WinControls

#End Region

#Region " Helper "

Public Class CIFacturasCompra
    Inherits CIMnto

#Region " Members "

    ''' <summary>
    ''' These captions are both the labels shown on the grid action menu and the keys passed to
    ''' Grid.Actions.Add.
    ''' </summary>
    Protected cnACCION_ABRIR_PROVEEDOR As String = "Abrir Proveedor"
    Protected cnACCION_ABRIR_FACTURA As String = "Abrir Factura"
    Protected cnACCION_ACTUALIZACION_MASIVA As String = "Actualización masiva de Facturas"

#End Region

#Region " Lifetime "

    Public Sub New()
        MyBase.New()
        'Esta llamada es exigida por el Diseñador de Windows Forms.
        InitializeComponent()
        'Agregue cualquier inicialización después de la llamada a InitializeComponent()
    End Sub

#End Region

#Region " Methods "

    ''' <summary>
    ''' Unchecks every record, then sends the grid's DataTable to the shared update routine. It then
    ''' re-clicks the search button so the grid reloads from the stored data.
    ''' </summary>
    Public Overrides Sub UpdateData(Optional ByVal endCurrentEdit As Boolean = True)
        Me.UnCheckAllRecords()
        Dim dt As DataTable = Me.Grid.DataSource
        ' The table is named after the grid's entity because the update task receives only the
        ' DataTable.
        dt.TableName = Me.Grid.EntityName
        ExpertisApp.ExecuteTask(Of DataTable)(AddressOf Comunes.UpdateEntityDataTable, dt)
        Me.ExecuteQuery.InvokeOnClick()
    End Sub

    ''' <summary>
    ''' Cancels every BusinessCalling event that the base form raises.
    ''' </summary>
    Protected Overridable Sub CIFacturasCompra_BusinessCalling(ByVal sender As Object, ByVal e As BusinessCallingEventArgs) Handles MyBase.BusinessCalling
        e.Cancel = True
    End Sub

    Protected Overridable Sub CIFacturasCompra_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        Me.LoadInitValues()
    End Sub

    ''' <summary>
    ''' Skipped in design mode, since enum data and application icons are not available there.
    ''' </summary>
    Protected Overridable Sub CIFacturasCompra_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            Me.LoadEnums()
            Me.LoadFormActions()
            Me.LoadGridActions()
            Me.LoadInitValues()
        End If
    End Sub

    ''' <summary>
    ''' Empty hook that subclasses override to add form-level actions.
    ''' </summary>
    Protected Overridable Sub LoadFormActions()
    End Sub

    ''' <summary>
    ''' Empties the invoice-number range; both ends are also reset whenever the filter is cleared.
    ''' </summary>
    Protected Overridable Sub LoadInitValues()
        AdvFacturaDesde.Value = Nothing
        AdvFacturaHasta.Text = Nothing
    End Sub

    ''' <summary>
    ''' The grid columns ClaveOperacion, TipoOperIntra and TipoDocIdentidad must exist, or the
    ''' lookup fails at load.
    ''' </summary>
    Protected Overridable Sub LoadEnums()
        DirectCast(Grid.Columns("ClaveOperacion").DropDown, Janus.Windows.GridEX.GridEX).SetDataBinding(EnumData.EnumView("ClaveOperacion"), Nothing)
        CmbClaveOperacion.DataSource = EnumData.EnumView("ClaveOperacion")
        DirectCast(Grid.Columns("TipoOperIntra").DropDown, Janus.Windows.GridEX.GridEX).SetDataBinding(EnumData.EnumView("enumTipoOperacionIntra"), Nothing)
        DirectCast(grid.Columns("TipoDocIdentidad").DropDown, Janus.Windows.GridEX.GridEX).SetDataBinding(EnumData.EnumView("enumTipoDocIdent"), Nothing)
    End Sub

    Protected Overridable Sub LoadGridActions()
        Grid.AddSeparator()
        Grid.Actions.Add(cnACCION_ABRIR_FACTURA, AddressOf AccionAbrirFactura, ExpertisApp.GetIcon("xFacturaCompra.ico", Nothing))
        Grid.Actions.Add(cnACCION_ABRIR_PROVEEDOR, AddressOf AccionAbrirProveedor, ExpertisApp.GetIcon("xProveedores.ico", Nothing))
    End Sub

    ''' <summary>
    ''' Acts only when the current row has a non-empty IDFactura. Any open MFACC form is closed
    ''' first, so the new one opens with this row's filter.
    ''' </summary>
    Protected Overridable Sub AccionAbrirFactura()
        If Length(Me.Grid.GetValue("IDFactura")) > 0 Then
            Dim Id As String = "MFACC"
            If ExpertisApp.IsFormOpen(Id) Then ExpertisApp.CloseForm(Id)
            ExpertisApp.OpenForm(Id, _
                                 New FilterItem("IDFactura", FilterOperator.Equal, Me.Grid.GetValue("IDFactura")), Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as AccionAbrirFactura, applied to the row's IDProveedor and the MPROV form.
    ''' </summary>
    Protected Overridable Sub AccionAbrirProveedor()
        If Length(Me.Grid.GetValue("IDProveedor")) > 0 Then
            Dim Id As String = "MPROV"
            If ExpertisApp.IsFormOpen(Id) Then ExpertisApp.CloseForm(Id)
            ExpertisApp.OpenForm(Id, _
                                 New FilterItem("IDProveedor", Me.Grid.GetValue("IDProveedor")), Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Invoice numbers are compared as strings, so a range from "10" to "20" also matches "100".
    ''' </summary>
    Protected Overridable Sub CIFacturasCompra_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        e.Filter.Add("NFactura", FilterOperator.MoreThanOrEqual, AdvFacturaDesde.Text, FilterType.String)
        e.Filter.Add("NFactura", FilterOperator.LessThanOrEqual, AdvFacturaHasta.Text, FilterType.String)
        e.Filter.Add("FechaFactura", FilterOperator.MoreThanOrEqual, ClbFechaFactDesde.Value, FilterType.Date)
        e.Filter.Add("FechaFactura", FilterOperator.LessThanOrEqual, ClbFechaFactHasta.Value, FilterType.Date)
        e.Filter.Add("IDProveedor", FilterOperator.Equal, AdvProveedor.Value, FilterType.String)
        e.Filter.Add("IDPais", FilterOperator.Equal, AdvPais.Value, FilterType.String)
        e.Filter.Add("IDFacturaRectificada", FilterOperator.Equal, AdvFactRectif.Value, FilterType.Number)
        e.Filter.Add("ClaveOperacion", FilterOperator.Equal, CmbClaveOperacion.Value, FilterType.Number)
    End Sub

#End Region

End Class
#End Region
