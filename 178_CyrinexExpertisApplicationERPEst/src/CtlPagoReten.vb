' Shows a queryable grid of supplier invoices, filtered by invoice number range, supplier, due
' date range, invoice type and an optional representative flag. After each query it totals the
' BaseImponibleA and ImpRetencionA columns and counts distinct suppliers. On load the steps run in
' a fixed order: currency decimals, grid actions, hashtable params, dropdown data, initial filter,
' then an optional automatic query. LoadParams shares state with later steps through the
' initial-date fields and the auto-execute flag, and the decimals field drives the rounding of
' every total.
Option Compare Text
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI

Public Class CtlPagoReten
    Inherits Expertis.Engine.UI.CIMnto

    ''' <summary>
    ''' Decimal places taken from the first row returned by ObtenerMonedaA; if that call returns no
    ''' rows it keeps its default of 0, so the totals are rounded to whole numbers.
    ''' </summary>
    Protected mintDecimalesA As Integer

    Protected cnABRIR_FACTURA As String = "Abrir Factura"
    Protected cnABRIR_PROVEEDOR As String = "Abrir Proveedor"

    ''' <summary>
    ''' Nullable, so a value is present only when the caller's params supplied a real date.
    ''' </summary>
    Protected mFechaDesdeInit As Date?
    Protected mFechaHastaInit As Date?

    ''' <summary>
    ''' Set only by LoadParams when at least one usable date arrives; the Load handler then runs the
    ''' query without user action.
    ''' </summary>
    Protected mblnExecute As Boolean

#Region " Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub


#End Region

#Region " Generados por el Diseñador "

    ''' <summary>
    ''' LoadParams must run before mblnExecute is checked, or a query requested through params would
    ''' never start; the DesignMode guard stops the designer from calling into ERP data.
    ''' </summary>
    Private Sub CtlPagoReten_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If Not Me.DesignMode Then

            Me.LoadERPData()

            Me.LoadGridActions()

            Me.LoadParams()

            Me.LoadEnums()

            Me.LoadInitFilter()

            If mblnExecute Then
                Me.ExecuteQuery.InvokeOnClick()
            End If

        End If

    End Sub
    Protected Overridable Sub LoadERPData()
        Dim tblimporteA As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Moneda.ObtenerMonedaA, Nothing)

        If Not tblimporteA Is Nothing AndAlso tblimporteA.Rows.Count > 0 Then
            Me.mintDecimalesA = tblimporteA.Rows(0).Item("NDecimalesImp")
        End If
    End Sub
    Protected Overridable Sub LoadGridActions()
        'I----Agregar nuevas acciones en el Grid ------
        Me.Grid.Actions.Add(cnABRIR_PROVEEDOR, New ActionProcedure(AddressOf AccionAbrirProveedor), ExpertisApp.GetIcon("xProveedores.ico", Nothing))
        Me.Grid.Actions.Add(cnABRIR_FACTURA, New ActionProcedure(AddressOf AccionAbrirFactura), ExpertisApp.GetIcon("xFacturaCompra.ico", Nothing))
        'F----Agregar nuevas acciones en el Grid ------
    End Sub
    Protected Overridable Sub LoadParams()
        If Not Me.Params Is Nothing Then
            If TypeOf Me.Params Is Hashtable Then
                Dim ht As Hashtable = DirectCast(Me.Params, Hashtable)

                ' Nz turns a missing value into the minimum Date, and that minimum counts as "no
                ' date"; any other value must be a boxed Date, or DirectCast throws
                ' InvalidCastException.
                If ht.ContainsKey("FechaDesde") AndAlso Nz(ht("FechaDesde"), #12:00:00 AM#) <> #12:00:00 AM# Then
                    mFechaDesdeInit = DirectCast(ht("FechaDesde"), Date)
                    mblnExecute = True
                End If


                If ht.ContainsKey("FechaHasta") AndAlso Nz(ht("FechaHasta"), #12:00:00 AM#) <> #12:00:00 AM# Then
                    mFechaHastaInit = DirectCast(ht("FechaHasta"), Date)
                    mblnExecute = True
                End If

            End If
        End If
    End Sub
    Protected Overridable Sub LoadEnums()
        Me.Grid.Columns("TipoRetencion").DropDown.SetDataBinding(EnumData.EnumView("TipoRetencionIRPF"), Nothing)

        Me.cboRepresentantes.DataSource = New EnumData("enumBoolean")

    End Sub
    ''' <summary>
    ''' Declared ByRef so that setting e.Cancel reaches the engine; a reversed date range stops the
    ''' query before any filter is added.
    ''' </summary>
    Protected Overridable Sub CtlPagoReten_QueryExecuting(ByVal sender As Object, ByRef e As Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        If Not Me.clbFechaDesde.IsNullDate And Not Me.clbFechaHasta.IsNullDate Then
            If Me.clbFechaDesde.Value > Me.clbFechaHasta.Value Then
                ExpertisApp.GenerateMessage("La Fecha Hasta no puede ser más pequeña que la Fecha Desde.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
                Exit Sub
            End If
        End If
        e.Filter.Add("NFactura", Expertis.Engine.FilterOperator.GreaterThanOrEqual, Me.advNFacturaDesde.Text, Expertis.Engine.FilterType.[String])
        e.Filter.Add("NFactura", Expertis.Engine.FilterOperator.LessThanOrEqual, Me.advNFacturaHasta.Text, Expertis.Engine.FilterType.[String])
        e.Filter.Add("IDProveedor", Expertis.Engine.FilterOperator.Equal, Me.advIdProveedor.Text, Expertis.Engine.FilterType.[String])
        e.Filter.Add("FechaVencimiento", Expertis.Engine.FilterOperator.GreaterThanOrEqual, Me.clbFechaDesde.Value, Expertis.Engine.FilterType.DateTime)
        e.Filter.Add("FechaVencimiento", Expertis.Engine.FilterOperator.LessThanOrEqual, Me.clbFechaHasta.Value, Expertis.Engine.FilterType.DateTime)
        e.Filter.Add("IDTipoFactura", Expertis.Engine.FilterOperator.Equal, Me.cboTipoFactura.Value, Expertis.Engine.FilterType.[Numeric])
        ' The representative filter is added only when an item is selected and it is not
        ' NoInicializado, so that value means "either".
        If Me.cboRepresentantes.SelectedIndex <> -1 AndAlso Nz(Me.cboRepresentantes.Value, enumBoolean.NoInicializado) <> enumBoolean.NoInicializado Then
            e.Filter.Add("EsRepresentante", FilterOperator.Equal, Me.cboRepresentantes.Value, FilterType.[Boolean])
        End If
    End Sub
    Protected Overridable Sub CtlPagoReten_QueryExecuted(ByVal sender As Object, ByRef e As Expertis.Engine.UI.QueryExecutedEventArgs) Handles MyBase.QueryExecuted
        Me.CalcularTotales()

    End Sub
    ''' <summary>
    ''' Reads the grid's DataTable directly, so it only gives meaningful totals after a query has
    ''' filled the grid. Example: rows for suppliers P1, P1 and P2 give three summed rows but a
    ''' perceptor count of 2. With mintDecimalesA = 2, a base of 12.3456 is shown as 12.35.
    ''' </summary>
    Public Overridable Sub CalcularTotales()
        Dim dblBase As Double = (From row As DataRow In DirectCast(Me.Grid.DataSource, DataTable) Select CDbl(row.Item("BaseImponibleA"))).Sum
        Dim dblImporte As Double = (From row As DataRow In DirectCast(Me.Grid.DataSource, DataTable) Select CDbl(row.Item("ImpRetencionA"))).Sum
        Me.nbxTotalPerceptores.Value = (From row As DataRow In CType(Me.Grid.DataSource, DataTable) Select row.Item("IDProveedor")).Distinct.Count

        Me.nbxTotalBase.Value = Math.Round(dblBase, Me.mintDecimalesA)
        Me.nbxTotalReten.Value = Math.Round(dblImporte, Me.mintDecimalesA)
    End Sub
    ''' <summary>
    ''' Clearing the filter restores whatever LoadInitFilter sets up, rather than leaving the fields
    ''' empty.
    ''' </summary>
    Protected Overridable Sub CtlPagoReten_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        Me.LoadInitFilter()

    End Sub
    ''' <summary>
    ''' Any open instance is closed first, so the form reopens filtered on the invoice number of the
    ''' current grid row.
    ''' </summary>
    Public Overridable Sub AccionAbrirFactura()
        Const NAME_FORM As String = "MFACC"

        If ExpertisApp.IsFormOpen(NAME_FORM) Then
            ExpertisApp.CloseForm(NAME_FORM)
        End If
        ExpertisApp.OpenForm(NAME_FORM, New Expertis.Engine.FilterItem("NFactura", Expertis.Engine.FilterOperator.Equal, Me.Grid.GetValue("NFactura")), Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Same pattern as AccionAbrirFactura, filtered on the current row's IDProveedor.
    ''' </summary>
    Public Overridable Sub AccionAbrirProveedor()
        Const NAME_FORM As String = "MPROV"

        If ExpertisApp.IsFormOpen(NAME_FORM) Then
            ExpertisApp.CloseForm(NAME_FORM)
        End If
        ExpertisApp.OpenForm(NAME_FORM, New Expertis.Engine.FilterItem("IDProveedor", Expertis.Engine.FilterOperator.Equal, Me.Grid.GetValue("IDProveedor")), Nothing, Nothing)
    End Sub

#End Region

End Class
