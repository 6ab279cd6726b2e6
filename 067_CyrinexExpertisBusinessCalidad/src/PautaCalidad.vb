' Maintains quality guidelines stored in the entity "tbPautaCalidad" and builds reports from them.
' The class registers tasks with the base helper's delete, validate and update pipelines. On save
' it fills a missing IDPauta, makes Seguridad and Significativa exclusive, and renumbers Secuencia
' within an article and route operation. On delete it closes the gap left in Secuencia. Shared
' tasks copy guidelines with their variable rows to another article, apply sequence edits from a
' grid, and assemble a multilevel control plan: fPrepararDtPlanControl shapes one table,
' GetArticulosEnPlanControl lists the articles, and fInsertarPautaLineas appends their lines
' through one infoPautaDatos object they all mutate.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum


''' <summary>
''' Every New PautaCalidad() works on cnEntidad, so each Filter call on a fresh instance below
''' queries the guideline table.
''' </summary>
Public Class PautaCalidad
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbPautaCalidad"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    'función que creo automáticamente el asistente para poner y cambiar las secuencias cuando elimino una pauta
    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Process)
        ' The base delete tasks are registered first; the renumbering task is added after them.
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf ActualizarSecuenciasDel)
    End Sub
    <Task()>
    Public Shared Sub ActualizarSecuenciasDel(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Renumbers the guidelines of the same IDArticulo and IDRutaOp whose Secuencia is
        ' above the removed one. In ascending order they take the removed row's Secuencia and
        ' then steps of 10; e.g. removing 30 with 40 and 50 left gives them 30 and 40.
        ' Guidelines below the removed value are not touched.
        Dim dt As DataTable
        ' The filter is scoped to the same article and route operation. GreaterThan leaves out the
        ' deleted row and every row below it, so only guidelines after it are moved.
        Dim f As New Filter
        f.Add("IDArticulo", FilterOperator.Equal, data.Item("IDArticulo"))
        f.Add("IDRutaOp", FilterOperator.Equal, data.Item("IDRutaOp"))
        f.Add("Secuencia", FilterOperator.GreaterThan, data.Item("Secuencia"))

        dt = New PautaCalidad().Filter(f)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            ' The counter starts at the deleted row's own number, so the first later guideline
            ' takes over the freed slot.
            Dim Secuencia As Integer = data!Secuencia
            Dim dr As DataRow
            ' An empty filter with sort "Secuencia" returns every loaded row in ascending order.
            ' That order decides which guideline receives which new number.
            Dim drArray() As DataRow = dt.Select("", "Secuencia")
            Dim i As Integer
            For i = 0 To drArray.Length - 1
                dr = drArray(i)
                If dr!Secuencia = data!Secuencia AndAlso dr!IDPauta <> data!IDPauta Then
                    dr!Secuencia = Secuencia + 10
                End If
                dr!Secuencia = Secuencia
                Secuencia += 10
            Next
            ' All renumbered rows are written back in one call after the loop.
            UpdateTable(dt)
        End If
    End Sub


    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarSecuencia)
    End Sub
    <Task()>
    Public Shared Sub ValidarSecuencia(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only edited rows are checked, and a null Secuencia is accepted. New rows are not checked
        ' by this task.
        If data.RowState = DataRowState.Modified Then
            If Not data.IsNull("Secuencia") Then
                ' Zero or any negative number raises the error against the Secuencia field.
                If data!Secuencia <= 0 Then
                    ApplicationService.GenerateError("La | no es válida", "Secuencia")
                End If
            End If
        End If
    End Sub


    'función que creo automáticamente el asistente para poner y cambiar las secuencias
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        ' The ID is filled first so that the later tasks, including the renumbering that compares
        ' IDPauta, always see a key.
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarPropiedades)
        updateProcess.AddTask(Of DataRow)(AddressOf Comunes.UpdateEntityRow)
        updateProcess.AddTask(Of DataRow)(AddressOf Comunes.MarcarComoActualizado)
        ' Renumbering runs last, after the row has gone through UpdateEntityRow and been marked as
        ' updated.
        updateProcess.AddTask(Of DataRow)(AddressOf ActualizarSecuencias)
    End Sub
    <Task()>
    Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added _
           Or data.RowState = DataRowState.Modified Then
            ' Length is 0 for an empty or null key, so both cases get a new number from
            ' AdminData.GetAutoNumeric. This also applies to modified rows whose key was cleared.
            If Length(data("IDPauta")) = 0 Then
                data("IDPauta") = AdminData.GetAutoNumeric()
            End If
        End If
    End Sub

    <Task()>
    Public Shared Sub AsignarPropiedades(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Modified Then
            ' Nz makes a null original value count as off. When Seguridad has just been switched
            ' on while Significativa is set, Significativa is cleared. Example: Seguridad
            ' False→True with Significativa True leaves Seguridad True and Significativa False.
            If Not Nz(data("Seguridad", DataRowVersion.Original), Nothing) AndAlso data("Seguridad", DataRowVersion.Current) AndAlso data("Significativa") Then
                data("Significativa") = False
            Else
                ' This branch is the mirror case and runs only when the first did not fire. If
                ' both flags are switched on in the same edit, Seguridad wins and Significativa is
                ' cleared.
                If Not Nz(data("Significativa", DataRowVersion.Original), Nothing) AndAlso data("Significativa", DataRowVersion.Current) AndAlso data("Seguridad") Then
                    data("Seguridad") = False
                End If
            End If
            ' A Seguridad value that is on and differs from its original, as judged by AreEquals,
            ' also switches PlanControl on. The non-short-circuit And evaluates both sides.
            If data("Seguridad") And Not AreEquals(data, "Seguridad") Then
                data!PlanControl = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Works like ActualizarSecuenciasDel, but GreaterThanOrEqual includes rows already holding the
    ''' saved row's number. Rows at that value and above are packed into steps of 10 starting from
    ''' it. Example: saving with Secuencia 20 while rows hold 20, 20 and 30 gives them 20, 30 and 40
    ''' in sorted order. Which of two equal rows keeps 20 depends on their order in the sorted
    ''' array.
    ''' </summary>
    <Task()>
    Public Shared Sub ActualizarSecuencias(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim dt As DataTable
        Dim f As New Filter
        f.Add("IDArticulo", FilterOperator.Equal, data.Item("IDArticulo"))
        f.Add("IDRutaOp", FilterOperator.Equal, data.Item("IDRutaOp"))
        f.Add("Secuencia", FilterOperator.GreaterThanOrEqual, data.Item("Secuencia"))

        dt = New PautaCalidad().Filter(f)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Dim Secuencia As Integer = data!Secuencia
            Dim dr As DataRow
            Dim drArray() As DataRow = dt.Select("", "Secuencia")
            Dim i As Integer
            For i = 0 To drArray.Length - 1
                dr = drArray(i)
                If dr!Secuencia = data!Secuencia AndAlso dr!IDPauta <> data!IDPauta Then
                    dr!Secuencia = Secuencia + 10
                End If
                dr!Secuencia = Secuencia
                Secuencia += 10
            Next
            ' The shifted rows are persisted together. Rows below the saved number keep their
            ' values.
            UpdateTable(dt)
        End If
    End Sub

    ''' <summary>
    ''' Parameters for CopiarPauta. The route fields are read only when TipoPauta is ControlProceso.
    ''' </summary>
    <System.Serializable()> _
    Public Class DataCopiaPauta
        Public TipoPauta As Integer
        Public ArticuloOrigen, ArticuloDestino, RutaOrigen, RutaDestino As String
        Public RutaOpOrigen, RutaOpDestino As Integer
    End Class
    ''' <summary>
    ''' Copies every guideline header of one article, and for ControlProceso of one route operation,
    ''' to a destination. For each header it also copies its variable rows. It refuses when the
    ''' destination already has guidelines of that type. It returns the table of new headers.
    ''' </summary>
    <Task()>
    Public Shared Function CopiarPauta(ByVal data As DataCopiaPauta, ByVal services As ServiceProvider) As DataTable
        Dim dtPautaDestino As DataTable
        Dim dtPautaFuente As New DataTable

        ' Both article codes are required; otherwise the error at the end of the function is
        ' raised.
        If Length(data.ArticuloOrigen) > 0 AndAlso _
            Length(data.ArticuloDestino) > 0 Then
            Dim FiltroPauta As New Filter

            ' Reception and final-control guidelines are keyed by article and type only.
            ' Process-control guidelines are also keyed by route and operation.
            If (data.TipoPauta = enumTipoPautaCalidad.Recepcion) Or (data.TipoPauta = enumTipoPautaCalidad.ControlFinal) Then
                'filtro para articulo
                FiltroPauta.Add("IDArticulo", FilterOperator.Equal, data.ArticuloOrigen, FilterType.String)
                FiltroPauta.Add("TipoPauta", FilterOperator.Equal, data.TipoPauta, FilterType.Numeric)

                dtPautaFuente = New PautaCalidad().Filter(FiltroPauta)
            ElseIf data.TipoPauta = enumTipoPautaCalidad.ControlProceso Then
                ' A process-control copy needs both routes and both operation numbers. An
                ' operation of 0 or below counts as missing.
                If Length(data.RutaOrigen) = 0 OrElse Length(data.RutaDestino) = 0 OrElse _
               Not data.RutaOpOrigen > 0 OrElse _
               Not data.RutaOpDestino > 0 Then

                    ApplicationService.GenerateError("No hay información suficiente para ejcutar el proceso")
                Else
                    'filtro para articulo
                    FiltroPauta.Add("IDArticulo", FilterOperator.Equal, data.ArticuloOrigen, FilterType.String)
                    FiltroPauta.Add("IDRuta", FilterOperator.Equal, data.RutaOrigen, FilterType.String)
                    FiltroPauta.Add("IDRutaOp", FilterOperator.Equal, data.RutaOpOrigen, FilterType.Numeric)
                    FiltroPauta.Add("TipoPauta", FilterOperator.Equal, data.TipoPauta, FilterType.Numeric)

                    dtPautaFuente = New PautaCalidad().Filter(FiltroPauta)
                End If


            End If

            'Si existe una pauta origen
            If Not dtPautaFuente Is Nothing AndAlso dtPautaFuente.Rows.Count > 0 Then

                'compruebo que el artículo destino tiene pautas
                If (data.TipoPauta = enumTipoPautaCalidad.Recepcion) Or (data.TipoPauta = enumTipoPautaCalidad.ControlFinal) Then

                    ' The same Filter object is cleared and rebuilt with the destination keys, in
                    ' the same shape as the source query.
                    FiltroPauta.Clear()
                    'filtro para articulo
                    FiltroPauta.Add("IDArticulo", data.ArticuloDestino)
                    FiltroPauta.Add("TipoPauta", data.TipoPauta)

                    dtPautaDestino = New PautaCalidad().Filter(FiltroPauta)
                ElseIf data.TipoPauta = enumTipoPautaCalidad.ControlProceso Then
                    FiltroPauta.Clear()
                    'filtro para articulo
                    FiltroPauta.Add("IDArticulo", data.ArticuloDestino)
                    FiltroPauta.Add("IDRuta", data.RutaDestino)
                    FiltroPauta.Add("IDRutaOp", data.RutaOpDestino)
                    FiltroPauta.Add("TipoPauta", data.TipoPauta)

                    dtPautaDestino = New PautaCalidad().Filter(FiltroPauta)
                End If


                'Si ya existe una pauta destino
                If Not dtPautaDestino Is Nothing AndAlso dtPautaDestino.Rows.Count > 0 Then
                    ApplicationService.GenerateError("El artículo de destino ya tiene una lista de pautas. Para copiar otra lista debe eliminar previamente la lista actual.")
                Else

                    Dim PautaVar As New PautaCalidadVariable
                    ' One empty variable table collects the variable rows for all copied headers
                    ' and is saved once after the loop.
                    Dim dtCarPautaDestino As DataTable = PautaVar.AddNew()

                    Dim drPautaCabeceraOrigen, drPautaCabeceraDestino As DataRow
                    For Each drPautaCabeceraOrigen In dtPautaFuente.Select

                        ' dtPautaDestino is the empty result of the destination query, so it
                        ' carries the table's columns. The new headers are added to it.
                        drPautaCabeceraDestino = dtPautaDestino.NewRow()

                        'copio la nueva cabecera
                        For Each column As DataColumn In dtPautaDestino.Columns
                            ' Option Compare Text makes these column-name cases match regardless
                            ' of letter case. Columns not listed, such as TipoPauta and Secuencia,
                            ' are copied unchanged from the source header.
                            Select Case column.ColumnName
                                Case "IDPauta"
                                    drPautaCabeceraDestino.Item("IDPauta") = AdminData.GetAutoNumeric()
                                Case "IDArticulo"
                                    drPautaCabeceraDestino.Item("IDArticulo") = data.ArticuloDestino
                                Case "IDRuta"
                                    ' For reception and final control, IDRuta and IDRutaOp are not
                                    ' assigned and keep the new row's defaults.
                                    If data.TipoPauta = enumTipoPautaCalidad.ControlProceso Then
                                        drPautaCabeceraDestino.Item("IDRuta") = data.RutaDestino
                                    End If
                                Case "IDRutaOp"
                                    If data.TipoPauta = enumTipoPautaCalidad.ControlProceso Then
                                        drPautaCabeceraDestino.Item("IDRutaOp") = data.RutaOpDestino
                                    End If
                                Case Else
                                    drPautaCabeceraDestino.Item(column.ColumnName) = drPautaCabeceraOrigen.Item(column.ColumnName)
                            End Select
                        Next

                        dtPautaDestino.Rows.Add(drPautaCabeceraDestino)

                        'miro si ha de copiar también las variables
                        Dim dtCarPautaOrigen As DataTable = PautaVar.Filter(New FilterItem("IDPauta", FilterOperator.Equal, drPautaCabeceraOrigen.Item("IDPauta")))
                        If Not dtCarPautaOrigen Is Nothing AndAlso dtCarPautaOrigen.Rows.Count > 0 Then
                            If Not dtCarPautaDestino Is Nothing Then
                                Dim dr As DataRow
                                Dim dt As DataTable
                                For Each dr In dtCarPautaOrigen.Select
                                    dt = dtCarPautaDestino
                                    Dim row As DataRow = dt.NewRow

                                    ' Each copied variable gets its own new key and is linked to
                                    ' the new header's IDPauta, so source and copy share no keys.
                                    row.Item("IDPautaCaracteristica") = AdminData.GetAutoNumeric()
                                    row.Item("IDPauta") = drPautaCabeceraDestino.Item("IDPauta")

                                    row.Item("IDVariable") = dr.Item("IDVariable")
                                    row.Item("Valor") = dr.Item("Valor")

                                    dt.Rows.Add(row)
                                    dt = Nothing
                                Next
                            End If
                        End If

                    Next
                    ' Headers are written before the variable rows that refer to them.
                    UpdateTable(dtPautaDestino)
                    UpdateTable(dtCarPautaDestino)
                End If
            Else
                ApplicationService.GenerateError("No hay información suficiente para ejcutar el proceso")
            End If
        Else
            ApplicationService.GenerateError("No hay información suficiente para ejcutar el proceso")
        End If
        Return dtPautaDestino
    End Function

    ''' <summary>
    ''' Input for Secuenciar, which reads DtNew and Delete, and for ObtenerArticuloReferencia, which
    ''' reads TipoPauta and Articulo.
    ''' </summary>
    <System.Serializable()> _
    Public Class DataPauta
        Public TipoPauta As Integer
        Public Articulo As String
        Public DtNew As DataTable
        Public Delete As Boolean
    End Class

    'recibe el dataset con las secuencias nuevas y las asigna para cada articulo y tipo de pauta
    <Task()>
    Public Shared Function Secuenciar(ByVal data As DataPauta, ByVal services As ServiceProvider) As DataTable
        Dim dtSec As DataTable
        Dim f As New Filter
        If Not data.DtNew Is Nothing AndAlso _
        data.DtNew.Rows.Count > 0 Then
            Dim drDel, dr As DataRow
            Dim dtEvaluap As DataTable = data.DtNew.Copy
            ' Rows are visited grouped by type, article, route and operation. For each group the
            ' filter below is rebuilt from the current row.
            Dim drArray() As DataRow = data.DtNew.Select("", "TipoPauta,IDArticulo,IDRuta,IDRutaOp")
            Dim i, count As Integer
            Dim TipoPauta As Object
            For i = 0 To drArray.Length - 1
                dr = drArray(i)
                f.Clear()
                TipoPauta = dr!TipoPauta
                ' The grouping keys depend on the guideline type, mirroring CopiarPauta: article
                ' and type, plus route and operation for process control.
                If TipoPauta = enumTipoPautaCalidad.Recepcion _
                OrElse TipoPauta = enumTipoPautaCalidad.ControlFinal Then
                    f.Add(New StringFilterItem("IDArticulo", FilterOperator.Equal, dr!IDArticulo))
                    f.Add(New NumberFilterItem("TipoPauta", FilterOperator.Equal, dr!TipoPauta))
                ElseIf TipoPauta = enumTipoPautaCalidad.ControlProceso Then
                    f.Add(New StringFilterItem("IDArticulo", FilterOperator.Equal, dr!IDArticulo))
                    f.Add(New StringFilterItem("IDRuta", FilterOperator.Equal, dr!IDRuta))
                    f.Add(New NumberFilterItem("IDRutaOp", FilterOperator.Equal, dr!IDRutaOp))
                    f.Add(New NumberFilterItem("TipoPauta", FilterOperator.Equal, dr!TipoPauta))
                End If

                Dim dr_enc() As DataRow = data.DtNew.Select(f.Compose(New AdoFilterComposer))
                count += dr_enc.Length

                ' The store is queried only when the filter received items. The group is ordered
                ' by Secuencia, with IDPauta breaking ties.
                If Length(f) > 0 Then
                    dtSec = New PautaCalidad().Filter(f, "Secuencia,IDPauta")
                End If

                Dim Secuencia As Integer = 0
                If Not dtSec Is Nothing AndAlso dtSec.Rows.Count > 0 Then
                    Dim drSec As DataRow
                    ' Each edited row from the copy of DtNew is applied to the loaded group in
                    ' turn. The counter restarts at 0 for each one.
                    For Each drDel In dtEvaluap.Select
                        Secuencia = 0
                        Dim aArray() As DataRow
                        If Not data.Delete Then
                            ' Builds an ADO expression such as "Secuencia=20 AND IDPauta<>7" to
                            ' find another guideline already holding the requested number.
                            aArray = dtSec.Select("Secuencia=" & drDel!Value & " AND IDPauta<>" & drDel!IDPauta)
                            If aArray.Length > 0 Then
                                ' When such a guideline exists, it receives the edited row's old
                                ' number, so the two swap. Example: moving a guideline from 30 to
                                ' 20 gives the one at 20 the value 30.
                                aArray(0)!Secuencia = drDel!OriginalValue
                            Else
                                ' With no collision, the whole group is renumbered 10, 20, 30… in
                                ' its current Secuencia order.
                                For Each drSec In dtSec.Select("", "Secuencia")
                                    Secuencia += 1
                                    drSec!Secuencia = 10 * Secuencia
                                Next
                            End If
                        Else
                            ' On delete the group is renumbered 10, 20, 30… in the order the rows
                            ' were loaded, which is Secuencia then IDPauta.
                            For Each drSec In dtSec.Rows
                                Secuencia += 1
                                drSec!Secuencia = 10 * Secuencia
                            Next
                        End If
                    Next
                End If
            Next
        End If
        Return dtSec
    End Function

#Region " Metodos relacionados con operaciones "

    ''' <summary>
    ''' Returns the distinct reference codes for an article from the view "vFrmArticuloReferencia".
    ''' Reception lists supplier references; process and final control list customer references.
    ''' </summary>
    <Task()>
    Public Shared Function ObtenerArticuloReferencia(ByVal data As DataPauta, ByVal services As ServiceProvider) As DataTable

        Dim strCamposShift As String
        Dim FilterArticuloRef As Filter
        Dim dtComponente As DataTable
        Dim objListOpe As New DataEngine

        Select Case data.TipoPauta
            Case enumTipoPautaCalidad.Recepcion
                strCamposShift = "DISTINCT IDProveedor,DescProveedor,RefProveedor"
            Case enumTipoPautaCalidad.ControlProceso, enumTipoPautaCalidad.ControlFinal
                strCamposShift = "DISTINCT IDCliente,DescCliente,RefCliente"
        End Select

        ' Any other TipoPauta leaves the column list empty, so no query runs and Nothing is
        ' returned.
        If Length(strCamposShift) > 0 Then

            FilterArticuloRef = New Filter
            FilterArticuloRef.Add(New StringFilterItem("IDArticulo", data.Articulo))

            dtComponente = objListOpe.Filter("vFrmArticuloReferencia", FilterArticuloRef, strCamposShift)

        End If
        Return dtComponente

    End Function
#Region "Planes de control multinivel"

    ''' <summary>
    ''' Returns the articles that appear in the control plan of strArticulo. Each component of its
    ''' principal structure that has any guideline gets a row, and the article itself is added last.
    ''' Example: A with guidelines and components B (with guidelines) and C (without) yields B then
    ''' A. The TipoPauta column is created but never filled.
    ''' </summary>
    <Task()>
    Public Shared Function GetArticulosEnPlanControl(ByVal strArticulo As String, ByVal services As ServiceProvider) As DataTable

        Dim dtPlanControlArticulos, dtArticuloEstructuras, dtArtComponente As DataTable
        Dim FiltroAEst As Filter
        Dim strEstructura As String
        Dim ArticuloMaestro As New Negocio.Articulo
        dtPlanControlArticulos = New DataTable
        Dim ArticuloEstructura As New Negocio.ArticuloEstructura
        FiltroAEst = New Filter
        Dim blnFab, blnProv, blnMDP As Boolean

        Try
            dtPlanControlArticulos.Columns.Add("IDArticulo", GetType(String))
            dtPlanControlArticulos.Columns.Add("TipoPauta", GetType(Integer))

            'miro si existen pautas para el artículo
            Dim infoPauta As New infoPautaDatos
            infoPauta.IdArticulo = strArticulo

            'Recepción
            infoPauta.TipoPauta = enumTipoPautaCalidad.Recepcion
            ' blnFab, blnProv and blnMDP hold the reception, process-control and final-control
            ' checks, in that order.
            blnFab = ProcessServer.ExecuteTask(New Task(Of infoPautaDatos, Boolean)(AddressOf fTienePauta), infoPauta, services)

            'Control de proceso
            infoPauta.TipoPauta = enumTipoPautaCalidad.ControlProceso
            blnProv = ProcessServer.ExecuteTask(New Task(Of infoPautaDatos, Boolean)(AddressOf fTienePauta), infoPauta, services)

            'Control final
            infoPauta.TipoPauta = enumTipoPautaCalidad.ControlFinal
            blnMDP = ProcessServer.ExecuteTask(New Task(Of infoPautaDatos, Boolean)(AddressOf fTienePauta), infoPauta, services)

            ' If the root article has no guideline of any type, the function exits early and
            ' returns Nothing instead of a table.
            If Not blnFab And Not blnProv And Not blnMDP Then Exit Function

            FiltroAEst.Add("IDArticulo", strArticulo)
            ' Only the structure flagged Principal is used. If several match, the first row is
            ' taken.
            FiltroAEst.Add("Principal", 1)

            dtArticuloEstructuras = ArticuloEstructura.Filter(FiltroAEst)

            If Not dtArticuloEstructuras Is Nothing AndAlso dtArticuloEstructuras.Rows.Count > 0 Then
                strEstructura = dtArticuloEstructuras.Rows(0).Item("IDEstructura")

                ' The multilevel component list is obtained with a fresh ServiceProvider rather
                ' than the caller's services.
                dtArtComponente = ProcessServer.ExecuteTask(Of Negocio.Estructura.DatosEstrucPrincipal, DataTable)(AddressOf Negocio.Articulo.GetEstructurasMultiNivel, New Negocio.Estructura.DatosEstrucPrincipal With {.ArticuloPadre = strArticulo, .Estructura = strEstructura}, New ServiceProvider)

                If Not dtArtComponente Is Nothing AndAlso dtArtComponente.Rows.Count > 0 Then

                    For Each rAComponente As DataRow In dtArtComponente.Rows

                        'miro si existen pautas para el artículo componente
                        infoPauta.IdArticulo = rAComponente.Item("IDComponente")

                        'Recepción
                        infoPauta.TipoPauta = enumTipoPautaCalidad.Recepcion
                        blnFab = False
                        blnProv = False
                        blnMDP = False
                        blnFab = ProcessServer.ExecuteTask(New Task(Of infoPautaDatos, Boolean)(AddressOf fTienePauta), infoPauta, services)

                        'Control de proceso
                        infoPauta.TipoPauta = enumTipoPautaCalidad.ControlProceso
                        blnProv = ProcessServer.ExecuteTask(New Task(Of infoPautaDatos, Boolean)(AddressOf fTienePauta), infoPauta, services)

                        'Control final
                        infoPauta.TipoPauta = enumTipoPautaCalidad.ControlFinal
                        blnMDP = ProcessServer.ExecuteTask(New Task(Of infoPautaDatos, Boolean)(AddressOf fTienePauta), infoPauta, services)
                        'fin de mirar si existen pautas

                        If blnFab = True Or blnProv = True Or blnMDP = True Then
                            Dim drPlanControl As DataRow = dtPlanControlArticulos.NewRow

                            drPlanControl("IDArticulo") = rAComponente("IDComponente")

                            dtPlanControlArticulos.Rows.Add(drPlanControl)
                        End If
                    Next
                End If
            End If

            Dim drPlanControlArt As DataRow = dtPlanControlArticulos.NewRow
            drPlanControlArt("IDArticulo") = strArticulo
            dtPlanControlArticulos.Rows.Add(drPlanControlArt)

            Return dtPlanControlArticulos

        Catch ex As Exception
            ' Any failure is rethrown as a plain Exception whose message adds the component and
            ' method names.
            Throw New Exception(ex.Message & vbCr & "Componente: " & GetType(PautaCalidad).Name & vbCr & "Método: GetArticulosEnPlanControl")
        End Try
    End Function

    ''' <summary>
    ''' True when at least one guideline exists for the article and type in PautaDato. It returns
    ''' False on no match.
    ''' </summary>
    <Task()>
    Public Shared Function fTienePauta(ByVal PautaDato As infoPautaDatos, ByVal services As ServiceProvider) As Boolean
        Dim dtPC As DataTable
        Dim fPlanControl As Filter
        Dim resul As Boolean
        Dim PlanControl As New PautaCalidad

        dtPC = New DataTable
        fPlanControl = New Filter
        Try

            'busco el artículo en la tabla de pauta
            fPlanControl.Add("IDArticulo", PautaDato.IdArticulo)
            fPlanControl.Add("TipoPauta", PautaDato.TipoPauta)
            dtPC = PlanControl.Filter(fPlanControl)

            If Not dtPC Is Nothing AndAlso dtPC.Rows.Count > 0 Then resul = True

        Catch ex As Exception
            Throw New Exception(ex.Message & vbCr & "Componente: " & GetType(PautaCalidad).Name & vbCr & "Método: GetArticulosEnPlanControl")
        End Try
        Return resul
    End Function

    ''' <summary>
    ''' Carrier shared by the control-plan tasks. fInsertarPautaLineas overwrites IdArticulo,
    ''' TipoPauta and IDRutaOp while reading lines, so after a call they hold the last line's
    ''' values.
    ''' </summary>
    <System.Serializable()> _
    Public Class infoPautaDatos
        Public IdArticulo As String
        Public TipoPauta As Integer
        Public DescArticulo As String
        Public dtPlanControlLineas As DataTable
        Public IDRutaOp As Integer
        Public strPlano As String
        Public strNivelEdicion As String
    End Class

    ''' <summary>
    ''' Builds the multilevel control plan. An empty table is shaped once, the articles are listed,
    ''' and each article's lines are appended to that same table. When no articles are listed, for
    ''' instance when the root has no guidelines, Nothing is returned.
    ''' </summary>
    <Task()>
    Public Shared Function PlanControlMultinivel(ByVal strIDArticulo As String, ByVal services As ServiceProvider) As DataTable

        Dim dtPlanControlLineas, dtArticulosPlanControl As DataTable
        Dim ActualizarDatosAcumulados As infoPautaDatos
        dtPlanControlLineas = New DataTable
        dtArticulosPlanControl = New DataTable
        Try
            ActualizarDatosAcumulados = New infoPautaDatos
            ActualizarDatosAcumulados.dtPlanControlLineas = dtPlanControlLineas

            ActualizarDatosAcumulados.dtPlanControlLineas = ProcessServer.ExecuteTask(New Task(Of infoPautaDatos, DataTable)(AddressOf fPrepararDtPlanControl), ActualizarDatosAcumulados, services)

            dtArticulosPlanControl = ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf GetArticulosEnPlanControl, strIDArticulo, services)

            ActualizarDatosAcumulados.dtPlanControlLineas = dtPlanControlLineas

            If Not dtArticulosPlanControl Is Nothing AndAlso dtArticulosPlanControl.Rows.Count > 0 Then
                For Each rPC As DataRow In dtArticulosPlanControl.Rows
                    'paso el código de artículo
                    ActualizarDatosAcumulados.IdArticulo = rPC("IDArticulo")
                    ProcessServer.ExecuteTask(Of infoPautaDatos)(AddressOf fInsertarPautaLineas, ActualizarDatosAcumulados, services)
                Next
                Return ActualizarDatosAcumulados.dtPlanControlLineas
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message & vbCr & "Componente: " & GetType(PautaCalidad).Name & vbCr & "Método: PlanControlMultinivel")
        End Try
    End Function

    ''' <summary>
    ''' Appends to PautaDato.dtPlanControlLines the report lines of PautaDato.IdArticulo taken from
    ''' "vRptPlanControlMultinivel". Each line gets a generated heading text and the guideline
    ''' comment. The table must already have the columns added by fPrepararDtPlanControl.
    ''' </summary>
    <Task()>
    Public Shared Sub fInsertarPautaLineas(ByVal PautaDato As infoPautaDatos, ByVal services As ServiceProvider)
        Dim dtPlanControl As New DataTable
        Dim fPlanControl As Filter
        Dim ArticuloEstructura As New Negocio.ArticuloEstructura
        Dim fUltEstructura As New Filter
        Dim dtUltEstructura, dtUltRutas As DataTable
        Dim ArticuloRuta As New Negocio.ArticuloRuta
        Dim FiltroUltRutas As New Filter
        Dim fArticulo As New Filter

        Try
            'busco el artículo en la tabla de pauta
            fPlanControl = New Filter
            fPlanControl.Add("IDArticulo", PautaDato.IdArticulo)

            fArticulo.Add("IDArticulo", PautaDato.IdArticulo)
            fArticulo.Add("Fabrica", True)

            ' The principal-structure and principal-route narrowing applies only when
            ' "advArticulo" returns the article with Fabrica set. Other articles are filtered by
            ' IDArticulo alone.
            Dim dtArticulosTratados As DataTable = New DataEngine().Filter("advArticulo", fArticulo)
            If dtArticulosTratados IsNot Nothing AndAlso dtArticulosTratados.Rows.Count > 0 Then

                fUltEstructura.Add("IDArticulo", PautaDato.IdArticulo)
                fUltEstructura.Add("Principal", 1)

                dtUltEstructura = ArticuloEstructura.Filter(fUltEstructura)

                ' Only the first principal structure is used. If none exists, the lines are not
                ' filtered by structure.
                If Not dtUltEstructura Is Nothing AndAlso dtUltEstructura.Rows.Count > 0 Then fPlanControl.Add("IDEstructura", dtUltEstructura.Rows(0).Item("IDEstructura"))

                'busco la última ruta
                FiltroUltRutas.Add("IDArticulo", PautaDato.IdArticulo)
                FiltroUltRutas.Add("Principal", 1)

                dtUltRutas = ArticuloRuta.Filter(FiltroUltRutas)

                If Not dtUltRutas Is Nothing AndAlso dtUltRutas.Rows.Count > 0 Then fPlanControl.Add("IDRuta", dtUltRutas.Rows(0).Item("IDRuta"))
            End If
            'cargo info en tabla
            dtPlanControl = New DataEngine().Filter("vRptPlanControlMultinivel", fPlanControl)

            If Not dtPlanControl Is Nothing AndAlso dtPlanControl.Rows.Count > 0 Then
                'mientras este rellenando la tabla le paso la info
                For Each rPautaLinea As DataRow In dtPlanControl.Rows
                    ' Columns are copied one by one by name. Logo1 is not set here and stays empty
                    ' for the caller.
                    Dim row As DataRow = PautaDato.dtPlanControlLineas.NewRow

                    'Datos de las pautas
                    row.Item("IDRutaOp") = rPautaLinea.Item("IDRutaOp")
                    row.Item("Secuencia") = rPautaLinea.Item("Secuencia")
                    row.Item("DescOperacion") = rPautaLinea.Item("DescOperacion")
                    row.Item("IDRuta") = rPautaLinea.Item("IDRuta")
                    row.Item("IDCaracteristica") = rPautaLinea.Item("IDCaracteristica")
                    row.Item("DescCaracteristica") = rPautaLinea.Item("DescCaracteristica")
                    row.Item("Especificacion") = rPautaLinea.Item("Especificacion")
                    row.Item("Tolerancia1") = rPautaLinea.Item("Tolerancia1")
                    row.Item("Tolerancia2") = rPautaLinea.Item("Tolerancia2")
                    row.Item("IDMedioControl") = rPautaLinea.Item("IDMedioControl")
                    row.Item("IDMuestra1") = rPautaLinea.Item("IDMuestra1")
                    row.Item("IDMuestra2") = rPautaLinea.Item("IDMuestra2")
                    row.Item("Frecuencia1") = rPautaLinea.Item("Frecuencia1")
                    row.Item("Frecuencia2") = rPautaLinea.Item("Frecuencia2")
                    row.Item("TipoPauta") = rPautaLinea.Item("TipoPauta")
                    row.Item("IDResponsable") = rPautaLinea.Item("IDResponsable")
                    row.Item("Reaccion") = rPautaLinea.Item("Reaccion")
                    row.Item("DescMuestra1") = rPautaLinea.Item("DescMuestra1")
                    row.Item("DescMuestra2") = rPautaLinea.Item("DescMuestra2")
                    row.Item("Variables") = rPautaLinea.Item("Variables")
                    row.Item("DescMedioControl") = rPautaLinea.Item("DescMedioControl")
                    row.Item("Seguridad") = rPautaLinea.Item("Seguridad")
                    row.Item("Significativa") = rPautaLinea.Item("Significativa")
                    row.Item("PlanControl") = rPautaLinea.Item("PlanControl")
                    row.Item("IDArticulo") = rPautaLinea.Item("IDArticulo")
                    row.Item("DescCentro") = rPautaLinea.Item("DescCentro")

                    'Obtengo la descripcion del tipo de pauta
                    PautaDato.IdArticulo = rPautaLinea.Item("IDArticulo")
                    PautaDato.TipoPauta = rPautaLinea.Item("TipoPauta")
                    row.Item("DescPauta") = ProcessServer.ExecuteTask(New Task(Of infoPautaDatos, String)(AddressOf fObtenerTextoTipoPauta), PautaDato, services)

                    'Obtengo los comentatios de la pauta
                    PautaDato.IDRutaOp = Nz(rPautaLinea.Item("IDRutaOp"), 0)
                    row.Item("ObservacionesPauta") = ProcessServer.ExecuteTask(New Task(Of infoPautaDatos, String)(AddressOf fObtenerComentariosPauta), PautaDato, services)

                    PautaDato.dtPlanControlLineas.Rows.Add(row)
                Next
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message & vbCr & "Componente: " & GetType(PautaCalidad).Name & vbCr & "Método: fInsrtarPautaLineas")
        End Try
    End Sub

    <Task()>
    Public Shared Function fPrepararDtPlanControl(ByVal PautaDato As infoPautaDatos, ByVal services As ServiceProvider) As DataTable
        Try
            PautaDato.dtPlanControlLineas.Columns.Add("IDRutaOp", GetType(Integer))
            PautaDato.dtPlanControlLineas.Columns.Add("Secuencia", GetType(Integer))
            PautaDato.dtPlanControlLineas.Columns.Add("DescOperacion", GetType(String))
            PautaDato.dtPlanControlLineas.Columns.Add("IDRuta", GetType(String))
            PautaDato.dtPlanControlLineas.Columns.Add("IDCaracteristica", GetType(String))
            PautaDato.dtPlanControlLineas.Columns.Add("DescCaracteristica", GetType(String))
            PautaDato.dtPlanControlLineas.Columns.Add("Especificacion", GetType(String))
            PautaDato.dtPlanControlLineas.Columns.Add("Tolerancia1", GetType(String))
            PautaDato.dtPlanControlLineas.Columns.Add("Tolerancia2", GetType(String))
            PautaDato.dtPlanControlLineas.Columns.Add("IDMedioControl", GetType(String))
            PautaDato.dtPlanControlLineas.Columns.Add("IDMuestra1", GetType(String))
            PautaDato.dtPlanControlLineas.Columns.Add("IDMuestra2", GetType(String))
            PautaDato.dtPlanControlLineas.Columns.Add("Frecuencia1", GetType(String))
            PautaDato.dtPlanControlLineas.Columns.Add("Frecuencia2", GetType(String))
            PautaDato.dtPlanControlLineas.Columns.Add("TipoPauta", GetType(Integer))
            PautaDato.dtPlanControlLineas.Columns.Add("IDResponsable", GetType(String))
            PautaDato.dtPlanControlLineas.Columns.Add("Reaccion", GetType(String))
            PautaDato.dtPlanControlLineas.Columns.Add("DescMuestra1", GetType(String))
            PautaDato.dtPlanControlLineas.Columns.Add("DescMuestra2", GetType(String))
            PautaDato.dtPlanControlLineas.Columns.Add("Variables", GetType(Boolean))
            PautaDato.dtPlanControlLineas.Columns.Add("DescMedioControl", GetType(String))
            PautaDato.dtPlanControlLineas.Columns.Add("Seguridad", GetType(Boolean))
            PautaDato.dtPlanControlLineas.Columns.Add("Significativa", GetType(Boolean))
            PautaDato.dtPlanControlLineas.Columns.Add("PlanControl", GetType(Boolean))
            PautaDato.dtPlanControlLineas.Columns.Add("IDArticulo", GetType(String))
            PautaDato.dtPlanControlLineas.Columns.Add("DescPauta", GetType(String))
            PautaDato.dtPlanControlLineas.Columns.Add("DescCentro", GetType(String))
            PautaDato.dtPlanControlLineas.Columns.Add("ObservacionesPauta", GetType(String))
            PautaDato.dtPlanControlLineas.Columns.Add("Logo1", GetType(Object))

            Return PautaDato.dtPlanControlLineas
        Catch ex As Exception
            Throw New Exception(ex.Message & vbCr & "Componente: " & GetType(PautaCalidad).Name & vbCr & "Método: fPrepararDtPlanControl")
        End Try
    End Function

    <Task()>
    Public Shared Function fObtenerComentariosPauta(ByVal PautaDato As infoPautaDatos, ByVal services As ServiceProvider) As String
        Dim dtComent As DataTable
        Dim fComent As Filter
        Dim PautaComent As New PautaCalidadComentario

        dtComent = New DataTable
        fComent = New Filter
        Try

            'busco el artículo en la tabla de pauta
            fComent.Add("IDArticulo", PautaDato.IdArticulo)
            fComent.Add("TipoPauta", PautaDato.TipoPauta)
            If Not PautaDato.IDRutaOp = 0 Then fComent.Add("IDRutaOp", PautaDato.IDRutaOp)
            dtComent = PautaComent.Filter(fComent)

            If Not dtComent Is Nothing AndAlso dtComent.Rows.Count > 0 Then
                Return Nz(dtComent.Rows(0).Item("Texto"), "")
            Else
                Return ""
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message & vbCr & "Componente: " & GetType(PautaCalidad).Name & vbCr & "Método: fObtenerComentariosPauta")
        End Try
    End Function

    <Task()>
    Public Shared Function fObtenerTextoTipoPauta(ByVal PautaDato As infoPautaDatos, ByVal services As ServiceProvider) As String
        Dim Resultado As String

        Try
            Select Case PautaDato.TipoPauta
                Case 0 '--> Pauta de recepción
                    Resultado = "Pauta de recepción: " & " " & PautaDato.IdArticulo & "    " & PautaDato.DescArticulo
                Case 1 '--> Pauta de control de proceso
                    Resultado = "Pauta de control de proceso: " & " " & PautaDato.IdArticulo & "    " & PautaDato.DescArticulo
                Case 2 '--> Pauta de control final
                    Resultado = "Pauta de control final: " & " " & PautaDato.IdArticulo & "    " & PautaDato.DescArticulo
            End Select

        Catch ex As Exception
            Throw New Exception(ex.Message & vbCr & "Componente: " & GetType(PautaCalidad).Name & vbCr & "Método: fObtenerTextoTipoPauta")
        End Try
        Return Resultado
    End Function

#End Region

#End Region

End Class
