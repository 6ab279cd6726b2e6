' Builds the journal entry headers for provision postings from the rows of
' vNegEnlaceContableACProvision and passes them through the posting process.
' PrepararDatosContabilizar filters those rows by FechaAlbaran and, if given, by IDAlbaran. It
' then resolves the accounting and tributary exercises for FechaApunte and creates one header per
' exercise. Through AddContraAsiento it adds a contra-entry header in the following period when
' one exists. Every header built here shares the same DataTable of source rows in DatosOrigen.
Option Compare Text

Imports Cyrinex.Expertis.Business.Financiero.Tesoreria
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Interfaces
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports System.Data
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class PrcContabilizacionACProvision
    Inherits Process(Of DataPrcContabilizacionACProvision, ResultContabilizacion)

    ''' <summary>
    ''' Order matters: headers are built first, their existence is validated, each is passed to
    ''' PrcCrearAsientoACProvision as a for-each task, and the result is collected last.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        AddTask(Of DataPrcContabilizacionACProvision, AsientoCab())(AddressOf PrepararDatosContabilizar)
        AddTask(Of AsientoCab())(AddressOf ProcesoContabilizacion.ValidarExistenDatosContabilizar)
        AddForEachTask(Of PrcCrearAsientoACProvision)()
        AddTask(Of Object, ResultContabilizacion)(AddressOf ProcesoContabilizacion.GetResultado)
    End Sub

    <Task()> Public Shared Function PrepararDatosContabilizar(ByVal data As DataPrcContabilizacionACProvision, ByVal services As ServiceProvider) As AsientoCab()

        Dim aAsientosCab() As AsientoCabACProvision = New AsientoCabACProvision() {}
        Dim aAsientosCabTmp() As AsientoCabACProvision = New AsientoCabACProvision() {}

        ' An unset Date equals Nothing, so with no FechaHasta the upper bound becomes FechaApunte.
        If (data.FechaHasta = Nothing) Then data.FechaHasta = data.FechaApunte

        Dim dFilter As New Filter()
        dFilter.Add(New DateFilterItem("FechaAlbaran", FilterOperator.LessThanOrEqual, data.FechaHasta))
        ' The lower bound is added only when FechaDesde was set, otherwise every earlier
        ' FechaAlbaran qualifies.
        If (data.FechaDesde <> Nothing) Then dFilter.Add(New DateFilterItem("FechaAlbaran", FilterOperator.BiggerThanOrEqual, data.FechaDesde))

        Dim alAlbaranes() As Object = New Object() {}
        ' A null or empty ID list leaves only the date filter; otherwise the IDs are copied into
        ' an Object array for InListFilterItem.
        If Not data.IDAlbaran Is Nothing AndAlso data.IDAlbaran.Count > 0 Then
            'hay que filtrar sobre este array de albaranes.
            ReDim alAlbaranes(data.IDAlbaran.Length - 1)
            data.IDAlbaran.CopyTo(alAlbaranes, 0)
            dFilter.Add(New InListFilterItem("IDAlbaran", alAlbaranes))
        End If

        Dim dtDatos As DataTable
        dtDatos = New DataEngine().Filter("vNegEnlaceContableACProvision", dFilter)

        ' An empty result is reported through GenerateError before any exercise lookup or header
        ' is built.
        If dtDatos.Rows.Count = 0 Then
            ApplicationService.GenerateError("No hay datos a contabilizar.")
        End If

        Dim oPcTesoreria As ParametroContabilidad = services.GetService(Of ParametroContabilidad)()

        Dim cpta_ As String
        Dim ctaTrib_ As String = ""

        Dim info As EjercicioContableInfo = ProcessServer.ExecuteTask(Of Date, EjercicioContableInfo)(AddressOf EjercicioContable.PredeterminadoInfo, data.FechaApunte, services)
        ' For a tributary exercise, the first accounting exercise linked to it becomes cpta_, and
        ' with ContabilidadMultiple the tributary exercise itself becomes ctaTrib_.
        If info.EjercicioTributario Then
            If oPcTesoreria.ContabilidadMultiple Then ctaTrib_ = info.IDEjercicio
            Dim dtEjerciciosCont As DataTable
            dtEjerciciosCont = New EjercicioContable().Filter(New StringFilterItem("IDEjercicioTributario", info.IDEjercicio))
            ' With no linked accounting exercise, cpta_ is never assigned and no header for it is
            ' built.
            If dtEjerciciosCont.Rows.Count > 0 Then
                cpta_ = dtEjerciciosCont.Rows(0)("IDEjercicio")
            End If
        Else
            ' For an ordinary exercise, e.g. accounting 2 and tributary 2T with
            ' ContabilidadMultiple on, cpta_ is 2 and ctaTrib_ is 2T, giving one header each.
            cpta_ = info.IDEjercicio
            If oPcTesoreria.ContabilidadMultiple Then ctaTrib_ = info.IDEjercicioTributario
        End If

        If Length(cpta_) > 0 Then
            ' Growing the empty array by one leaves exactly one header at index 0.
            ReDim Preserve aAsientosCab(aAsientosCab.Length)
            aAsientosCab(aAsientosCab.Length - 1) = New AsientoCabACProvision(cpta_, data.FechaApunte, enumDiarioTipoApunte.trfAsientoCabACProvision)
            aAsientosCab(aAsientosCab.Length - 1).DescApunte = data.DescApunte
            aAsientosCab(aAsientosCab.Length - 1).DatosOrigen = dtDatos
        End If

        If Length(ctaTrib_) > 0 Then
            ReDim Preserve aAsientosCabTmp(aAsientosCabTmp.Length)
            aAsientosCabTmp(aAsientosCabTmp.Length - 1) = New AsientoCabACProvision(ctaTrib_, data.FechaApunte, enumDiarioTipoApunte.trfAsientoCabACProvision)
            aAsientosCabTmp(aAsientosCabTmp.Length - 1).DescApunte = data.DescApunte
            aAsientosCabTmp(aAsientosCabTmp.Length - 1).DatosOrigen = dtDatos
        End If

        ' AddContraAsiento enlarges the array with ReDim Preserve, which creates a new array on
        ' data0, so the local variable must be reassigned to see the contra-entry.
        If Length(cpta_) > 0 Then
            Dim data0 As New DataAddContraAsiento(cpta_, data.FechaApunte, dtDatos, aAsientosCab, data.DescApunte)
            ProcessServer.ExecuteTask(Of DataAddContraAsiento)(AddressOf AddContraAsiento, data0, services)
            aAsientosCab = data0.aAsientosCab
        End If

        If Length(ctaTrib_) > 0 Then
            Dim data1 As New DataAddContraAsiento(ctaTrib_, data.FechaApunte, dtDatos, aAsientosCabTmp, data.DescApunte)
            ProcessServer.ExecuteTask(Of DataAddContraAsiento)(AddressOf AddContraAsiento, data1, services)
            aAsientosCabTmp = data1.aAsientosCab
        End If

        ' Headers for the accounting exercise come first, then the tributary ones; with two of
        ' each the tributary headers land at indexes 2 and 3.
        Dim aResultado(aAsientosCab.Length - 1) As AsientoCabACProvision
        aAsientosCab.CopyTo(aResultado, 0)
        If aAsientosCabTmp.Count > 0 Then
            ReDim Preserve aResultado(aAsientosCab.Length + aAsientosCabTmp.Length - 1)
            aAsientosCabTmp.CopyTo(aResultado, aAsientosCab.Length)
        End If

        Return aResultado
    End Function

    ''' <summary>
    ''' Finds the period after FechaApunte in the given exercise; if a following exercise is
    ''' returned, one contra-entry header dated at its start date is appended with the same source
    ''' rows, otherwise the array is left unchanged.
    ''' </summary>
    <Task()> Public Shared Sub AddContraAsiento(ByVal data As DataAddContraAsiento, ByVal services As ServiceProvider)

        Dim infeC As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
        Dim iEjercicio As EjercicioContableInfo = infeC.GetEntity(data.IDEjercicio)

        Dim data2 As New Cierre.DataGetPeriodoFecha(data.IDEjercicio, data.FechaApunte)
        data2 = ProcessServer.ExecuteTask(Of Cierre.DataGetPeriodoFecha, Cierre.DataGetPeriodoFecha)(AddressOf Cierre.GetPeriodoSiguienteFecha, data2, services)

        If Length(data2.IDEjercicioSiguiente) > 0 Then
            Dim dtFechaCierre As Date = data2.FechaSiguiente
            ReDim Preserve data.aAsientosCab(data.aAsientosCab.Length)
            ' The header belongs to the following exercise and uses the contra-entry journal type.
            data.aAsientosCab(data.aAsientosCab.Length - 1) = New AsientoCabACProvision(data2.IDEjercicioSiguiente, dtFechaCierre, enumDiarioTipoApunte.trfContraApunteACProvision)
            data.aAsientosCab(data.aAsientosCab.Length - 1).DescApunte = data.DescApunte
            data.aAsientosCab(data.aAsientosCab.Length - 1).Contraapunte = True
            data.aAsientosCab(data.aAsientosCab.Length - 1).DatosOrigen = data.DatosOrigen
        End If

    End Sub

    ''' <summary>
    ''' Carries the inputs for AddContraAsiento and returns the possibly enlarged header array
    ''' through aAsientosCab.
    ''' </summary>
    Public Class DataAddContraAsiento
        Public IDEjercicio As String
        Public DatosOrigen As DataTable
        Public FechaApunte As Date
        Public aAsientosCab() As AsientoCabACProvision
        Public DescApunte As String

        Public Sub New(ByVal IDEjercicio As String, ByVal FechaApunte As Date, ByVal DatosOrigen As DataTable, ByVal aAsientosCab() As AsientoCabACProvision, ByVal DescApunte As String)
            Me.IDEjercicio = IDEjercicio
            Me.FechaApunte = FechaApunte
            Me.DatosOrigen = DatosOrigen
            Me.aAsientosCab = aAsientosCab
            Me.DescApunte = DescApunte
        End Sub
    End Class

End Class
