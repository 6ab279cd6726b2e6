' Lists work-order expenses grouped over a period, filtered by the form's search controls. On load
' it fills the index list and adds a grid action that opens the selected work order. If the form
' is opened with a Hashtable of parameters, it presets the asset and runs the query at once.
' Before each query, the filter values are packed into a DatosConsultaGastosPeriodoAgrupada
' object, and the business task's DataTable becomes the grid source. After each query, the column
' sums fill the total boxes, and report formulas for the GOT and HOT aliases receive the
' control-date range.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.Mnto

Public Class CIOTGastosPeriodoAgrupada

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

#Region " Métodos privados del formulario "

    Private Sub LoadEnums()
        Me.AdvIndiceOT.DataSource = New EnumData("enumtotipoot")
    End Sub

    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Orden Trabajo", AddressOf Me.AccionGridAbrirOT, ExpertisApp.GetIcon("xOrdenesFabricacion.ico"))
    End Sub

    ''' <summary>
    ''' Only a Hashtable in params does anything, and the query runs even when IDActivo is absent,
    ''' so any Hashtable opens the form with results already loaded; any other type leaves the form
    ''' waiting for the user.
    ''' </summary>
    Private Sub LoadParams()
        If Not Me.params Is Nothing Then
            If TypeOf Me.Params Is Hashtable Then
                Dim values As Hashtable = Me.params
                If values.ContainsKey("IDActivo") Then
                    Me.AdvActivo.Value = values("IDActivo")
                End If
                Me.Execute()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs from QueryExecuted, so each total is the grid's Sum over the rows it holds after the
    ''' latest query, for the manual labour, contract, material, other-cost and stoppage columns.
    ''' </summary>
    Private Sub CalcularTotales()
        nbxTotalMOD.Value = Me.Grid.GetTotal(Grid.Columns("ManoObra"), Janus.Windows.GridEX.AggregateFunction.Sum)
        nbxTotalContrata.Value = Me.Grid.GetTotal(Grid.Columns("Contrata"), Janus.Windows.GridEX.AggregateFunction.Sum)
        nbxTotalMat.Value = Me.Grid.GetTotal(Grid.Columns("Material"), Janus.Windows.GridEX.AggregateFunction.Sum)
        nbxTotalGastos.Value = Me.Grid.GetTotal(Grid.Columns("Otros"), Janus.Windows.GridEX.AggregateFunction.Sum)
        nbxTotalParadas.Value = Me.Grid.GetTotal(Grid.Columns("Parada"), Janus.Windows.GridEX.AggregateFunction.Sum)

    End Sub

    Private Sub AccionGridAbrirOT()
        ' Nz turns a missing or null IDOT into Nothing, so AccionAbrirOT receives an empty
        ' Nullable rather than a database null.
        Dim IDOT As Nullable(Of Integer) = Nz(Me.Grid.Value("IDOT"), Nothing)
        General.AccionAbrirOT(IDOT)
    End Sub

#End Region

#Region " Manejadores de eventos "

    Private Sub CIActivoHora_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipping this setup in design mode keeps the designer from loading enums, actions or
        ' parameters.
        If Not Me.DesignMode Then
            Me.LoadEnums()
            Me.LoadGridActions()
            Me.LoadParams()
        End If
    End Sub

    Private Sub CIActivoHora_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles MyBase.QueryExecuted
        Me.CalcularTotales()

    End Sub

    Private Sub CIActivoHora_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting

        Dim datosConsulta As New Cyrinex.Expertis.Business.Mnto.MntoOT.DatosConsultaGastosPeriodoAgrupada
        ' Unset numeric filters, the order number and the index type, are sent as -1, while unset
        ' code filters are sent as an empty string.
        datosConsulta.IDOT = Nz(Me.AdvNROT.Value, -1)
        ' The search controls' Text is sent rather than their Value, so the code shown in the box
        ' is what filters the query.
        datosConsulta.IDEstadoOT = Nz(Me.AdvEstadoOT.Text, String.Empty)
        datosConsulta.IDTipoOT = Nz(Me.AdvTipoOT.Text, String.Empty)
        datosConsulta.Tipo = Nz(Me.AdvIndiceOT.Value, -1)
        datosConsulta.IDActivo = Nz(Me.AdvActivo.Text, String.Empty)
        datosConsulta.IDActivoComp = Nz(Me.AdvActivoComp.Text, String.Empty)
        datosConsulta.IDCentroCoste = Nz(Me.AdvCentroCoste.Text, String.Empty)
        datosConsulta.IDClaseActivo = Nz(Me.AdvClaseActivo.Text, String.Empty)
        datosConsulta.IDZona = Nz(Me.AdvZona.Text, String.Empty)
        datosConsulta.IDRutaOT = Nz(Me.AdvRuta.Text, String.Empty)
        datosConsulta.IDContador = Nz(Me.AdvContador.Text, String.Empty)
        datosConsulta.IDPreventivo = Nz(Me.AdvPreventivo.Text, String.Empty)

        ' Each date bound starts empty and is replaced only when its control holds a value,
        ' written as yyyyMMdd: four-digit year, two-digit month and two-digit day with no
        ' separators.
        datosConsulta.FControlDesde = String.Empty
        If Length(Me.ClbFechaControl.Value) Then datosConsulta.FControlDesde = CDate(Me.ClbFechaControl.Value).ToString("yyyyMMdd")


        datosConsulta.FControlHasta = String.Empty
        If Length(Me.ClbFechaControlHasta.Value) Then datosConsulta.FControlHasta = CDate(Me.ClbFechaControlHasta.Value).ToString("yyyyMMdd")

        datosConsulta.FSolicitudDesde = String.Empty

        If Length(Me.ClbFechaSolicitudDesde.Value) Then datosConsulta.FSolicitudDesde = CDate(Me.ClbFechaSolicitudDesde.Value).ToString("yyyyMMdd")

        datosConsulta.FSolicitudHasta = String.Empty
        If Length(Me.ClbFechaSolicitudHasta.Value) Then datosConsulta.FSolicitudHasta = CDate(Me.ClbFechaSolicitudHasta.Value).ToString("yyyyMMdd")


        datosConsulta.FPlanifDesde = String.Empty
        If Length(Me.ClbFechaPlanifDesde.Value) Then datosConsulta.FPlanifDesde = CDate(Me.ClbFechaPlanifDesde.Value).ToString("yyyyMMdd")


        datosConsulta.FPlanifHasta = String.Empty
        If Length(Me.ClbFechaPlanifHasta.Value) Then datosConsulta.FPlanifHasta = CDate(Me.ClbFechaPlanifHasta.Value).ToString("yyyyMMdd")


        datosConsulta.FCierreDesde = String.Empty
        If Length(Me.ClbFechaCierreDesde.Value) Then datosConsulta.FCierreDesde = CDate(Me.ClbFechaCierreDesde.Value).ToString("yyyyMMdd")


        datosConsulta.FCierreHasta = String.Empty
        If Length(Me.ClbFechaCierreHasta.Value) Then datosConsulta.FCierreHasta = CDate(Me.ClbFechaCierreHasta.Value).ToString("yyyyMMdd")

        ' ExecuteTask calls ConsultaGastosPeriodoAgrupada with the filled filter object and binds
        ' the returned DataTable to the grid; QueryExecuted then computes totals from these rows.
        Me.Grid.DataSource = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Mnto.MntoOT.DatosConsultaGastosPeriodoAgrupada, DataTable)(AddressOf Cyrinex.Expertis.Business.Mnto.MntoOT.ConsultaGastosPeriodoAgrupada, datosConsulta)


    End Sub


#End Region

    Private Sub AdvContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvContador.SetPredefinedFilter
        ' Limits the counter search to entries whose Entidad equals the MntoOT type name, the
        ' string "MntoOT".
        e.Filter.Add(New StringFilterItem("Entidad", GetType(MntoOT).Name))
    End Sub

    Private Sub CIOTGastosPeriodoAgrupada_SetReportDesignObjects(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDesignObjectsEventArgs) Handles MyBase.SetReportDesignObjects
        ' With Option Compare Text the alias match ignores case, so "got" or "Hot" also gets the
        ' date formulas.
        Select Case e.Alias
            Case "GOT", "HOT"
                ' Report dates are passed as CStr of the control value, in the current culture's
                ' date format, unlike the yyyyMMdd sent to the query; an empty control leaves its
                ' formula untouched.
                If Length(ClbFechaControl.Value) > 0 Then e.Formulas.Item("FechaDesde").Text = CStr(ClbFechaControl.Value)
                If Length(ClbFechaControlHasta.Value) > 0 Then e.Formulas.Item("FechaHasta").Text = CStr(ClbFechaControlHasta.Value)
        End Select
    End Sub
End Class
