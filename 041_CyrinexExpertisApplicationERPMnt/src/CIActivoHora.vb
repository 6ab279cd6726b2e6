' Builds a query form that collects filter values from its controls and runs the business query
' ConsultaGastosPeriodoAgrupadaActivo. The result is bound to the grid, and the form fills totals
' boxes from it. On load it binds the type combo, adds a grid action that opens the selected
' asset, and reads form parameters, which may start the query at once. The grid's data source
' links the query step to the totals step, and the control date range is copied into report
' formulas. Option Compare Text makes string comparisons here case-insensitive, including the
' Select Case on report aliases.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Mnto

Public Class CIActivoHora
    Inherits Engine.UI.Cimnto

#Region " Constructor "

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

#End Region

#Region " Eventos de Formulario "

    Private Sub CIActivoHora_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Data loading is skipped in the designer, so opening the form in design view neither
        ' fills the combo nor runs a query.
        If Not Me.DesignMode Then
            LoadEnums()
            LoadGridActions()
            '
            LoadFormParams()
        End If
    End Sub

    Private Sub LoadEnums()
        ' The combo's value becomes filtro.Tipo in QueryExecuting, and -1 is sent when nothing is
        ' selected.
        Me.AdvIndiceOT.DataSource = New EnumData("enumtotipoot")
    End Sub

    Private Sub LoadGridActions()
        ' The action reads IDActivo from the current grid row, so that column must exist in the
        ' query result.
        Me.Grid.Actions.Add("Abrir Activo", AddressOf AccionGridAbrirActivo, ExpertisApp.GetIcon("xActivos.ico", Nothing))
    End Sub
    Private Sub AccionGridAbrirActivo()
        ' Appending String.Empty turns a Nothing cell into an empty string before it is passed on.
        General.AccionAbrirActivo(Me.Grid.Value("IDActivo") & String.Empty)
    End Sub

#End Region

#Region " Parámetros "

    Private Sub LoadFormParams()
        ' Only Hashtable parameters are read. Any other parameter object, or none, leaves the form
        ' blank and does not run a query.
        If (Not Me.Params Is Nothing) AndAlso (TypeOf Me.Params Is Hashtable) Then
            Dim myParams As Hashtable = Me.Params
            If myParams.ContainsKey("IDActivo") Then
                Me.AdvActivo.Value = myParams("IDActivo")
                ' Simulates a click on the query button, so QueryExecuting runs straight away with
                ' the asset filter already set from the caller's IDActivo.
                Me.ExecuteQuery.InvokeOnClick()
            End If
        End If

    End Sub

#End Region

#Region " Consultas "

    ''' <summary>
    ''' Sends -1 for an empty OT number or type. Text filters use the control's text, and &amp;
    ''' String.Empty turns Nothing into an empty string. The table that comes back replaces the
    ''' grid's data source, and the edit events are bound to it.
    ''' </summary>
    Private Sub CIActivoHora_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        Dim oData As DataTable
        ' Obtener los filtros...
        Dim filtro As New Cyrinex.Expertis.Business.Mnto.MntoOT.DatosConsultaGastosPeriodoAgrupActivo
        ' ... Avanzado
        filtro.IDOT = Engine.Global.Nz(Me.AdvNROT.Value, -1)
        filtro.IDEstadoOT = Me.AdvEstadoOT.Text & String.Empty
        filtro.IDTipoOT = Me.AdvTipoOT.Text & String.Empty
        ' ... Combo
        filtro.Tipo = Engine.Global.Nz(Me.AdvIndiceOT.Value, -1)
        ' ... Fechas
        filtro.FControlDesde = String.Empty
        ' A date is formatted only when the control holds one, as eight digits in yyyyMMdd order.
        ' A blank control leaves an empty string, which leaves that bound open.
        If Engine.Global.Length(Me.ClbFechaControl.Value) <> 0 Then
            filtro.FControlDesde = CType(Me.ClbFechaControl.Value, Date).ToString("yyyyMMdd")
        End If
        filtro.FControlHasta = String.Empty
        If Engine.Global.Length(Me.ClbFechaControlHasta.Value) <> 0 Then
            filtro.FControlHasta = CType(Me.ClbFechaControlHasta.Value, Date).ToString("yyyyMMdd")
        End If
        filtro.FSolicitudDesde = String.Empty
        If Engine.Global.Length(Me.ClbFechaSolicitudDesde.Value) <> 0 Then
            filtro.FSolicitudDesde = CType(Me.ClbFechaSolicitudDesde.Value, Date).ToString("yyyyMMdd")
        End If
        filtro.FSolicitudHasta = String.Empty
        If Engine.Global.Length(Me.ClbFechaSolicitudHasta.Value) <> 0 Then
            filtro.FSolicitudHasta = CType(Me.ClbFechaSolicitudHasta.Value, Date).ToString("yyyyMMdd")
        End If
        filtro.FPlanifDesde = String.Empty
        If Engine.Global.Length(Me.ClbFechaPlanifDesde.Value) <> 0 Then
            filtro.FPlanifDesde = CType(Me.ClbFechaPlanifDesde.Value, Date).ToString("yyyyMMdd")
        End If
        filtro.FPlanifhasta = String.Empty
        If Engine.Global.Length(Me.ClbFechaPlanifHasta.Value) <> 0 Then
            filtro.FPlanifhasta = CType(Me.ClbFechaPlanifHasta.Value, Date).ToString("yyyyMMdd")
        End If
        filtro.FCierreDesde = String.Empty
        If Engine.Global.Length(Me.ClbFechaCierreDesde.Value) <> 0 Then
            filtro.FCierreDesde = CType(Me.ClbFechaCierreDesde.Value, Date).ToString("yyyyMMdd")
        End If
        filtro.FCierreHasta = String.Empty
        If Engine.Global.Length(Me.ClbFechaCierreHasta.Value) <> 0 Then
            filtro.FCierreHasta = CType(Me.ClbFechaCierreHasta.Value, Date).ToString("yyyyMMdd")
        End If
        '
        filtro.IDActivo = Me.AdvActivo.Text & String.Empty
        ' Like the asset filter above, these pass the search controls' displayed text, not their
        ' values.
        filtro.IDActivoComp = Me.AdvActivoComp.Text & String.Empty
        filtro.IDCentroCoste = Me.AdvCentroCoste.Text & String.Empty
        filtro.IDClaseActivo = Me.AdvClaseActivo.Text & String.Empty
        filtro.IDZona = Me.AdvZona.Text & String.Empty
        filtro.IDRutaOT = Me.AdvRuta.Text & String.Empty
        filtro.IDContador = Me.AdvContador.Text & String.Empty
        filtro.IDPreventivo = Me.AdvPreventivo.Text & String.Empty

        ' Ejecución
        oData = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Mnto.MntoOT.DatosConsultaGastosPeriodoAgrupActivo, DataTable)(AddressOf Cyrinex.Expertis.Business.Mnto.MntoOT.ConsultaGastosPeriodoAgrupadaActivo, filtro)

        ' Asignación de la consulta al grid.
        Me.Grid.DataSource = oData

        ' Propagar eventos a los controles.
        BindEditEvents(oData)
    End Sub


    ''' <summary>
    ''' Runs after QueryExecuting has bound the table, and sums each named column over the grid.
    ''' Each column name must be present in the query result.
    ''' </summary>
    Private Sub CIActivoHora_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles MyBase.QueryExecuted
        Me.nbxTotalMOD.Value = Me.Grid.GetTotal(Me.Grid.Columns("ManoObra"), Janus.Windows.GridEX.AggregateFunction.Sum)
        Me.nbxTotalContrata.Value = Me.Grid.GetTotal(Me.Grid.Columns("Contrata"), Janus.Windows.GridEX.AggregateFunction.Sum)
        Me.nbxTotalMat.Value = Me.Grid.GetTotal(Me.Grid.Columns("Material"), Janus.Windows.GridEX.AggregateFunction.Sum)
        Me.nbxTotalGastos.Value = Me.Grid.GetTotal(Me.Grid.Columns("Otros"), Janus.Windows.GridEX.AggregateFunction.Sum)
        Me.nbxTotalParadas.Value = Me.Grid.GetTotal(Me.Grid.Columns("Parada"), Janus.Windows.GridEX.AggregateFunction.Sum)
    End Sub

    ''' <summary>
    ''' Only the GastosAct and HorasAct reports get the control date range. A blank date leaves that
    ''' formula unchanged, and other aliases are not touched.
    ''' </summary>
    Private Sub CIOTGastosPeriodoAgrupada_SetReportDesignObjects(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDesignObjectsEventArgs) Handles MyBase.SetReportDesignObjects
        Select Case e.Alias
            Case "GastosAct", "HorasAct"
                If Engine.Global.Length(Me.ClbFechaControl.Value) > 0 Then
                    e.Formulas("FechaDesde").Text = Me.ClbFechaControl.Value
                End If
                If Engine.Global.Length(Me.ClbFechaControlHasta.Value) > 0 Then
                    e.Formulas("FechaHasta").Text = Me.ClbFechaControlHasta.Value
                End If
        End Select
    End Sub

    Private Sub AdvContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvContador.SetPredefinedFilter
        ' Limits the counter search to rows whose Entidad equals the type name of MntoOT.
        e.Filter.Add(New Engine.StringFilterItem("Entidad", GetType(MntoOT).Name))
    End Sub

#End Region

End Class
