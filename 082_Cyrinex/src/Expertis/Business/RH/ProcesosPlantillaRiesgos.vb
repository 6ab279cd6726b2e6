' Manages risk-assessment templates and carries their content into risk evaluations. Copying a
' template builds a new header, then a first revision cloned from the source's last revision, then
' that revision's detail rows; those are saved in that order. Adding a revision clones the
' template's last revision with the next number and copies its details, or starts a first revision
' when there is none. The evaluation side hands detail rows to ProcesosEvaluacionRiesgos, which
' creates evaluation revisions or appends to existing ones. Option Compare Text makes every = and
' <> on strings here case-insensitive, including column-name checks and company, section and job
' keys.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.SystemTasks
Imports Cyrinex.Expertis.Engine.QueryConfig
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.DAL
Namespace Expertis.Business.RH
''' <summary>
''' Each public method is a shared task run through ProcessServer.ExecuteTask, and the nested
''' classes only carry parameters and results between them.
''' </summary>
Public Class ProcesosPlantillaRiesgos
    <Serializable()> _
    Public Class dataCopiarPlantilla
        Public IDPlantilla As String
        Public DescPlantilla As String
        Public IDPlantillaOrigen As String
        Friend Texto As String
        Friend Activo As Boolean

        Public Sub New(ByVal IDPlantilla As String, ByVal DescPlantilla As String, ByVal IDPlantillaOrigen As String)
            Me.IDPlantilla = IDPlantilla
            Me.DescPlantilla = DescPlantilla
            Me.IDPlantillaOrigen = IDPlantillaOrigen
        End Sub
    End Class
    <Serializable()> _
    Public Class dataNuevoDetalle
        Public IDPlantillaRevOrigen As Integer
        Public IDPlantillaRev As Integer
        Public CopiaPlantilla As Boolean
        Public Sub New(ByVal IDPlantillaRevOrigen As Integer, ByVal IDPlantillaRev As Integer)
            Me.IDPlantillaRevOrigen = IDPlantillaRevOrigen
            Me.IDPlantillaRev = IDPlantillaRev
            Me.CopiaPlantilla = False
        End Sub
        Public Sub New(ByVal IDPlantillaRevOrigen As Integer, ByVal IDPlantillaRev As Integer, ByVal CopiaPlantilla As Boolean)
            Me.IDPlantillaRevOrigen = IDPlantillaRevOrigen
            Me.IDPlantillaRev = IDPlantillaRev
            Me.CopiaPlantilla = CopiaPlantilla
        End Sub
    End Class
    <Serializable()> _
    Public Class dataNuevaRevision
        Public IDPlantillaRevOrigen As Integer
        Public IDPlantilla As String

        Friend Sub New(ByVal IDPlantillaRevOrigen As Integer, ByVal IDPlantilla As String)
            Me.IDPlantillaRevOrigen = IDPlantillaRevOrigen
            Me.IDPlantilla = IDPlantilla
        End Sub
    End Class
    <Serializable()> _
    Public Class dataResultadoRevision
        Public dtRevision As DataTable
        Public dtDetalle As DataTable
    End Class
    <Serializable()> _
    Public Class dataAddPlantillaEnEvaluacion
        Public IDPlantillaDetalle() As Object
        Public datos As DataTable

        Public Sub New(ByVal IDPlantillaDetalle() As Object, ByVal data As DataTable)
            Me.IDPlantillaDetalle = IDPlantillaDetalle
            Me.datos = data
        End Sub
    End Class

    <Serializable()> _
    Public Class dataNuevaEvaluacionDesdePlantilla
        Inherits ProcesosEvaluacionRiesgos.dataCopiarRevision
        Public IDPlantilla As String

        Public Sub New(ByVal IDPlantilla As String, ByVal IDEmpresa As String, ByVal IDSeccion As String, _
                        ByVal IDOficio As String, ByVal NumRev As Integer)
            MyBase.New(String.Empty, String.Empty, String.Empty, IDEmpresa, IDSeccion, IDOficio, NumRev)
            Me.IDPlantilla = IDPlantilla
        End Sub
    End Class

    ''' <summary>
    ''' Nothing happens when IDPlantillaOrigen is empty; otherwise the source header must exist,
    ''' have a non-null Activo and a last revision, since CBool and CInt read them directly.
    ''' </summary>
    <Task()> Public Shared Sub CopiarPlantilla(ByVal data As dataCopiarPlantilla, ByVal services As ServiceProvider)
        Dim dr As DataRow
        If Length(data.IDPlantillaOrigen) > 0 Then
            dr = New RHPlantillaCabecera().GetItemRow(data.IDPlantillaOrigen)
            ' Appending String.Empty turns a DBNull text into an empty string.
            data.Texto = dr("Texto") & String.Empty
            data.Activo = CBool(dr("Activo"))
            Dim dt As DataTable = ProcessServer.ExecuteTask(Of dataCopiarPlantilla, DataTable)(AddressOf NuevaPlantillaCabecera, data, services)
            Dim data2 As New dataNuevaRevision(CInt(dr("IDPlantillaRevUlt")), data.IDPlantilla)
            Dim drev As dataResultadoRevision = ProcessServer.ExecuteTask(Of dataNuevaRevision, dataResultadoRevision)(AddressOf NuevaRevision, data2, services)
            ' Only when a revision was copied does the new header point at it; otherwise
            ' IDPlantillaRevUlt keeps the DBNull set by NuevaPlantillaCabecera.
            If Not drev.dtRevision Is Nothing AndAlso drev.dtRevision.Rows.Count > 0 Then
                dt.Rows(0)("IDPlantillaRevUlt") = drev.dtRevision.Rows(0)("IDPlantillaRev")
            End If
            ' The header is saved before the revision and detail rows that carry its IDPlantilla.
            BusinessHelper.UpdateTable(dt)
            If Not drev.dtRevision Is Nothing Then BusinessHelper.UpdateTable(drev.dtRevision)
            BusinessHelper.UpdateTable(drev.dtDetalle)
        End If
    End Sub
    ''' <summary>
    ''' Builds an unsaved one-row table from AddNewForm, leaving IDPlantillaRevUlt empty for the
    ''' caller to fill once a revision exists.
    ''' </summary>
    <Task()> Public Shared Function NuevaPlantillaCabecera(ByVal data As dataCopiarPlantilla, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable = New RHPlantillaCabecera().AddNewForm()
        dt.Rows(0)("IDPlantilla") = data.IDPlantilla
        dt.Rows(0)("DescPlantilla") = data.DescPlantilla
        dt.Rows(0)("Texto") = data.Texto
        dt.Rows(0)("FechaCreacion") = Date.Today
        dt.Rows(0)("Activo") = data.Activo
        dt.Rows(0)("IDPlantillaRevUlt") = DBNull.Value
        Return dt
    End Function

    ''' <summary>
    ''' Loads every detail row of the source revision, copies each one into a table with the same
    ''' schema except its key and revision columns, then assigns a new autonumber key and the target
    ''' revision. Returns Nothing when the source has no rows, and saves nothing itself.
    ''' </summary>
    <Task()> Public Shared Function NuevoDetalle(ByVal data As dataNuevoDetalle, ByVal services As ServiceProvider) As DataTable
        Dim dtDetalle As DataTable = New RHPlantillaDetalle().Filter(New NumberFilterItem("IDPlantillaRev", data.IDPlantillaRevOrigen))
        If Not dtDetalle Is Nothing AndAlso dtDetalle.Rows.Count > 0 Then
            Dim dt As DataTable
            dt = dtDetalle.Clone
            For Each row As DataRow In dtDetalle.Rows
                Dim newRow As DataRow
                newRow = dt.NewRow()
                For Each col As DataColumn In dtDetalle.Columns
                    If Not col.ColumnName = "IDPlantillaDetalle" And Not col.ColumnName = "IDPlantillaRev" Then
                        newRow(col.ColumnName) = row(col.ColumnName)
                    End If
                Next
                newRow("IDPlantillaDetalle") = AdminData.GetAutoNumeric
                newRow("IDPlantillaRev") = data.IDPlantillaRev
                If data.CopiaPlantilla Then
                    ' For a template copy each row becomes its own original, starting a new
                    ' lineage; otherwise it points at the row it was copied from. Example: source
                    ' row 500 copied as 731 stores 731 when copying a template and 500 for a new
                    ' revision.
                    newRow("IDPlantDetOriginal") = newRow("IDPlantillaDetalle")
                Else
                    newRow("IDPlantDetOriginal") = row("IDPlantillaDetalle")
                End If

                dt.Rows.Add(newRow)
            Next
            Return dt
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Clones the source revision as revision 1 of the target template, dated today, then copies
    ''' its details with CopiaPlantilla True. Nothing is saved here.
    ''' </summary>
    <Task()> Public Shared Function NuevaRevision(ByVal data As dataNuevaRevision, ByVal services As ServiceProvider) As dataResultadoRevision
        Dim result As New dataResultadoRevision
        Dim dtRev As DataTable = New RHPlantillaRevision().SelOnPrimaryKey(data.IDPlantillaRevOrigen)

        If Not dtRev Is Nothing AndAlso dtRev.Rows.Count > 0 Then
            result.dtRevision = dtRev.Clone
            Dim drNew As DataRow
            drNew = result.dtRevision.NewRow
            For Each col As DataColumn In dtRev.Columns
                ' The key and IDPlantillaRevUlt are left out of the copy; the key gets a new
                ' autonumber below.
                If Not col.ColumnName = "IDPlantillaRev" And Not col.ColumnName = "IDPlantillaRevUlt" Then
                    drNew(col.ColumnName) = dtRev.Rows(0)(col.ColumnName)
                End If
            Next
            drNew("IDPlantillaRev") = AdminData.GetAutoNumeric
            drNew("IDPlantilla") = data.IDPlantilla
            drNew("FechaRevision") = Date.Today
            drNew("NumRev") = 1
            result.dtRevision.Rows.Add(drNew)

            Dim ddet As New dataNuevoDetalle(CInt(dtRev.Rows(0)("IDPlantillaRev")), CInt(drNew("IDPlantillaRev")), True)
            result.dtDetalle = ProcessServer.ExecuteTask(Of dataNuevoDetalle, DataTable)(AddressOf NuevoDetalle, ddet, services)
        End If

        Return result
    End Function

    ''' <summary>
    ''' Loads the header for a non-empty ID and passes its row to InsertarRevision.
    ''' </summary>
    <Task()> Public Shared Sub CrearNuevaRevision(ByVal IDPlantilla As String, ByVal services As ServiceProvider)
        If Length(IDPlantilla) > 0 Then
            Dim drcab As DataRow = New RHPlantillaCabecera().GetItemRow(IDPlantilla)

            ProcessServer.ExecuteTask(Of DataRow)(AddressOf InsertarRevision, drcab, services)
        End If
    End Sub
    ''' <summary>
    ''' Finds the template's last revision by IDPlantillaRevUlt. If it exists, it is cloned with the
    ''' next NumRev and its details are copied with CopiaPlantilla False; if the ID is empty or no
    ''' such row exists, PrimeraRevision supplies an empty revision 1 instead.
    ''' </summary>
    <Task()> Public Shared Sub InsertarRevision(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDPlantilla")) > 0 Then
            Dim dtDetalle As DataTable = Nothing

            Dim dtRev As DataTable
            Dim idRev As Integer = -1
            Dim rptRev As New RHPlantillaRevision
            If Length(data("IdPlantillaRevUlt")) > 0 Then
                Dim dt As DataTable = rptRev.Filter(New NumberFilterItem("IDPlantillaRev", data("IdPlantillaRevUlt")))
                If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                    dtRev = dt.Clone
                    Dim drNew As DataRow = dtRev.NewRow
                    For Each col As DataColumn In dtRev.Columns
                        If Not col.ColumnName = "IDPlantillaRev" Then
                            drNew(col.ColumnName) = dt.Rows(0)(col.ColumnName)
                        End If
                    Next
                    idRev = AdminData.GetAutoNumeric
                    drNew("IDPlantillaRev") = idRev
                    drNew("FechaRevision") = Date.Today
                    ' IDPlantilla, DescRev and the other columns carry over, and only the number
                    ' moves on; for example NumRev 3 becomes 4.
                    drNew("NumRev") = dt.Rows(0)("NumRev") + 1
                    dtRev.Rows.Add(drNew)

                    Dim data1 As New dataNuevoDetalle(CInt(dt.Rows(0)("IDPlantillaRev")), CInt(drNew("IDPlantillaRev")))
                    dtDetalle = ProcessServer.ExecuteTask(Of dataNuevoDetalle, DataTable)(AddressOf NuevoDetalle, data1, services)
                Else
                    dtRev = ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf PrimeraRevision, data("IDPlantilla"), services)
                    ' CInt reads the key that AddNewForm put on the new row, so that key must
                    ' already be set.
                    idRev = CInt(dtRev.Rows(0)("IDPlantillaRev"))
                End If
            Else
                dtRev = ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf PrimeraRevision, data("IDPlantilla"), services)
                idRev = CInt(dtRev.Rows(0)("IDPlantillaRev"))
            End If

            If Not idRev = -1 Then
                ' Re-reads the header by ID, points it at the new revision, and saves the header,
                ' then the revision, then any copied details.
                Dim dr As DataRow = New RHPlantillaCabecera().GetItemRow(data("IDPlantilla"))
                dr("IDPlantillaRevUlt") = idRev

                BusinessHelper.UpdateTable(dr.Table)
                BusinessHelper.UpdateTable(dtRev)
                If Not dtDetalle Is Nothing Then BusinessHelper.UpdateTable(dtDetalle)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns an unsaved revision numbered 1 for the given template, dated today; the caller saves
    ''' it.
    ''' </summary>
    <Task()> Public Shared Function PrimeraRevision(ByVal IDPlantilla As String, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable = New RHPlantillaRevision().AddNewForm()
        dt.Rows(0)("IDPlantilla") = IDPlantilla
        dt.Rows(0)("FechaRevision") = Date.Today
        dt.Rows(0)("NumRev") = 1

        Return dt
    End Function

    ''' <summary>
    ''' Rows are handled in order of company, section and job. A row with GenerarRevision creates an
    ''' evaluation revision holding every selected detail row, once for each run of equal keys.
    ''' Other rows add only their own detail row, appended to the evaluation's last revision when
    ''' IDEvalRevUltima is positive, or placed in a new revision otherwise.
    ''' </summary>
    <Task()> Public Shared Sub AñadirPlantillaEnEvaluacion(ByVal data As dataAddPlantillaEnEvaluacion, _
                                                            ByVal services As ServiceProvider)
        If Not data Is Nothing AndAlso data.datos.Rows.Count > 0 Then
            Dim idempresa As String = String.Empty
            Dim idseccion As String = String.Empty
            Dim idoficio As String = String.Empty

            ' An empty filter selects every row, and the sort string puts rows with the same key
            ' next to each other.
            For Each dr As DataRow In data.datos.Select("", "IDEmpresa,IDSeccion,IDOficio")
                Dim nuevaRev As Boolean = True

                If CBool(dr("GenerarRevision")) Then
                    nuevaRev = False

                    ' The previous key is recorded after every row, whatever its flag. Example:
                    ' (E1,S1,O1) then (E1,S1,O1), both flagged, create one revision; a following
                    ' (E1,S2,O1) creates another.
                    If dr("IDEmpresa") <> idempresa OrElse dr("IDSeccion") <> idseccion OrElse _
                        dr("IDOficio") <> idoficio Then

                        Dim data1 As New ProcesosEvaluacionRiesgos.dataAddRevisionEvaluacion( _
                        CStr(dr("IDEmpresa")), CStr(dr("IDSeccion")), CStr(dr("IDOficio")), Date.MinValue)
                        data1.Detalle = New RHPlantillaDetalle().Filter(New InListFilterItem("IDPlantillaDetalle", data.IDPlantillaDetalle))
                        data1.IDOperarioAutor = dr("IDOperarioAutor") & String.Empty
                        data1.DescRev = dr("DescRev") & String.Empty

                        ProcessServer.ExecuteTask(Of ProcesosEvaluacionRiesgos.dataAddRevisionEvaluacion)(AddressOf ProcesosEvaluacionRiesgos.CrearNuevaRevision, data1, services)
                    End If
                End If

                If nuevaRev Then
                    Dim dtDet As DataTable = New RHPlantillaDetalle().Filter(New NumberFilterItem("IDPlantillaDetalle", dr("IDPlantillaDetalle")))

                    ' The Length check rules out DBNull before the numeric comparison with zero.
                    If Length(dr("IDEvalRevUltima")) > 0 AndAlso dr("IDEvalRevUltima") > 0 Then
                        Dim data1 As New ProcesosEvaluacionRiesgos.dataNuevoDetalle(CInt(dr("IDEvalRevUltima")), dtDet)
                        Dim dtNew As DataTable = ProcessServer.ExecuteTask(Of ProcesosEvaluacionRiesgos.dataNuevoDetalle, DataTable)(AddressOf ProcesosEvaluacionRiesgos.NuevoDetalle, data1, services)

                        BusinessHelper.UpdateTable(dtNew)
                    Else
                        Dim dataEval As New ProcesosEvaluacionRiesgos.dataAddRevisionEvaluacion( _
                        CStr(dr("IDEmpresa")), CStr(dr("IDSeccion")), CStr(dr("IDOficio")), Nothing)
                        dataEval.Detalle = dtDet
                        dataEval.IDOperarioAutor = dr("IDOperarioAutor") & String.Empty
                        dataEval.DescRev = dr("DescRev") & String.Empty

                        ProcessServer.ExecuteTask(Of ProcesosEvaluacionRiesgos.dataAddRevisionEvaluacion) _
                                (AddressOf ProcesosEvaluacionRiesgos.CrearNuevaRevision, dataEval, services)
                    End If
                End If

                idempresa = dr("IDEmpresa") & String.Empty
                idseccion = dr("IDSeccion") & String.Empty
                idoficio = dr("IDOficio") & String.Empty
            Next
        End If
    End Sub

    ''' <summary>
    ''' The steps run in order: gather the template's last revision, create the evaluation revision
    ''' from it, then record the template on the job.
    ''' </summary>
    <Task()> Public Shared Sub NuevaEvaluacionDesdePlantilla(ByVal data As dataNuevaEvaluacionDesdePlantilla, _
                                                                ByVal services As ServiceProvider)
        Dim dataCopiar As ProcesosEvaluacionRiesgos.dataAddRevisionEvaluacion = ProcessServer. _
                            ExecuteTask(Of dataNuevaEvaluacionDesdePlantilla, ProcesosEvaluacionRiesgos.dataAddRevisionEvaluacion) _
                            (AddressOf DatosUltimaRevisionPlantilla, data, services)

        ProcessServer.ExecuteTask(Of ProcesosEvaluacionRiesgos.dataAddRevisionEvaluacion) _
                    (AddressOf ProcesosEvaluacionRiesgos.CrearNuevaRevision, dataCopiar, services)

        ProcessServer.ExecuteTask(Of dataNuevaEvaluacionDesdePlantilla)(AddressOf ActualizarPlantillaEnOficio, data, services)
    End Sub

    ''' <summary>
    ''' Builds an evaluation revision dated today with origin Plantilla, taking its author,
    ''' description and detail rows from the template's last revision. If the header is missing,
    ''' numRevPlantilla stays 0 and both lookups use 0.
    ''' </summary>
    <Task()> Public Shared Function DatosUltimaRevisionPlantilla(ByVal data As dataNuevaEvaluacionDesdePlantilla, _
                                                         ByVal services As ServiceProvider) As ProcesosEvaluacionRiesgos.dataAddRevisionEvaluacion
        Dim result As New ProcesosEvaluacionRiesgos.dataAddRevisionEvaluacion(data.IDEmpresa, data.IDSeccion, data.IDOficio, Date.Today)
        result.OrigenRevision = ProcesosEvaluacionRiesgos.dataAddRevisionEvaluacion.enumOrigenRevision.Plantilla
        Dim numRevPlantilla As Integer
        Dim dtPlantillaCab As DataTable = New RHPlantillaCabecera().SelOnPrimaryKey(data.IDPlantilla)
        If Not dtPlantillaCab Is Nothing AndAlso dtPlantillaCab.Rows.Count > 0 Then
            ' CInt requires the header's IDPlantillaRevUlt to be non-null.
            numRevPlantilla = CInt(dtPlantillaCab.Rows(0)("IDPlantillaRevUlt"))
        End If

        Dim dtPlantillaRev As DataTable = New RHPlantillaRevision().SelOnPrimaryKey(numRevPlantilla)
        If Not dtPlantillaRev Is Nothing AndAlso dtPlantillaRev.Rows.Count > 0 Then
            result.IDOperarioAutor = dtPlantillaRev.Rows(0)("IDOperarioAutor") & String.Empty
            result.DescRev = dtPlantillaRev.Rows(0)("DescRev") & String.Empty
        End If

        result.Detalle = New RHPlantillaDetalle().Filter(New NumberFilterItem("IDPlantillaRev", numRevPlantilla))
        Return result
    End Function

    ''' <summary>
    ''' Stores the template ID on the job row found by IDOficio, and changes nothing when no job row
    ''' is found.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarPlantillaEnOficio(ByVal data As dataNuevaEvaluacionDesdePlantilla, _
                                                            ByVal services As ServiceProvider)
        Dim dt As DataTable = New Business.General.Oficio().SelOnPrimaryKey(data.IDOficio)

        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            dt.Rows(0)("IDPlantilla") = data.IDPlantilla
            BusinessHelper.UpdateTable(dt)
        End If
    End Sub
End Class
End Namespace
