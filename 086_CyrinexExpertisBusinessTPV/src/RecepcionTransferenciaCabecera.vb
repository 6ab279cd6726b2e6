' Business entity for transfer receipt headers, stored in tbAlbaranTransferenciaCabecera. It fills
' defaults on new rows, validates and saves headers, and pushes warehouse and management-centre
' changes down to the receipt lines. It also builds receipts from a table of request lines,
' grouping them by centres and warehouses, and can update stock straight away. Most tasks receive
' the same header DataRow and compare its current values with the Original version, so they only
' act while the row is still Modified. Option Compare Text makes string comparisons with = and <>
' case-insensitive, and that includes the grouping keys used when receipts are built.
Option Compare Text

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.General.Contador
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class RecepcionTransferenciaCabecera
    Inherits BusinessHelper

    ''' <summary>
    ''' Entity name passed to BusinessHelper. The line table tbAlbaranTransferenciaLinea is reached
    ''' through RecepcionTransferenciaLinea and through raw UPDATE statements further down.
    ''' </summary>
    Private Const cnEntidad As String = "tbAlbaranTransferenciaCabecera"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region "AddNew"

    ''' <summary>
    ''' The base AddNew tasks run first, so AsignarValoresPorDefecto can overwrite anything they set
    ''' on the new row.
    ''' </summary>
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarValoresPorDefecto)
    End Sub

    ''' <summary>
    ''' Gives the new row a fresh autonumeric key and today's date. Contador fills
    ''' NAlbaranTransferencia from the default counter of the RecepcionTransferenciaCabecera entity,
    ''' writing into the row through oDatos.row.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresPorDefecto(ByVal data As DataRow, ByVal services As ServiceProvider)
        data("IdAlbaranTransferencia") = AdminData.GetAutoNumeric
        Dim oDatos As New Contador.DatosDefaultCounterValue
        oDatos.row = data
        oDatos.EntityName = "RecepcionTransferenciaCabecera"
        oDatos.FieldName = "NAlbaranTransferencia"
        ProcessServer.ExecuteTask(Of DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, oDatos, services)
        data("FechaAlbaran") = Date.Today
    End Sub

#End Region

#Region "Validate"

    ''' <summary>
    ''' Runs in order: first required centres, then required warehouses, then the guard that blocks
    ''' changes once stock has moved.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarCentros)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarAlmacenes)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarStockActualizado)
    End Sub

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Validar Centros de gestión obligatorios
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    <Task()> Public Shared Sub ValidarCentros(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Length gives 0 for an empty value, which is how a missing centre is detected here and in
        ' the other checks.
        If Length(data("IDCentroGestionSolicitante")) = 0 Then
            ApplicationService.GenerateError("El Centro de Gestión de Origen es obligatorio.")
        End If
        If Length(data("IDCentroGestionSolicitado")) = 0 Then
            ApplicationService.GenerateError("El Centro de Gestión de Destino es obligatorio.")
        End If
    End Sub

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Validar Almacenes obligatorios
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    <Task()> Public Shared Sub ValidarAlmacenes(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDAlmacenOrigen")) = 0 Then
            ApplicationService.GenerateError("El Almacén de Origen es obligatorio.")
        End If
        If Length(data("IDAlmacenDestino")) = 0 Then
            ApplicationService.GenerateError("El Almacén de Destino es obligatorio.")
        End If
    End Sub

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Validar Stock Actualizado
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    <Task()> Public Shared Sub ValidarStockActualizado(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only Modified rows are checked. An Added row has no Original version, and reading
        ' DataRowVersion.Original on it raises an exception.
        If data.RowState = DataRowState.Modified Then
            ' Current and original use different Nz defaults (0 and -1), so two nulls compare as 0
            ' <> -1 and count as a change. For example, if IDAlmacenOrigen goes from "A1" to "A2",
            ' the condition is true and the lines are queried.
            If Nz(data("IDAlmacenOrigen"), 0) <> Nz(data("IDAlmacenOrigen", DataRowVersion.Original), -1) _
                           OrElse Nz(data("IDAlmacenDestino"), 0) <> Nz(data("IDAlmacenDestino", DataRowVersion.Original), -1) _
                           OrElse Nz(data("IDCentroGestionSolicitante"), 0) <> Nz(data("IDCentroGestionSolicitante", DataRowVersion.Original), -1) _
                           OrElse Nz(data("IDCentroGestionSolicitado"), 0) <> Nz(data("IDCentroGestionSolicitado", DataRowVersion.Original), -1) _
                           Then
                ' Any change to a warehouse or centre is refused if at least one line of this
                ' receipt has already updated stock.
                Dim bActualizado As Boolean = ProcessServer.ExecuteTask(Of Long, Boolean)(AddressOf HayLineasActualizadas, data("IDAlbaranTransferencia"), services)
                If bActualizado Then
                    ApplicationService.GenerateError("No se pueden modificar los Almacenes ni los Centros de Gestión porque hay líneas con Stock Actualizado.")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the receipt has at least one line with EstadoStock = 1, the same value
    ''' that ComprobarAlmacenes leaves out of its UPDATE. An ID of 0 returns False without querying.
    ''' </summary>
    <Task()> Public Shared Function HayLineasActualizadas(ByVal IDAlbaran As Long, ByVal services As ServiceProvider) As Boolean
        Dim bResultado As Boolean = False

        If IDAlbaran <> 0 Then

            Dim oLineas As New RecepcionTransferenciaLinea
            Dim f As New Filter
            f.Add(New NumberFilterItem("IDAlbaranTransferencia", IDAlbaran))
            f.Add(New NumberFilterItem("EstadoStock", 1))
            Dim dtLineas As DataTable = oLineas.Filter(f, Nothing, Nothing)

            If Not dtLineas Is Nothing AndAlso dtLineas.Rows.Count > 0 Then
                bResultado = True
            End If

        End If

        Return bResultado
    End Function

#End Region

#Region "Update"

    ''' <summary>
    ''' The order matters. The key and the counter are set before the row is saved.
    ''' ValidarMovimientos, ComprobarAlmacenes and ComprobarCentrosGestion only act if the row is
    ''' still Modified, with its Original values intact, when their turn comes.
    ''' </summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)

        'contador
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarContador)

        updateProcess.AddTask(Of DataRow)(AddressOf ValidarMovimientos)

        updateProcess.AddTask(Of DataRow)(AddressOf Comunes.UpdateEntityRow)
        updateProcess.AddTask(Of DataRow)(AddressOf Comunes.MarcarComoActualizado)

        updateProcess.AddTask(Of DataRow)(AddressOf ComprobarAlmacenes)
        updateProcess.AddTask(Of DataRow)(AddressOf ComprobarCentrosGestion)
    End Sub

    ''' <summary>
    ''' Covers rows added without the AddNew defaults. A key that AddNew already assigned is kept.
    ''' </summary>
    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IdAlbaranTransferencia")) = 0 Then
                data("IdAlbaranTransferencia") = AdminData.GetAutoNumeric
            End If
        End If
    End Sub

    ''' <summary>
    ''' For a new row with IDContador set, the number comes from that specific counter and replaces
    ''' whatever AddNew loaded from the default counter.
    ''' </summary>
    <Task()> Public Shared Sub AsignarContador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Not IsDBNull(data("IDContador")) Then
            data("NAlbaranTransferencia") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, data("IDContador"), services)
        End If
    End Sub

    <Task()> Public Shared Sub ValidarMovimientos(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Both dates are concatenated with an empty string, so a DBNull on either side becomes an
        ' empty string and the comparison cannot fail on null. Movements are only corrected when
        ' the receipt already has an NMovimiento.
        If data.RowState = DataRowState.Modified AndAlso Length(data("NMovimiento")) > 0 _
        AndAlso data("FechaAlbaran") & String.Empty <> data("FechaAlbaran", DataRowVersion.Original) & String.Empty Then
            ProcessServer.ExecuteTask(Of DataRow)(AddressOf CorregirMovimientos, data, services)
        End If
    End Sub

    ''' <summary>
    ''' Si se modifica el almacén origen o destino, actualizando las líneas
    ''' </summary>
    <Task()> Public Shared Sub ComprobarAlmacenes(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Copies both warehouses to every line of this receipt whose EstadoStock is not 1, even if
        ' only one warehouse changed. Single quotes are doubled so the values fit inside the SQL
        ' literals. Example: for receipt 57 the statement ends with WHERE
        ' IdAlbaranTransferencia='57' AND EstadoStock <> 1.
        If data.RowState = DataRowState.Modified Then
            If Nz(data("IDAlmacenOrigen"), 0) <> Nz(data("IDAlmacenOrigen", DataRowVersion.Original), -1) _
                           OrElse Nz(data("IDAlmacenDestino"), 0) <> Nz(data("IDAlmacenDestino", DataRowVersion.Original), -1) Then
                Dim strUpdate As String = "UPDATE tbAlbaranTransferenciaLinea SET"
                strUpdate += " IDAlmacenOrigen ='" & (data("IDAlmacenOrigen") & String.Empty).Replace("'", "''") & "',"
                strUpdate += " IDAlmacenDestino ='" & (data("IDAlmacenDestino") & String.Empty).Replace("'", "''") & "'"
                strUpdate += " WHERE IdAlbaranTransferencia='" & (data("IdAlbaranTransferencia") & String.Empty).Replace("'", "''") & "'"
                strUpdate += " AND EstadoStock <> 1"
                AdminData.Execute(strUpdate, ExecuteCommand.ExecuteNonQuery, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Si se modifica el centro de gestión, actualizando las líneas
    ''' </summary>
    <Task()> Public Shared Sub ComprobarCentrosGestion(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Maps IDCentroGestionSolicitante to the lines' IDCentroGestionOrigen and
        ' IDCentroGestionSolicitado to IDCentroGestionDestino. Unlike the warehouse update, there
        ' is no EstadoStock filter, so every line of the receipt is rewritten.
        If data.RowState = DataRowState.Modified Then
            If Nz(data("IDCentroGestionSolicitante"), 0) <> Nz(data("IDCentroGestionSolicitante", DataRowVersion.Original), -1) _
                           OrElse Nz(data("IDCentroGestionSolicitado"), 0) <> Nz(data("IDCentroGestionSolicitado", DataRowVersion.Original), -1) Then
                Dim strUpdate As String = "UPDATE tbAlbaranTransferenciaLinea SET"
                strUpdate += " IDCentroGestionOrigen ='" & (data("IDCentroGestionSolicitante") & String.Empty).Replace("'", "''") & "',"
                strUpdate += " IDCentroGestionDestino ='" & (data("IDCentroGestionSolicitado") & String.Empty).Replace("'", "''") & "'"
                strUpdate += " WHERE IdAlbaranTransferencia='" & (data("IdAlbaranTransferencia") & String.Empty).Replace("'", "''") & "'"
                AdminData.Execute(strUpdate, ExecuteCommand.ExecuteNonQuery, False)
            End If
        End If
    End Sub

#End Region

#Region "Business Rules"

    ''' <summary>
    ''' Changing either management centre fills in the matching warehouse: the requesting centre
    ''' sets the origin warehouse, the requested centre sets the destination warehouse.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As BusinessRules
        GetBusinessRules = New BusinessRules
        GetBusinessRules.Add("IDCentroGestionSolicitante", AddressOf CambioCentroGestionSolicitante)
        GetBusinessRules.Add("IDCentroGestionSolicitado", AddressOf CambioCentroGestionSolicitado)
    End Function

    ''' <summary>
    ''' Takes the first warehouse found for the new centre. No sort is passed, so when a centre has
    ''' several warehouses the choice follows the order Filter returns. If the centre has no
    ''' warehouse, IDAlmacenOrigen is cleared. If the centre itself is emptied, the warehouse is
    ''' left as it was.
    ''' </summary>
    <Task()> Public Shared Sub CambioCentroGestionSolicitante(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            Dim dt As DataTable = New Almacen().Filter(New FilterItem("IDCentroGestion", data.Value), Nothing, Nothing)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

                data.Current("IDAlmacenOrigen") = dt.Rows(0)("IDAlmacen")
            Else
                data.Current("IDAlmacenOrigen") = String.Empty
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as CambioCentroGestionSolicitante, but for the requested centre and IDAlmacenDestino.
    ''' </summary>
    <Task()> Public Shared Sub CambioCentroGestionSolicitado(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            Dim dt As DataTable = New Almacen().Filter(New FilterItem("IDCentroGestion", data.Value), Nothing, Nothing)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

                data.Current("IDAlmacenDestino") = dt.Rows(0)("IDAlmacen")
            Else
                data.Current("IDAlmacenDestino") = String.Empty
            End If
        End If
    End Sub

#End Region

#Region "Métodos Públicos"


    ''' <summary>
    ''' Input for CrearRecepcionTransferencia. When FechaAlbaran is omitted it stays Date.MinValue,
    ''' and NuevaCabeceraTransferencia later replaces that with today.
    ''' </summary>
    <Serializable()> _
    Public Class DataCrearAlbTrans
        Public DtSolicitudes As DataTable
        Public IDContador As String
        Public FechaAlbaran As Date
        Public Sub New()
        End Sub
        Public Sub New(ByVal DtSolicitudes As DataTable, ByVal IDContador As String, Optional ByVal FechaAlbaran As Date = Nothing)
            Me.DtSolicitudes = DtSolicitudes
            Me.IDContador = IDContador
            Me.FechaAlbaran = FechaAlbaran
        End Sub
    End Class

    <Task()> _
    Public Shared Function CrearRecepcionTransferencia(ByVal data As DataCrearAlbTrans, ByVal services As ServiceProvider) As RecepcionTransferenciaUpdateData
        ' Starts with zero-length arrays, so an empty or missing request table returns empty
        ' arrays rather than Nothing.
        Dim knFinal As New RecepcionTransferenciaUpdateData
        knFinal.IDAlbaranTransferencia = New String() {}
        knFinal.NAlbaran = New String() {}
        knFinal.StockUpdateData = New StockUpdateData() {}

        If Not data.DtSolicitudes Is Nothing AndAlso data.DtSolicitudes.Rows.Count > 0 Then
            ' These tables collect the new rows. Headers and lines are added to them by copying
            ' ItemArray.
            Dim dtCabeceras As DataTable = New RecepcionTransferenciaCabecera().AddNew
            Dim dtlineas As DataTable = New RecepcionTransferenciaLinea().AddNew

            Dim knAlmacenOrigen As String
            Dim knAlmacenDestino As String
            Dim knCentroGestionOrigen As String
            Dim knCentroGestionDestino As String


            Dim drCabecera As DataRow
            Dim drNewCabecera As DataRow

            data.DtSolicitudes.DefaultView.Sort = "IDSolicitud"

            ' An explicitly chosen counter must be registered in EntidadContador for
            ' RecepcionTransferenciaCabecera. An empty IDContador skips this check and leaves the
            ' choice to NuevaCabeceraTransferencia.
            If Len(data.IDContador) > 0 Then
                'miramos si el contador está asignado a la recepción de Transferencias
                Dim fContador As New Filter
                fContador.Add("Entidad", FilterOperator.Equal, "RecepcionTransferenciaCabecera")
                fContador.Add("IDContador", FilterOperator.Equal, data.IDContador)
                Dim dtContador As DataTable = New EntidadContador().Filter(fContador, Nothing, Nothing)
                If IsNothing(dtContador) OrElse dtContador.Rows.Count = 0 Then
                    ApplicationService.GenerateError("El contador | no está asignado a la Recepción de Transferencias", Quoted(data.IDContador))
                End If
            End If

            ' Select with a sort expression returns all rows ordered by the four key columns, so
            ' rows sharing a key are adjacent. Example: (C1,C2,A1,A2), (C1,C2,A1,A2),
            ' (C1,C3,A1,A4) gives two headers, the first with two lines.
            For Each drCabecera In data.DtSolicitudes.Select(Nothing, "IDCentroGestionOrigen, IDCentroGestionDestino, IDAlmacenOrigen, IDAlmacenDestino")
                'Cuando cambie la clave de agrupación (centros de gestión y almacenes), creamos siempre una cabecera nueva
                If drCabecera("IDCentroGestionOrigen") <> knCentroGestionOrigen _
                OrElse drCabecera("IDCentroGestionDestino") <> knCentroGestionDestino _
                OrElse drCabecera("IDAlmacenOrigen") <> knAlmacenOrigen _
                OrElse drCabecera("IDAlmacenDestino") <> knAlmacenDestino _
                Then
                    Dim oData As New DataNuevaCabTrans
                    oData.Cabecera = drCabecera
                    oData.IDContador = data.IDContador
                    oData.FechaAlbaran = data.FechaAlbaran
                    drNewCabecera = ProcessServer.ExecuteTask(Of DataNuevaCabTrans, DataRow)(AddressOf NuevaCabeceraTransferencia, oData, services)
                    ' Remembers the key of the header just created so that the following rows with
                    ' the same key join it.
                    knAlmacenOrigen = drCabecera("IDAlmacenOrigen")
                    knAlmacenDestino = drCabecera("IDAlmacenDestino")
                    knCentroGestionOrigen = drCabecera("IDCentroGestionOrigen")
                    knCentroGestionDestino = drCabecera("IDCentroGestionDestino")
                    ' Only the values are copied, because drNewCabecera belongs to another table
                    ' and a DataRow cannot be added to a second table.
                    dtCabeceras.Rows.Add(drNewCabecera.ItemArray)
                End If
                ' Each line takes its parent ID from the most recently created header.
                If Not drNewCabecera Is Nothing Then
                    'creamos las nuevas lineas
                    Dim oLinData As New DataNuevaLinTrans
                    oLinData.IDAlbaranTransferencia = drNewCabecera("IDAlbaranTransferencia")
                    oLinData.DrData = drCabecera
                    oLinData.FechaAlbaran = data.FechaAlbaran
                    Dim drNewLineas As DataRow = ProcessServer.ExecuteTask(Of DataNuevaLinTrans, DataRow)(AddressOf NuevaLineaTransferencia, oLinData, services)

                    dtlineas.Rows.Add(drNewLineas.ItemArray)
                End If
            Next

            ' Headers are written before the lines that carry their IDAlbaranTransferencia.
            ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)
            'Actualizamos la base de datos
            BusinessHelper.UpdateTable(dtCabeceras)
            BusinessHelper.UpdateTable(dtlineas)

            'Actualizamos las lineas de la solicitud
            Dim oLin As New RecepcionTransferenciaLinea
            ' The request lines are updated from the transfer lines just created. Borrado = False
            ' is passed alongside them.
            Dim oSL As New RecepcionTransferenciaLinea.DataActuaSolicitud
            oSL.DtLineasTransferencia = dtlineas
            oSL.Borrado = False
            ProcessServer.ExecuteTask(Of RecepcionTransferenciaLinea.DataActuaSolicitud)(AddressOf RecepcionTransferenciaLinea.ActualizarSolicitud, oSL, services)


            Dim row As DataRow
            ' Each header grows both arrays by one. UBound of an empty array is -1, so the first
            ' header lands at index 0, and two headers give arrays of length 2.
            For Each row In dtCabeceras.Rows
                ReDim Preserve knFinal.IDAlbaranTransferencia(UBound(knFinal.IDAlbaranTransferencia) + 1)
                knFinal.IDAlbaranTransferencia(UBound(knFinal.IDAlbaranTransferencia)) = row("IDAlbaranTransferencia")

                ReDim Preserve knFinal.NAlbaran(UBound(knFinal.NAlbaran) + 1)
                knFinal.NAlbaran(UBound(knFinal.NAlbaran)) = row("NAlbaranTransferencia")
            Next

            ' A system parameter decides whether stock is updated for the new receipts straight
            ' away.
            Dim blnActAuto As Boolean = New Parametro().ActAutomaticaRecepcionTransferencia()
            If blnActAuto Then
                knFinal.StockUpdateData = ProcessServer.ExecuteTask(Of DataTable, StockUpdateData())(AddressOf ActualizarStockDatatable, dtCabeceras, services)
            End If

        End If

        Return knFinal
    End Function

    Public Class DataNuevaCabTrans
        Public Cabecera As DataRow
        Public IDContador As String
        Public FechaAlbaran As Date
    End Class

    ''' <summary>
    ''' Picks the counter in this order: the one passed in; otherwise the counter for transfer
    ''' receipts on the session user's first management centre; otherwise the request row's
    ''' IDContador; otherwise the default IDContador on the new form row. If no counter is found, an
    ''' error is raised. If Cabecera is Nothing, the form row is returned without a number or copied
    ''' fields.
    ''' </summary>
    <Task()> _
    Public Shared Function NuevaCabeceraTransferencia(ByVal data As DataNuevaCabTrans, ByVal services As ServiceProvider) As DataRow
        Dim dtNewCabecera As DataTable = New RecepcionTransferenciaCabecera().AddNewForm
        Dim drNewCab As DataRow = dtNewCabecera.Rows(0)

        If Length(data.IDContador) = 0 Then
            Dim blnControlado As Boolean = False
            Dim dtUserCentro As DataTable = New UsuarioCentroGestion().Filter(New GuidFilterItem("IDUsuario", AdminData.GetSessionInfo.UserID), Nothing, Nothing)
            ' Length is used here as a Boolean, so any non-zero length counts as True.
            If Not IsNothing(dtUserCentro) AndAlso dtUserCentro.Rows.Count > 0 AndAlso Length(dtUserCentro.Rows(0)("IDCentroGestion")) Then
                Dim strIDCentroGestion As String = dtUserCentro.Rows(0)("IDCentroGestion")
                If Length(strIDCentroGestion) > 0 Then
                    Dim dtCentroGestion As DataTable = New CentroGestion().SelOnPrimaryKey(strIDCentroGestion)
                    If Not dtCentroGestion Is Nothing AndAlso dtCentroGestion.Rows.Count > 0 _
                       AndAlso Length(dtCentroGestion.Rows(0)("IDContadorRecepcionTransf")) > 0 Then
                        data.IDContador = dtCentroGestion.Rows(0)("IDContadorRecepcionTransf")
                        blnControlado = True
                    End If
                End If
            End If
            If blnControlado = False Then
                If Length(data.Cabecera("IDContador")) > 0 Then
                    data.IDContador = data.Cabecera("IDContador")
                Else
                    data.IDContador = Nz(drNewCab("IDContador"), Nothing)
                End If
            End If
        End If

        If Length(data.IDContador) > 0 Then
            If Not data.Cabecera Is Nothing Then
                drNewCab("IDContador") = data.IDContador
                Dim oDatos As New DatosCounterValue
                oDatos.IDCounter = data.IDContador
                oDatos.TargetClass = New RecepcionTransferenciaCabecera
                oDatos.TargetField = "NAlbaranTransferencia"
                oDatos.DateField = "FechaAlbaran"
                ' Date.MinValue is the value of an omitted date, so the number and FechaAlbaran
                ' are both taken from today in that case.
                If data.FechaAlbaran = Date.MinValue Then data.FechaAlbaran = Date.Today
                oDatos.DateValue = data.FechaAlbaran
                ' The receipt number comes from the chosen counter and is dated with FechaAlbaran.
                ' FechaAlbaran is today's date when none was given to
                ' DataCrearAlbTrans.
                drNewCab("NAlbaranTransferencia") = ProcessServer.ExecuteTask(Of DatosCounterValue, String)(AddressOf Contador.CounterValue, oDatos, services)
                ' The request row must carry the Solicitante and Solicitado columns, which are
                ' copied here. It must also carry the Origen and Destino centre columns, which
                ' CrearRecepcionTransferencia groups by.
                drNewCab("IDCentroGestionSolicitante") = data.Cabecera("IDCentroGestionSolicitante")
                drNewCab("IDAlmacenDestino") = data.Cabecera("IDAlmacenDestino")
                drNewCab("IDCentroGestionSolicitado") = data.Cabecera("IDCentroGestionSolicitado")
                drNewCab("IDAlmacenOrigen") = data.Cabecera("IDAlmacenOrigen")
                drNewCab("IDOperario") = data.Cabecera("IDOperario")
                drNewCab("FechaAlbaran") = data.FechaAlbaran
            End If
        Else
            ApplicationService.GenerateError("No hay contadores definidos para la entidad RecepcionTransferenciaCabecera.")
        End If

        Return drNewCab
    End Function

    ''' <summary>
    ''' Parent key and request row for one new transfer line.
    ''' </summary>
    Public Class DataNuevaLinTrans
        Public IDAlbaranTransferencia As Integer
        Public DrData As DataRow
        Public FechaAlbaran As Date
    End Class

    <Task()> _
    Public Shared Function NuevaLineaTransferencia(ByVal data As DataNuevaLinTrans, ByVal services As ServiceProvider) As DataRow
        Dim dtNewLin As DataTable = New RecepcionTransferenciaLinea().AddNew()
        Dim drNewLin As DataRow = dtNewLin.NewRow()
        If Not data.DrData Is Nothing Then
            'Datos
            drNewLin("IDAlbaranTransferenciaLinea") = AdminData.GetAutoNumeric
            drNewLin("IDAlbaranTransferencia") = data.IDAlbaranTransferencia
            drNewLin("IdSolicitudLinea") = data.DrData("IdSolicitudLinea")
            drNewLin("IDArticulo") = data.DrData("IDArticulo")
            drNewLin("DescArticulo") = data.DrData("DescArticulo")
            drNewLin("CantidadTransferida") = data.DrData("CantidadATransferir")
            drNewLin("QRecepcionada") = Nz(drNewLin("CantidadTransferida"), 0)
            drNewLin("IdCentroGestionOrigen") = data.DrData("IdCentroGestionOrigen")
            drNewLin("IDAlmacenOrigen") = data.DrData("IdAlmacenOrigen")
            drNewLin("IDCentroGestionDestino") = data.DrData("IdCentroGestionDestino")
            drNewLin("IDAlmacenDestino") = data.DrData("IdAlmacenDestino")
            drNewLin("FechaTransferenciaReal") = data.FechaAlbaran

            Return drNewLin
        End If
    End Function

    <Task()> _
    Public Shared Function ActualizarStockDatatable(ByVal Albaranes As DataTable, ByVal services As ServiceProvider) As StockUpdateData()
        Dim drRow As DataRow
        Dim IDAlbTrans() As Integer = {}
        For Each drRow In Albaranes.Rows
            ArrayManager.Copy(drRow("IDAlbaranTransferencia"), IDAlbTrans)
        Next

        Return ProcessServer.ExecuteTask(Of Integer(), StockUpdateData())(AddressOf ActualizarStockLista, IDAlbTrans, services)
    End Function

    <Task()> _
    Public Shared Function ActualizarStockLista(ByVal IDAlbaran() As Integer, ByVal services As ServiceProvider) As StockUpdateData()
        Dim stROstockActualizar() As StockUpdateData = {}
        Dim Id As Integer
        Dim Stock() As StockUpdateData
        For Each Id In IDAlbaran
            Stock = ProcessServer.ExecuteTask(Of Integer, StockUpdateData())(AddressOf ActualizarStock, Id, services)
            ArrayManager.Copy(Stock, stROstockActualizar)
        Next

        Return stROstockActualizar
    End Function

    <Task()> _
    Public Shared Function ActualizarStock(ByVal IDAlbaran As Integer, ByVal services As ServiceProvider) As StockUpdateData()
        Dim stROstockActualizar() As StockUpdateData = {}
        If IDAlbaran <> 0 Then

            Dim dtCab As DataTable = New RecepcionTransferenciaCabecera().SelOnPrimaryKey(IDAlbaran)
            If Not dtCab Is Nothing AndAlso dtCab.Rows.Count > 0 Then

                Dim oLineas As New RecepcionTransferenciaLinea
                Dim f As New Filter
                f.Add(New NumberFilterItem("IDAlbaranTransferencia", IDAlbaran))
                Dim dtLineas As DataTable = oLineas.Filter(f, Nothing, Nothing)

                If Not dtLineas Is Nothing AndAlso dtLineas.Rows.Count > 0 Then
                    Dim drLinea As DataRow
                    For Each drLinea In dtLineas.Rows
                        ' Lines in any other stock state are skipped, but they are still saved
                        ' later with the rest of dtLineas.
                        If drLinea("EstadoStock") = enumavlEstadoStock.Actualizar Then
                            Dim oData As New RecepcionTransferenciaLinea.DataActuaStock
                            oData.CabeceraAlbaran = dtCab.Rows(0)
                            oData.LineaAlbaran = drLinea
                            Dim stStock() As StockUpdateData = ProcessServer.ExecuteTask(Of RecepcionTransferenciaLinea.DataActuaStock, StockUpdateData())(AddressOf RecepcionTransferenciaLinea.ActualizarStock, oData, services)
                            ArrayManager.Copy(stStock, stROstockActualizar)
                        End If
                    Next

                    ' The header and all lines are saved after the loop, so whatever the per-line
                    ' calls changed in these rows is written together inside one transaction.
                    ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)
                    BusinessHelper.UpdateTable(dtCab)
                    BusinessHelper.UpdateTable(dtLineas)

                    ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.CommitTransaction, Nothing, services)
                End If
            End If

        End If
        Return stROstockActualizar
    End Function

#End Region

#Region "Corregir Movimientos"

    <Task()> _
    Public Shared Function CorregirMovimientos(ByVal cabeceraAlbaran As DataRow, ByVal services As ServiceProvider) As StockUpdateData()
        Dim stActualizacionStock(-1) As StockUpdateData

        If cabeceraAlbaran("FechaAlbaran") <> Date.MinValue Then
            Dim dtMoviminetos As DataTable
            Dim dFechaNueva As Date = cabeceraAlbaran("FechaAlbaran")
            Dim knNAlbaran As String = cabeceraAlbaran("NAlbaranTransferencia")

            Dim fLin As New RecepcionTransferenciaLinea

            Dim f As New Filter
            f.Add(New NumberFilterItem("IDAlbaranTransferencia", cabeceraAlbaran("IDAlbaranTransferencia")))
            ' Only lines in the Actualizado state have movements to correct.
            f.Add(New NumberFilterItem("EstadoStock", enumavlEstadoStock.Actualizado))

            dtMoviminetos = fLin.Filter(f, Nothing, Nothing)

            If Not dtMoviminetos Is Nothing AndAlso dtMoviminetos.Rows.Count > 0 Then
                Dim drMovimientos As DataRow

                'Recorremos los movimientos para ir actualizándolos
                For Each drMovimientos In dtMoviminetos.Rows
                    'Movimiento de Salida, siempre creado
                    If Length(drMovimientos("IDMovimientoSalida")) > 0 Then
                        ' Validates the output movement again, passing the new date and receipt
                        ' number.
                        Dim oData As New ProcesoStocks.DataActualizarMovimiento(enumTipoActualizacion.ValidarMovimiento _
                                                                                , drMovimientos("IDMovimientoSalida"), dFechaNueva, knNAlbaran _
                                                                                , True)
                        Dim stActualizacionStockLin As StockUpdateData = ProcessServer.ExecuteTask(Of ProcesoStocks.DataActualizarMovimiento, StockUpdateData)(AddressOf ProcesoStocks.ActualizarMovimiento, oData, services)
                        ArrayManager.Copy(stActualizacionStockLin, stActualizacionStock)
                    End If

                    'Movimiento de Entrada, se crea si el almacén de destino no es propio o si el movimento de salida se registró
                    If Length(drMovimientos("IDMovimientoEntrada")) > 0 Then
                        ' Same call as for the output movement, applied to the input movement when
                        ' the line has one.
                        Dim oData As New ProcesoStocks.DataActualizarMovimiento(enumTipoActualizacion.ValidarMovimiento _
                                                                                , drMovimientos("IDMovimientoEntrada"), dFechaNueva, knNAlbaran _
                                                                                , True)
                        Dim stActualizacionStockLin As StockUpdateData = ProcessServer.ExecuteTask(Of ProcesoStocks.DataActualizarMovimiento, StockUpdateData)(AddressOf ProcesoStocks.ActualizarMovimiento, oData, services)
                        ArrayManager.Copy(stActualizacionStockLin, stActualizacionStock)
                    End If
                Next

                ' Saves the lines once, after all of their movements have been processed.
                BusinessHelper.UpdateTable(dtMoviminetos)
            End If
        End If

        ' Declared with an upper bound of -1, so with no movements this is an empty array, not
        ' Nothing.
        Return stActualizacionStock
    End Function

#End Region

End Class
