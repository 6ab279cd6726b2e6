' Shows a grid of invoice collections with base and retention amounts, filtered by invoice number
' range, customer and due date range, and totals the result. On load it reads the decimal count of
' the A currency, adds grid actions that open the customer or invoice of the current row, reads
' optional start and end dates from a Hashtable parameter and sets the initial filter, running the
' query at once if a date was passed. Before each query the dates are checked and the filter
' built; after it, the totals are recalculated from the grid's DataTable. Clearing the filter
' restores the initial dates.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class CtlCobroReten

#Region "Declaraciones"
    ''' <summary>
    ''' Stays 0 when the currency lookup returns no rows, so totals then round to whole numbers.
    ''' </summary>
    Protected mintDecimalesA As Integer
    Protected cnABRIR_FACTURA As String = "Abrir Factura"
    Protected cnABRIR_CLIENTE As String = "Abrir Cliente"
    ''' <summary>
    ''' Filled only by LoadParams; while empty, LoadInitFilter keeps its default date.
    ''' </summary>
    Protected mFechaDesdeInit As Date?
    Protected mFechaHastaInit As Date?
    ''' <summary>
    ''' Set when at least one date parameter holds a real value, which makes Load run the query
    ''' automatically.
    ''' </summary>
    Protected mblnExecute As Boolean
#End Region

#Region "Init"

#Region "CIMnto"
    Protected Overridable Sub CtlCobroReten_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            ' LoadParams must run before LoadInitFilter, which reads the dates it stores, and both
            ' before mblnExecute is checked.
            Me.LoadERPData()
            Me.LoadGridActions()
            Me.LoadParams()
            LoadInitFilter()
            If mblnExecute Then
                Me.ExecuteQuery.InvokeOnClick()
            End If
        End If
    End Sub

    Protected Overridable Sub LoadERPData()
        Dim tbl As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Business.General.Moneda.ObtenerMonedaA, Nothing)
        If Not tbl Is Nothing AndAlso tbl.Rows.Count > 0 Then
            mintDecimalesA = CType(tbl.Rows(0).Item("NDecimalesImp"), Integer)
        End If
    End Sub

    Public Overridable Sub LoadGridActions()
        Me.Grid.Actions.Add(Me.cnABRIR_CLIENTE, New ActionProcedure(AddressOf AccionAbrirCliente), ExpertisApp.GetIcon("xClientes.ico", Nothing))
        Me.Grid.Actions.Add(Me.cnABRIR_FACTURA, New ActionProcedure(AddressOf AccionAbrirFactura), ExpertisApp.GetIcon("xFacturaVenta.ico", Nothing))
    End Sub

    Protected Overridable Sub LoadParams()
        If Not Me.Params Is Nothing Then
            If TypeOf Me.Params Is Hashtable Then
                Dim ht As Hashtable = CType(Me.Params, Hashtable)
                ' Nz turns a null entry into the default Date, so a null or default date counts as
                ' absent and neither stores a date nor triggers execution.
                If ht.ContainsKey("FechaDesde") AndAlso Nz(ht.Item("FechaDesde"), CDate(Nothing)) <> CDate(Nothing) Then
                    mFechaDesdeInit = CDate(ht.Item("FechaDesde"))
                    mblnExecute = True
                End If
                If ht.ContainsKey("FechaHasta") AndAlso Nz(ht.Item("FechaHasta"), CDate(Nothing)) <> CDate(Nothing) Then
                    mFechaHastaInit = CDate(ht.Item("FechaHasta"))
                    mblnExecute = True
                End If
            End If
        End If
    End Sub

    Protected Overridable Sub LoadInitFilter()
        ' Default start is 1 January of the previous year, e.g. today in 2024 gives 2023-01-01;
        ' the end date is changed only when a parameter supplied one.
        clbFechaDesde.Value = New DateTime(Year(Today) - 1, 1, 1)
        If mFechaDesdeInit.HasValue Then clbFechaDesde.Value = mFechaDesdeInit
        If mFechaHastaInit.HasValue Then clbFechaHasta.Value = mFechaHastaInit
    End Sub
#End Region
#End Region

#Region "Implementación de eventos"

    Protected Overridable Sub CtlCobroReten_QueryExecuting(ByVal sender As System.Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' The order check runs only when both dates are set; e.g. from 2024-05-01 to 2024-04-01
        ' shows the message and cancels the query.
        If Not (clbFechaDesde.IsNullDate Or clbFechaHasta.IsNullDate) Then
            If clbFechaDesde.Value > clbFechaHasta.Value Then
                ExpertisApp.GenerateMessage("La Fecha Hasta no puede ser más pequeña que la Fecha Desde.", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                e.Cancel = True
                Return
            End If
        End If
        e.Filter.Add("NFactura", FilterOperator.GreaterThanOrEqual, advNFacturaDesde.Text, FilterType.String)
        e.Filter.Add("NFactura", FilterOperator.LessThanOrEqual, advNFacturaHasta.Text, FilterType.String)

        e.Filter.Add("IDCliente", FilterOperator.Equal, advIdCliente.Text, FilterType.String)

        e.Filter.Add("FechaVencimiento", FilterOperator.GreaterThanOrEqual, clbFechaDesde.Value, FilterType.DateTime)
        e.Filter.Add("FechaVencimiento", FilterOperator.LessThanOrEqual, clbFechaHasta.Value, FilterType.DateTime)
    End Sub

    Protected Overridable Sub CtlCobroReten_QueryExecuted(ByVal sender As System.Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles MyBase.QueryExecuted
        CalcularTotales()
    End Sub

    Public Overridable Sub CalcularTotales()
        ' Sums run over every row of the grid's DataTable, converting each value to Double.
        Dim imptotalbase As Double = CType(Me.Grid.DataSource, DataTable).AsEnumerable.Sum(Function(r) CType(r.Item("BaseImponibleA"), Double))
        Dim imptotalreten As Double = CType(Me.Grid.DataSource, DataTable).AsEnumerable.Sum(Function(r) CType(r.Item("ImpRetencionA"), Double))
        ' Counts distinct customers, e.g. rows for customers A, A and B give 2.
        nbxTotalPerceptores.Value = CType(Me.Grid.DataSource, DataTable).AsEnumerable().Select(Function(r) r.Item("IDCliente")).Distinct().Count()
        ' Rounded to the A currency's decimals loaded by LoadERPData.
        nbxTotalBase.Value = Math.Round(imptotalbase, mintDecimalesA)
        nbxTotalReten.Value = Math.Round(imptotalreten, mintDecimalesA)
    End Sub

    Protected Overridable Sub CtlCobroReten_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        LoadInitFilter()
    End Sub


#End Region

#Region "Procedimientos"

    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
    Public Overridable Sub AccionAbrirCliente()
        Dim strKey As String = "MCLIENTE"
        ' An open customer form is closed first so it reopens filtered on the current row's
        ' IDCliente.
        If ExpertisApp.IsFormOpen(strKey) Then ExpertisApp.CloseForm(strKey)
        ExpertisApp.OpenForm(strKey, New FilterItem("IDCliente", FilterOperator.Equal, Me.Grid.GetValue("IDCliente")), Nothing, Nothing)
    End Sub

    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
    Public Overridable Sub AccionAbrirFactura()
        Dim strKey As String = "MFACTV"
        ' Same close-and-reopen as for customers, here filtered on the current row's IDFactura.
        If ExpertisApp.IsFormOpen(strKey) Then ExpertisApp.CloseForm(strKey)
        ExpertisApp.OpenForm(strKey, New FilterItem("IDFactura", FilterOperator.Equal, Me.Grid.GetValue("IDFactura")), Nothing, Nothing)
    End Sub

#End Region

End Class
