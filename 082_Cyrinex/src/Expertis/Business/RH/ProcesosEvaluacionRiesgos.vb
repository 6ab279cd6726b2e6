' Manages the revisions of a risk evaluation for a company section and trade: creating a new
' revision, copying one from another section/trade, deleting revisions, closing or reopening
' detail lines, and locking or unlocking revisions. Each shared method is a task run through
' ProcessServer.ExecuteTask and takes one small serializable parameter class. CrearNuevaRevision
' is the main path. Inside a transaction it calls NuevaRevision, which clones the last revision or
' builds the first one via PrimeraRevision and may copy earlier detail rows through
' CopiarEvaluacionDetalle; it then calls NuevoDetalle for the caller's rows and finally
' MarcarComoEvaluado. The RHSeccionOficio column IDEvalRevUltima is the shared pointer to the
' latest revision, which these steps read and move forward.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Filter
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.DAL

Namespace Expertis.Business.RH
''' <summary>
''' Holds no state of its own: every member is a nested parameter class or a shared task method, so
''' nothing carries between calls except the database rows they read and write.
''' </summary>
Public Class ProcesosEvaluacionRiesgos

#Region "Revision"

#Region "Clases para pasar parámetros:"

    ''' <summary>
    ''' Keys of the section/trade whose revisions BorrarEvaluacion deletes; all three must be
    ''' non-empty or nothing is deleted.
    ''' </summary>
    <Serializable()> Public Class dataBorrarEvaluacion
        Public IDEmpresa As String
        Public IDSeccion As String
        Public IDOficio As String

        Public Sub New(ByVal IDEmpresa As String, ByVal IDSeccion As String, ByVal IDOficio As String)
            Me.IDEmpresa = IDEmpresa
            Me.IDSeccion = IDSeccion
            Me.IDOficio = IDOficio
        End Sub

    End Class

    ''' <summary>
    ''' Input for creating a revision. The inherited IDEvalRev starts at 0, and NuevaRevision
    ''' overwrites it with the new revision id, which MarcarComoEvaluado later reads from this same
    ''' object.
    ''' </summary>
    <Serializable()> Public Class dataAddRevisionEvaluacion
        Inherits dataDatosSeccionOficio
        Public FechaRevision As DateTime
        Public IDOperarioAutor As String
        Public DescRev As String
        Public Detalle As DataTable
        ''' <summary>
        ''' With Plantilla, NuevaRevision does not copy the previous revision's detail rows, so only
        ''' Detalle is added; with Evaluacion (the default) the prior rows are copied and Detalle is
        ''' added to them.
        ''' </summary>
        Public OrigenRevision As enumOrigenRevision = enumOrigenRevision.Evaluacion

        Public Enum enumOrigenRevision
            Plantilla = 0
            Evaluacion = 1
        End Enum

        Public Sub New(ByVal IDEmpresa As String, ByVal IDSeccion As String, ByVal IDOficio As String, ByVal FechaRevision As DateTime)
            MyBase.New(IDEmpresa, IDSeccion, IDOficio, 0)
            ' Nothing for a DateTime is its default value, so an unset date such as New DateTime()
            ' becomes today's date.
            If FechaRevision <> Nothing Then Me.FechaRevision = FechaRevision Else Me.FechaRevision = Date.Today
        End Sub

    End Class

    ''' <summary>
    ''' Source and target revision ids for CopiarEvaluacionDetalle; the constructor's first argument
    ''' is stored in IDEvaluacionRevCopia.
    ''' </summary>
    <Serializable()> Public Class dataCopiarEvaluacionDetalle
        Public IDEvaluacionRevCopia As Integer
        Public IDEvaluacionRevNew As Integer

        Public Sub New(ByVal IDEvaluacionRevOLD As Integer, ByVal IDEvaluacionRevNew As Integer)
            IDEvaluacionRevCopia = IDEvaluacionRevOLD
            Me.IDEvaluacionRevNew = IDEvaluacionRevNew
        End Sub

    End Class

    ''' <summary>
    ''' The origin keys name the section/trade whose latest revision is copied; the base-class keys
    ''' name the target that receives the new revision.
    ''' </summary>
    <Serializable()> Public Class dataCopiarRevision
        Inherits dataDatosSeccionOficio
        Public IDEmpresaOrigen As String
        Public IDSeccionOrigen As String
        Public IDOficioOrigen As String
        Public NumRev As Integer

        Public Sub New(ByVal IDEmpresaOrigen As String, ByVal IDSeccionOrigen As String, ByVal IDOficioOrigen As String, _
                ByVal IDEmpresa As String, ByVal IDSeccion As String, ByVal IDOficio As String, ByVal NumRev As Integer)
            MyBase.New(IDEmpresa, IDSeccion, IDOficio, 0)
            Me.IDEmpresaOrigen = IDEmpresaOrigen
            Me.IDSeccionOrigen = IDSeccionOrigen
            Me.IDOficioOrigen = IDOficioOrigen
            Me.NumRev = NumRev
        End Sub

    End Class

    ''' <summary>
    ''' Target revision id plus the rows that NuevoDetalle turns into new detail records; dtDetalle
    ''' may be Nothing or empty.
    ''' </summary>
    <Serializable()> Public Class dataNuevoDetalle
        Public IDEvaluacionRev As Integer
        Public dtDetalle As DataTable

        Public Sub New(ByVal IDEvaluacionRev As Integer, ByVal dtEvalDetalle As DataTable)
            Me.IDEvaluacionRev = IDEvaluacionRev
            Me.dtDetalle = dtEvalDetalle
        End Sub

    End Class

    ''' <summary>
    ''' Detail ids to update. Leaving FechaCierre empty (first constructor) reopens them by clearing
    ''' FechaReal; giving a date closes them with that date.
    ''' </summary>
    <Serializable()> Public Class dataAbrirCerrarEvaluaciones
        Public IDEvaluacionDetalle() As String
        Public FechaCierre As Date?

        Public Sub New(ByVal IDEvaluacionDetalle() As String)
            Me.IDEvaluacionDetalle = IDEvaluacionDetalle
        End Sub

        Public Sub New(ByVal IDEvaluacionDetalle() As String, ByVal FechaCierre As Date)
            Me.IDEvaluacionDetalle = IDEvaluacionDetalle
            Me.FechaCierre = FechaCierre
        End Sub
    End Class

    ''' <summary>
    ''' Rows that identify revisions by IDEvaluacionRev; an empty FechaAprobacion unlocks them, and
    ''' a date approves and locks them.
    ''' </summary>
    <Serializable()> Public Class dataProtegerDesprotegerRevision
        Public Datos As DataTable
        Public FechaAprobacion As Date?

        Public Sub New(ByVal Datos As DataTable)
            Me.Datos = Datos
        End Sub

        Public Sub New(ByVal Datos As DataTable, ByVal FechaAprobacion As Date)
            Me.Datos = Datos
            Me.FechaAprobacion = FechaAprobacion
        End Sub
    End Class

    ''' <summary>
    ''' Identifies a section/trade by company, section and trade ids, plus the revision id that
    ''' MarcarComoEvaluado stores as the latest.
    ''' </summary>
    <Serializable()> Public Class dataDatosSeccionOficio
        Public IDEmpresa As String
        Public IDSeccion As String
        Public IDOficio As String
        Public IDEvalRev As Integer

        Public Sub New(ByVal IDEmpresa As String, ByVal IDSeccion As String, ByVal IDOficio As String, ByVal IDEvalRev As Integer)
            Me.IDEmpresa = IDEmpresa
            Me.IDSeccion = IDSeccion
            Me.IDOficio = IDOficio
            Me.IDEvalRev = IDEvalRev
        End Sub
    End Class

#End Region

#Region "Funciones:"

    ''' <summary>
    ''' Points the section/trade at the given revision and flags it as evaluated. Rows(0) assumes
    ''' the primary-key lookup found a row. The row is reloaded here instead of reusing the one
    ''' NuevaRevision saved.
    ''' </summary>
    <Task()> Public Shared Sub MarcarComoEvaluado(ByVal data As dataDatosSeccionOficio, ByVal services As ServiceProvider)
        Dim bo As New RHSeccionOficio
        Dim dtSecOfic As DataTable = bo.SelOnPrimaryKey(data.IDEmpresa, data.IDSeccion, data.IDOficio)
        dtSecOfic.Rows(0)("IDEvalRevUltima") = data.IDEvalRev
        dtSecOfic.Rows(0)("Evaluado") = True
        bo.Update(dtSecOfic)
    End Sub

    ''' <summary>
    ''' Deletes every RHEvaluacionOficioRevision row of the section/trade. Len of Nothing is 0, so a
    ''' missing key skips the whole operation. The IDEvalRevUltima pointer in RHSeccionOficio is not
    ''' touched here.
    ''' </summary>
    <Task()> Public Shared Sub BorrarEvaluacion(ByVal data As dataBorrarEvaluacion, ByVal services As ServiceProvider)

        If Len(data.IDEmpresa) > 0 AndAlso Len(data.IDSeccion) > 0 AndAlso Len(data.IDOficio) > 0 Then
            Dim dtEvaluacion As DataTable
            Dim fEvOfRev As New Filter
            fEvOfRev.Add(New StringFilterItem("IDEmpresa", FilterOperator.Equal, data.IDEmpresa))
            fEvOfRev.Add(New StringFilterItem("IDSeccion", FilterOperator.Equal, data.IDSeccion))
            fEvOfRev.Add(New StringFilterItem("IDOficio", FilterOperator.Equal, data.IDOficio))

            Dim bo As New RHEvaluacionOficioRevision
            dtEvaluacion = bo.Filter(fEvOfRev)

            If dtEvaluacion IsNot Nothing AndAlso dtEvaluacion.Rows.Count > 0 Then
                bo.Delete(dtEvaluacion)
            End If
        End If
    End Sub

#Region "Nueva Revisión"

#Region "Nueva Revisión en Plantillas"

    ''' <summary>
    ''' Builds and saves the next revision row for the section/trade and returns it, or returns
    ''' Nothing when a key is empty. On success data.IDEvalRev holds the new id. It saves the
    ''' section/trade row, the revision and any copied details, but not data.Detalle, which
    ''' CrearNuevaRevision adds afterwards.
    ''' </summary>
    <Task()> Public Shared Function NuevaRevision(ByVal data As dataAddRevisionEvaluacion, ByVal services As ServiceProvider) As DataTable

        If Length(data.IDEmpresa) <> 0 AndAlso Length(data.IDSeccion) <> 0 AndAlso Length(data.IDOficio) <> 0 Then
            'Se comprueba si en la Seccion/Oficio existe alguna Evaluacion de Riesgos
            Dim dr As DataRow = New RHSeccionOficio().GetItemRow(data.IDEmpresa, data.IDSeccion, data.IDOficio)
            Dim dtTrabajadores, dtRevNueva, dtEvRev As DataTable
            dtTrabajadores = Nothing
            ' -1 marks that no revision id has been obtained yet.
            Dim IDEvalRevUltima As Integer = -1

            'Buscamos la última Revisión de la Evaluación de Riesgos en el Oficio/Sección
            Dim fEvRev As New Filter
            ' IDEvalRevUltima selects the latest revision. When no row matches, the section/trade
            ' counts as never evaluated and the else branch creates revision 1.
            fEvRev.Add(New StringFilterItem("IDEvaluacionRev", dr.Item("IDEvalRevUltima")))
            dtEvRev = New RHEvaluacionOficioRevision().Filter(fEvRev)
            If dtEvRev IsNot Nothing AndAlso dtEvRev.Rows.Count > 0 Then
                'Hay Evaluacion en el Oficio/Seccion

                'Montamos un DataTable para insertar la nueva evaluacion
                dtRevNueva = dtEvRev.Clone()
                ' The new row is a copy of the latest revision with its id, date, number and state
                ' replaced below.
                Dim drNuevaRev As DataRow = dtRevNueva.NewRow
                Dim dc As DataColumn

                For Each dc In dtEvRev.Columns
                    ' Option Compare Text makes these name comparisons case-insensitive.
                    ' FechaAprobacion stays unset, so the new revision starts unapproved even when
                    ' the old one was locked.
                    If dc.ColumnName <> "IDEvaluacionRev" And dc.ColumnName <> "FechaAprobacion" Then
                        drNuevaRev(dc.ColumnName) = dtEvRev.Rows(0)(dc.ColumnName)
                    End If
                Next

                ' The new revision gets a fresh id from AdminData rather than the copied one.
                IDEvalRevUltima = AdminData.GetAutoNumeric()
                drNuevaRev("IDEvaluacionRev") = IDEvalRevUltima

                If data.FechaRevision <> Nothing Then
                    drNuevaRev("FechaRevision") = data.FechaRevision
                Else
                    drNuevaRev("FechaRevision") = Date.Today
                End If

                ' Numbering continues from the previous revision: if that one was NumRev 3, this
                ' row gets 4.
                drNuevaRev("NumRev") = dtEvRev.Rows(0).Item("NumRev") + 1
                ' The new revision always starts editable, whatever state the previous one had.
                drNuevaRev("Estado") = enumModificable.Modificable

                dtRevNueva.Rows.Add(drNuevaRev)


                ' Prior risk rows are carried over only for the Evaluacion origin; with Plantilla
                ' the caller's Detalle alone supplies them.
                If data.OrigenRevision = dataAddRevisionEvaluacion.enumOrigenRevision.Evaluacion Then
                    'Una vez creada la Nueva Revisión, copiamos los Riesgos de la Última Revisión encontrada
                    'a la evaluación de Riesgos del Oficio/Sección
                    Dim dtEvRevNuevos As New dataCopiarEvaluacionDetalle(dtEvRev.Rows(0).Item("IDEvaluacionRev"), drNuevaRev("IDEvaluacionRev"))
                    ' CopiarEvaluacionDetalle returns Nothing when the previous revision had no
                    ' detail rows; the save step below checks for that.
                    dtTrabajadores = ProcessServer.ExecuteTask(Of dataCopiarEvaluacionDetalle, DataTable)(AddressOf CopiarEvaluacionDetalle, dtEvRevNuevos, services)
                End If
            Else
                'No hay Evaluacion en el Oficio/Seccion
                dtRevNueva = ProcessServer.ExecuteTask(Of dataAddRevisionEvaluacion, DataTable)(AddressOf PrimeraRevision, data, services)
                ' Takes the id carried by the row that PrimeraRevision built; PrimeraRevision does
                ' not set this column itself.
                IDEvalRevUltima = dtRevNueva.Rows(0).Item("IDEvaluacionRev")

            End If

            ' Both branches replace the -1 start value, so this guard skips the save only if the
            ' id came back as -1.
            If IDEvalRevUltima <> -1 Then
                'Si tenemos el ID de la primera revisión es que se ha creado correctamente:
                data.IDEvalRev = IDEvalRevUltima
                dr.Item("IDEvalRevUltima") = IDEvalRevUltima
                ' Saves the pointer first, then the revision, then the copied details; when called
                ' from CrearNuevaRevision, all three run inside its transaction.
                BusinessHelper.UpdateTable(dr.Table)
                BusinessHelper.UpdateTable(dtRevNueva)

                If dtTrabajadores IsNot Nothing Then BusinessHelper.UpdateTable(dtTrabajadores)

                Return dtRevNueva
            End If

        End If

        Return Nothing

    End Function

    ''' <summary>
    ''' Duplicates every detail row of one revision under another. Each copy keeps all columns
    ''' except for a fresh IDEvaluacionDetalle and the target IDEvaluacionRev. Returns the table
    ''' unsaved, or Nothing if the source revision had no rows.
    ''' </summary>
    <Task()> Public Shared Function CopiarEvaluacionDetalle(ByVal data As dataCopiarEvaluacionDetalle, ByVal services As ServiceProvider) As DataTable
        'Copia desde una evaluación ya existente, hacia una nueva

        Dim dtDetOrig As DataTable = New RHEvaluacionOficioDetalle().Filter(New NumberFilterItem("IDEvaluacionRev", data.IDEvaluacionRevCopia))
        If dtDetOrig IsNot Nothing AndAlso dtDetOrig.Rows.Count > 0 Then
            Dim dtDetNuevo As DataTable = dtDetOrig.Clone
            For Each drOriginal As DataRow In dtDetOrig.Rows
                'Copiamos al datatable de los detalles de las nueva revisión
                Dim drNuevoDet As DataRow = dtDetNuevo.NewRow
                For Each dc As DataColumn In dtDetOrig.Columns
                    If dc.ColumnName <> "IDEvaluacionDetalle" And dc.ColumnName <> "IDEvaluacionRev" Then
                        drNuevoDet(dc.ColumnName) = drOriginal(dc.ColumnName)
                    End If
                Next

                ' Each copied line needs its own new key, so AdminData is called once per row.
                drNuevoDet("IDEvaluacionDetalle") = AdminData.GetAutoNumeric()
                drNuevoDet("IDEvaluacionRev") = data.IDEvaluacionRevNew

                dtDetNuevo.Rows.Add(drNuevoDet)
            Next

            Return dtDetNuevo
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Builds, but does not save, the row for revision 1 of a section/trade. Author and description
    ''' are set only when non-empty; otherwise the AddNewForm defaults remain.
    ''' </summary>
    <Task()> Public Shared Function PrimeraRevision(ByVal data As dataAddRevisionEvaluacion, ByVal services As ServiceProvider) As DataTable
        'Crea la Primera Revisión de la Evaluación de Riesgos en una Oficio/Sección que no tiene evaluacion

        'Revision
        Dim dtRev As DataTable = New RHEvaluacionOficioRevision().AddNewForm
        dtRev.Rows(0)("IDEmpresa") = data.IDEmpresa
        dtRev.Rows(0)("IDSeccion") = data.IDSeccion
        dtRev.Rows(0)("IDOficio") = data.IDOficio
        dtRev.Rows(0)("FechaRevision") = data.FechaRevision
        dtRev.Rows(0)("NumRev") = 1
        dtRev.Rows(0)("Estado") = enumModificable.Modificable

        If Length(data.IDOperarioAutor) > 0 Then dtRev.Rows(0)("IDOperarioAutor") = data.IDOperarioAutor
        If Length(data.DescRev) > 0 Then dtRev.Rows(0)("DescRev") = data.DescRev

        'La Creacion de los detalles se hace en la rutina "CrearNuevaRevision"
        Return dtRev

    End Function

    ''' <summary>
    ''' Runs the whole creation in one transaction: NuevaRevision saves the revision, NuevoDetalle
    ''' adds data.Detalle under the new id, and MarcarComoEvaluado updates the section/trade. Any
    ''' exception rolls back and is rethrown.
    ''' </summary>
    <Task()> Public Shared Sub CrearNuevaRevision(ByVal data As dataAddRevisionEvaluacion, ByVal services As ServiceProvider)

        Try
            ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)
            Dim dt As DataTable = ProcessServer.ExecuteTask(Of dataAddRevisionEvaluacion, DataTable)(AddressOf NuevaRevision, data, services)
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                Dim dtEvRevDet As DataTable
                ' The new revision id comes from the returned row, the same value NuevaRevision
                ' also placed in data.IDEvalRev.
                Dim NewDetalle As New dataNuevoDetalle(dt.Rows(0).Item("IDEvaluacionRev"), data.Detalle)
                dtEvRevDet = ProcessServer.ExecuteTask(Of dataNuevoDetalle, DataTable)(AddressOf NuevoDetalle, NewDetalle, services)
                BusinessHelper.UpdateTable(dtEvRevDet)

                'Modificamos el campo "Evaluado" de la tabla de Oficio/Section para indicar que ha sido evaluado:
                ProcessServer.ExecuteTask(Of dataDatosSeccionOficio)(AddressOf MarcarComoEvaluado, data, services)
                ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.CommitTransaction, False, services)
            End If
        Catch ex As Exception
            ' The rollback also undoes the rows that NuevaRevision had already saved.
            ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.RollbackTransaction, False, services)
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Copies the latest revision of one section/trade into a new revision of the target.
    ''' DatosUltimaRevision gathers the data and CrearNuevaRevision saves it, so the copy gets the
    ''' target's next NumRev.
    ''' </summary>
    <Task()> Public Shared Sub CopiarRevision(ByVal data As dataCopiarRevision, ByVal services As ServiceProvider)

        Dim dtRevNueva As dataAddRevisionEvaluacion = ProcessServer.ExecuteTask(Of dataCopiarRevision, dataAddRevisionEvaluacion)(AddressOf DatosUltimaRevision, data, services)
        'Creamos una nueva revision con los datos de la Original
        ProcessServer.ExecuteTask(Of dataAddRevisionEvaluacion)(AddressOf CrearNuevaRevision, dtRevNueva, services)

    End Sub

    ''' <summary>
    ''' Prepares creation data for the target keys, dated today, taking author, description and
    ''' detail rows from the origin's latest revision. If the origin has no row or a null pointer,
    ''' the id stays 0 and both lookups below use 0.
    ''' </summary>
    <Task()> Public Shared Function DatosUltimaRevision(ByVal data As dataCopiarRevision, ByVal services As ServiceProvider) As dataAddRevisionEvaluacion
        'Devuelve los datos para la creación de una Nueva Revisión cogiendo los datos de la última Revisión de un Oficio/Seccion concreto

        Dim dtRevNueva As New dataAddRevisionEvaluacion(data.IDEmpresa, data.IDSeccion, data.IDOficio, Date.Today)
        Dim dtSeccioOficioOrigen As DataTable = New RHSeccionOficio().SelOnPrimaryKey(data.IDEmpresaOrigen, data.IDSeccionOrigen, data.IDOficioOrigen)
        Dim IDEvpritaTecrigen As Integer
        Dim dtEvaluacionOficioRevisionOrigen As DataTable

        If dtSeccioOficioOrigen IsNot Nothing AndAlso dtSeccioOficioOrigen.Rows.Count > 0 Then
            'Primero buscamos la última revisión de la evaluación de Riesgos
            If Not IsDBNull(dtSeccioOficioOrigen.Rows(0)("IDEvalRevUltima")) Then IDEvpritaTecrigen = dtSeccioOficioOrigen.Rows(0)("IDEvalRevUltima")
        End If

        'Obtenemos los datos del Operario Autor de la última revisión de la evaluación de Riesgos
        dtEvaluacionOficioRevisionOrigen = New RHEvaluacionOficioRevision().SelOnPrimaryKey(IDEvpritaTecrigen)
        If dtEvaluacionOficioRevisionOrigen IsNot Nothing AndAlso dtEvaluacionOficioRevisionOrigen.Rows.Count > 0 Then
            ' Concatenating String.Empty turns the column value into a string for these string
            ' fields.
            dtRevNueva.IDOperarioAutor = dtEvaluacionOficioRevisionOrigen.Rows(0)("IDOperarioAutor") & String.Empty
            dtRevNueva.DescRev = dtEvaluacionOficioRevisionOrigen.Rows(0)("DescRev") & String.Empty
        End If

        ' These rows keep their old ids. NuevoDetalle gives each one a new IDEvaluacionDetalle.
        ' As with a template, they replace the target's previous risks instead of joining them.
        dtRevNueva.Detalle = New RHEvaluacionOficioDetalle().Filter(New NumberFilterItem("IDEvaluacionRev", IDEvpritaTecrigen))
        dtRevNueva.OrigenRevision = dataAddRevisionEvaluacion.enumOrigenRevision.Plantilla

        Return dtRevNueva
    End Function

    ''' <summary>
    ''' Maps input rows onto new detail records for a revision by copying a fixed set of columns,
    ''' and gives each record a fresh IDEvaluacionDetalle. Input with no rows leaves the table as
    ''' AddNew returned it. Nothing is saved here.
    ''' </summary>
    <Task()> Public Shared Function NuevoDetalle(ByVal data As dataNuevoDetalle, ByVal services As ServiceProvider) As DataTable
        Dim dtDET As DataTable = New RHEvaluacionOficioDetalle().AddNew
        If Not data.dtDetalle Is Nothing AndAlso data.dtDetalle.Rows.Count > 0 Then

            For Each drDatos As DataRow In data.dtDetalle.Rows
                Dim dr As DataRow = dtDET.NewRow

                dr("IDEvaluacionDetalle") = AdminData.GetAutoNumeric()
                dr("IDEvaluacionRev") = data.IDEvaluacionRev
                dr("Descripcion") = drDatos("Descripcion")
                dr("IDRiesgo") = drDatos("IDRiesgo")
                dr("IDProbabilidad") = drDatos("IDProbabilidad")
                dr("IDConsecuencia") = drDatos("IDConsecuencia")
                dr("IDEvaluacion") = drDatos("IDEvaluacion")
                dr("IDAccion") = drDatos("IDAccion")
                dr("DescAccion") = drDatos("DescAccion")
                ' Input taken from a revision under review carries IDPlantDetOriginal, which takes
                ' priority over IDPlantillaDetalle as the template link.
                If data.dtDetalle.Columns.Contains("IDPlantDetOriginal") Then
                    'Se trata de revisar los valores ya revisados
                    dr("IDPlantillaDetalle") = drDatos("IDPlantDetOriginal")
                Else
                    dr("IDPlantillaDetalle") = drDatos("IDPlantillaDetalle")
                End If
                ' These columns are optional in the input; when one is absent, the new row keeps
                ' its default for it.
                If data.dtDetalle.Columns.Contains("FechaPrevista") Then dr("FechaPrevista") = drDatos("FechaPrevista")
                If data.dtDetalle.Columns.Contains("FechaReal") Then dr("FechaReal") = drDatos("FechaReal")
                If data.dtDetalle.Columns.Contains("TipoRevision") Then dr("TipoRevision") = drDatos("TipoRevision")

                dtDET.Rows.Add(dr)

            Next

        End If

        Return dtDET

    End Function

#End Region

#End Region

    ''' <summary>
    ''' Closes or reopens detail lines by setting or clearing FechaReal on every row whose id is in
    ''' the list, then saves them together. An empty id array does nothing.
    ''' </summary>
    <Task()> Public Shared Sub AbrirCerrarEvaluaciones(ByVal data As dataAbrirCerrarEvaluaciones, ByVal services As ServiceProvider)
        If data.IDEvaluacionDetalle.Length > 0 Then
            'Mandamos a ejecutar la actualizacion de las evaluaciones.

            Dim fDetEval As New Filter
            ' The ids arrive as strings but are filtered as numeric values.
            fDetEval.Add(New InListFilterItem("IDEvaluacionDetalle", data.IDEvaluacionDetalle, FilterType.Numeric))

            Dim dtDetEval As DataTable
            dtDetEval = New RHEvaluacionOficioDetalle().Filter(fDetEval)
            Dim dr As DataRow
            If dtDetEval IsNot Nothing AndAlso dtDetEval.Rows.Count > 0 Then
                Dim aRows() As DataRow
                aRows = dtDetEval.Select()

                Dim i As Integer
                For i = 0 To aRows.Length - 1
                    dr = aRows(i)

                    ' A FechaCierre with no value means reopen, so FechaReal is cleared with
                    ' DBNull.
                    If Not data.FechaCierre.HasValue Then
                        dr("FechaReal") = DBNull.Value
                    Else
                        dr("FechaReal") = data.FechaCierre
                    End If
                Next

                BusinessHelper.UpdateTable(dtDetEval)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Locks or unlocks each listed revision. With a date it sets FechaAprobacion and makes Estado
    ''' NoModificable; without one it clears the date and makes Estado Modificable. Only the
    ''' IDEvaluacionRev column of Datos is read.
    ''' </summary>
    <Task()> Public Shared Sub ProtegerDesprotegerRevision(ByVal data As dataProtegerDesprotegerRevision, ByVal services As ServiceProvider)
        'Mandamos a ejecutar la actualizacion de las evaluaciones.
        If data.Datos IsNot Nothing AndAlso data.Datos.Rows.Count > 0 Then
            Dim dr, drOriginal As DataRow
            Dim bo As New RHEvaluacionOficioRevision
            For Each dr In data.Datos.Rows
                drOriginal = bo.GetItemRow(dr("IDEvaluacionRev"))
                If Not data.FechaAprobacion.HasValue Then
                    'Quitamos el bloqueo: FechaAprovacion
                    drOriginal("Estado") = enumModificable.Modificable
                    drOriginal("FechaAprobacion") = DBNull.Value
                Else
                    'Bloqueamos el documento
                    drOriginal("FechaAprobacion") = data.FechaAprobacion
                    drOriginal("Estado") = enumModificable.NoModificable
                End If

                ' Each revision is saved as soon as it is changed, one at a time; this method
                ' opens no transaction.
                bo.Update(drOriginal.Table)
            Next

        End If

    End Sub


#End Region

#End Region


End Class
End Namespace
