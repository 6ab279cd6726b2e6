' Lists work orders matching the criteria controls (asset, route, zone, cost centre, class, type,
' priority, dates) and offers two batch actions: launching preventive planning over a date range,
' and opening a second form that creates work orders from the checked rows. On load it fills the
' enumerations, registers the toolbar and grid actions, copies the caller's Hashtable parameters
' into the public fields and default dates, and enables the execute command. The grid query filter
' is built in QueryExecuting, while planning uses its own filter from PrepararFiltros. After
' planning ends, or after the creation form closes, checks are cleared and the query is run again.
' Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Mnto
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.General

Partial Public Class MntoGeneraOT
    Inherits CIMnto

    ''' <summary>
    ''' These four values come only from the caller's parameters and are forwarded unchanged to the
    ''' MGOTSDPRE form when work orders are created.
    ''' </summary>
    Public mintTrabajo As Integer
    Public mintObra As Integer
    Public mstrCliente As String
    Public mblnFacturable As Boolean

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

    Private Sub LoadEnumerados()
        cIndiceOT.DataSource = EnumData.EnumView("enumtoTipoOT")

        EnumData.PopulateValueList("enumotaPrioridad", Me.Grid.Columns("IDPrioridad"))
    End Sub

    Private Sub LoadToolbarActions()
#Region " Generar Planificación de Preventivos "
        Me.FormActions.Add("Planificar Preventivo", AddressOf CargarPlanificacion, ExpertisApp.GetIcon("xPlanifPreventivo.ico"))
#End Region
#Region " Generar Ordenes de Trabajo"
        Me.FormActions.Add("Generar Ordenes de Trabajo", AddressOf AbrirOTACrear, ExpertisApp.GetIcon("xOrdenesFabricacion.ico"))
#End Region
    End Sub

    Private Sub LoadGridActions()
#Region " Abrir OT "
        Me.Grid.Actions.Add("Abrir O.T.", AddressOf AbrirOT, ExpertisApp.GetIcon("xOrdenesFabricacion.ico"))
#End Region
    End Sub

    ''' <summary>
    ''' Parameters are read only when Params is a Hashtable. A missing key returns Nothing, which
    ''' the implicit conversions turn into 0 for the integers and False for the flag.
    ''' </summary>
    Private Sub LoadParams()
        If Not Me.Params Is Nothing AndAlso TypeOf (Me.Params) Is Hashtable Then
            Dim htParams As Hashtable = CType(Me.Params, Hashtable)

            If Not htParams Is Nothing Then
                ' Concatenating String.Empty turns a missing IDActivo into an empty string instead
                ' of Nothing.
                Me.advIDActivo.Text = htParams("IDActivo") & String.Empty
                mintObra = htParams("IDObra")
                mintTrabajo = htParams("IDTrabajo")
                mstrCliente = htParams("IDCliente")
                mblnFacturable = htParams("Facturable")

                'FechaDesde
                cFechaPlanificada.Value = Date.Today
                ' The default range covers one year from today. For example, if the form opens on
                ' 10 March, Hasta is 10 March of the following year.
                cFechaPlanificadaHasta.Value = DateAdd(DateInterval.Year, 1, Date.Today)

            End If
        End If
    End Sub

    Private Sub ActivateExecuteAction()
        Toolbar.Commands("ExecuteActions").Enabled = Janus.Windows.UI.InheritableBoolean.True
    End Sub

    ''' <summary>
    ''' Checks are cleared before the run so stale selections are not kept after the refresh. Both
    ''' dates must be present, or only a warning is shown.
    ''' </summary>
    Private Sub CargarPlanificacion()

        UnCheckAllRecords()

        If [Global].Length(cFechaPlanificada.Value) > 0 AndAlso _
           [Global].Length(cFechaPlanificadaHasta.Value) > 0 Then

            Me.Cursor = Cursors.WaitCursor

            Dim strMensaje As String = "La Planificación se está procesando, el proceso tardará unos minutos."
            Dim strTitulo As String = "Lanzando Planificación de Preventivos"
            Dim objFrm As New FrmProgresoProceso()
            ' Planning runs through the progress form. The grid is re-queried afterwards so it
            ' shows the orders the planning produced.
            objFrm.Start(AddressOf LanzarPlanificacion, strMensaje, strTitulo)

            Me.Execute()

            Me.Cursor = Cursors.Default
            ExpertisApp.GenerateMessage("Proceso terminado correctamente.")

        Else
            ExpertisApp.GenerateMessage("Es obligatorio indicar la Fecha Desde y la Fecha Hasta.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Reads both dates as Date, so it depends on CargarPlanificacion having already checked that
    ''' they are present.
    ''' </summary>
    Private Sub LanzarPlanificacion()

        Dim DatosFPlanificacion As New MntoOTGeneraPreventivo.DatosFPlanificacion()

        'Rellenar los datos de las fechas desde y hasta para la planificacion
        DatosFPlanificacion.FechaDesde = CType(cFechaPlanificada.Value, Date)
        DatosFPlanificacion.FechaHasta = CType(cFechaPlanificadaHasta.Value, Date)

        'Construimos el filtro con los datos seleccionados
        DatosFPlanificacion.FilView = PrepararFiltros()

        ExpertisApp.ExecuteTask(Of MntoOTGeneraPreventivo.DatosFPlanificacion)(AddressOf MntoOTGeneraPreventivo.LanzarPlanificacion, DatosFPlanificacion)

    End Sub

    ''' <summary>
    ''' A criterion is added only when its control has a value. If every control is empty, the
    ''' returned filter has no conditions.
    ''' </summary>
    Private Function PrepararFiltros() As Filter

        Dim TblFiltros As New Filter

        If [Global].Length(advIDPreventivo.Value) > 0 Then TblFiltros.Add("IDPreventivo", FilterOperator.Equal, advIDPreventivo.Value)

        If [Global].Length(advRuta.Value) > 0 Then TblFiltros.Add("IDRutaOT", FilterOperator.Equal, advRuta.Value)

        If [Global].Length(advIDActivo.Value) > 0 Then TblFiltros.Add("IDActivo", FilterOperator.Equal, advIDActivo.Value)

        If [Global].Length(advZona.Value) > 0 Then TblFiltros.Add("IDZona", FilterOperator.Equal, advZona.Value)

        If [Global].Length(advCentroCoste.Value) > 0 Then TblFiltros.Add("IDCentroCoste", FilterOperator.Equal, advCentroCoste.Value)

        If [Global].Length(advClaseActivo.Value) > 0 Then TblFiltros.Add("IDClaseActivo", FilterOperator.Equal, advClaseActivo.Value)

        Return TblFiltros

    End Function

    ''' <summary>
    ''' Needs at least one checked row. The checked rows are passed as "Marcados", together with the
    ''' four fields taken from the parameters.
    ''' </summary>
    Private Sub AbrirOTACrear()
        Dim dt As DataTable = Grid.CheckedRecords

        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Dim frm As Form
            Dim ht As New Hashtable

            ht.Add("Marcados", dt)
            ht.Add("IDObra", mintObra)
            ht.Add("IDTrabajo", mintTrabajo)
            ht.Add("IDCliente", mstrCliente)
            ht.Add("Facturable", mblnFacturable)

            ' Any open instance is closed first so that the new one receives the current
            ' parameters.
            If ExpertisApp.IsFormOpen("MGOTSDPRE") Then ExpertisApp.CloseForm("MGOTSDPRE")
            frm = ExpertisApp.OpenForm("MGOTSDPRE", , ht, Me)
            ' The handler removes itself in FrmActionClosed, so each opened form holds only one
            ' subscription to this form.
            AddHandler frm.Closed, AddressOf Me.FrmActionClosed
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar alguna fila.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Clearing the checks and re-executing shows the grid as it is after the creation form has
    ''' done its work.
    ''' </summary>
    Private Sub FrmActionClosed(ByVal sender As Object, ByVal e As EventArgs)
        RemoveHandler CType(sender, Form).Closed, AddressOf Me.FrmActionClosed
        Me.UnCheckAllRecords()
        Me.Execute()
    End Sub

    Private Sub AbrirOT()
        ' Nz turns a null IDOT in the current row into Nothing before the order is opened.
        General.AccionAbrirOT([Global].Nz(Grid.Value("IDOT"), Nothing))
    End Sub

#Region " Form Events "

    Private Sub MntoGeneraOT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadEnumerados()
        LoadToolbarActions()
        LoadGridActions()
        LoadParams()
        ActivateExecuteAction()
    End Sub

    ''' <summary>
    ''' Every criterion is added on each execution, and empty controls are passed on as they are.
    ''' FechaRealizacion is bounded only from above, using the planning Hasta date. FechaSolicitud
    ''' is bounded on both sides by its own pair of date controls.
    ''' </summary>
    Private Sub MntoGeneraOT_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        e.Filter.Add("IDOT", FilterOperator.Equal, advIDOT.Value, FilterType.String)
        e.Filter.Add("IDEstadoOT", FilterOperator.Equal, advIDEstadoOT.Text, FilterType.String)
        e.Filter.Add("IDTipoOT", FilterOperator.Equal, advIDTipoOT.Text, FilterType.String)

        e.Filter.Add("Tipo", FilterOperator.Equal, cIndiceOT.Value, FilterType.String)

        e.Filter.Add("IdPrioridad", FilterOperator.Equal, advIDPrioridad.Text, FilterType.String)
        e.Filter.Add("IDActivo", FilterOperator.Equal, advIDActivo.Text, FilterType.String)
        e.Filter.Add("IdCentroCoste", FilterOperator.Equal, advCentroCoste.Text, FilterType.String)
        e.Filter.Add("IdClaseActivo", FilterOperator.Equal, advClaseActivo.Text, FilterType.String)
        e.Filter.Add("IDZona", FilterOperator.Equal, advZona.Text, FilterType.String)

        e.Filter.Add("IDRutaOT", FilterOperator.Equal, advRuta.Text, FilterType.String)

        e.Filter.Add("FechaRealizacion", FilterOperator.LessThanOrEqual, cFechaPlanificadaHasta.Value, FilterType.Date)

        e.Filter.Add("FechaSolicitud", FilterOperator.MoreThanOrEqual, cFechaSolicitud.Value, FilterType.Date)
        e.Filter.Add("FechaSolicitud", FilterOperator.LessThanOrEqual, cFechaSolicitudHasta.Value, FilterType.Date)

        e.Filter.Add("IDPreventivo", FilterOperator.Equal, advIDPreventivo.Text, FilterType.String)

    End Sub

    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow

        ' Rows with a non-empty NROT are drawn with OTFormatStyle.
        If [Global].Length(e.Row.Cells("NROT").Value) > 0 Then e.Row.RowStyle = Grid.FormatStyles("OTFormatStyle")

    End Sub

    ''' <summary>
    ''' On a right click the "Abrir O.T." command is disabled first and then re-enabled only when
    ''' the current row has an IDOT. This prevents AbrirOT from running on a row that has no work
    ''' order.
    ''' </summary>
    Private Sub Grid_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid.MouseUp
        If e.Button = MouseButtons.Right Then
            If Grid.RowCount > 0 Then
                Grid.UiCommandManager1.Commands("Abrir O.T.").Enabled = Janus.Windows.UI.InheritableBoolean.False
                If [Global].Length(Grid.Value("IDOT")) > 0 Then
                    Grid.UiCommandManager1.Commands("Abrir O.T.").Enabled = Janus.Windows.UI.InheritableBoolean.True
                End If
            End If
        End If
    End Sub

#End Region

End Class
