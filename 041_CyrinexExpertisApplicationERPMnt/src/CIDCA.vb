' Builds a filtered query for a maintenance screen and shows its result in the grid. When the base
' form raises QueryExecuting, the handler reads the asset, defect, cause and action selectors and
' four date ranges. It packs them into a DatosConsultaDCA object, runs MntoOT.ConsultaDCA on it
' and binds the returned DataTable. Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.Mnto
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General

Public Class CIDCA
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call

    End Sub

#Region " Métodos "


    ''' <summary>
    ''' Overridable so a derived form can change how the filter is built or bound. Each empty
    ''' selector becomes an empty string.
    ''' </summary>
    Protected Overridable Sub CalcularInformacion()
        ' The names are swapped: FechaDesdeMinima holds the far-future value and fills every empty
        ' "Hasta" bound, while FechaHastaMinima holds the far-past value and fills every empty
        ' "Desde" bound. A blank date picker therefore leaves that side of the range open. Both
        ' literals parse the same as day-first or month-first.
        Dim FechaDesdeMinima As Date = "1/1/2100"
        Dim FechaHastaMinima As Date = "1/1/1901"

        Dim oDatos As New Cyrinex.Expertis.Business.Mnto.MntoOT.DatosConsultaDCA()
        oDatos.Activo = Engine.Global.Nz(Me.AdvActivo.Value, String.Empty)
        oDatos.Defecto = Me.AdvDefecto.Value & String.Empty
        oDatos.Causa = Engine.Global.Nz(Me.AdvCausa.Value, String.Empty)
        oDatos.Accion = Engine.Global.Nz(Me.AdvAccion.Value, String.Empty)
        oDatos.SolicitudDesde = Engine.Global.Nz(Me.ClbFechaSolicitudDesde.Value, FechaHastaMinima)
        oDatos.SolicitudHasta = Engine.Global.Nz(Me.ClbFechaSolicitudHasta.Value, FechaDesdeMinima)
        oDatos.PlanificacionDesde = engine.Global.Nz(Me.ClbFechaPlanificadaDesde.Value, FechaHastaMinima)
        oDatos.PlanificacionHasta = Engine.Global.Nz(Me.ClbFechaPlanificadaHasta.Value, FechaDesdeMinima)
        oDatos.CierreDesde = Engine.Global.Nz(Me.ClbFechaCierreDesde.Value, FechaHastaMinima)
        oDatos.CierreHasta = Engine.Global.Nz(Me.ClbFechaCierreHasta.Value, FechaDesdeMinima)
        oDatos.InicioDesde = Engine.Global.Nz(Me.ClbFechaInicioDesde.Value, FechaHastaMinima)
        oDatos.InicioHasta = Engine.Global.Nz(Me.ClbFechaInicioHasta.Value, FechaDesdeMinima)

        ' ExecuteTask passes oDatos to ConsultaDCA, and the DataTable it returns replaces the
        ' grid's previous data source.
        Me.Grid.DataSource = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Mnto.MntoOT.DatosConsultaDCA, DataTable)(AddressOf Cyrinex.Expertis.Business.Mnto.MntoOT.ConsultaDCA, oDatos)
    End Sub

#End Region

    ''' <summary>
    ''' Runs on each query execution, so the grid always reflects the filter values at that moment.
    ''' </summary>
    Private Sub CIDCA_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        CalcularInformacion()
    End Sub

End Class
