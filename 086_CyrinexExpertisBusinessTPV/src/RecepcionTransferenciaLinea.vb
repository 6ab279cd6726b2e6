' Handles transfer receipt lines as tasks added to the base helper's add-new, update and delete
' processes. On save, a new line gets its key, its received quantity and its real date from its
' header. When the automatic-receipt parameter is set, a new line also gets a paired exit and
' entry stock movement through ActualizarStock and ActualizarStockTx. A modified line whose stock
' is already posted has both movements resized to the new quantity. On delete, a linked request
' line has its received quantity reduced and both movements are removed in one transaction. The
' line row itself carries the shared state: earlier tasks write movement IDs, EstadoStock and the
' request link into it before later tasks read them.
Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Negocio.ProcesoStocks
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.Primitives
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.Negocio.ProcesamientoDocumento
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio.NegocioEnum

Public Class RecepcionTransferenciaLinea
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbAlbaranTransferenciaLinea"

    Public Sub New()
        MyBase.New("tbAlbaranTransferenciaLinea")
    End Sub

#Region " Clases internas "

    ''' <summary>
    ''' Carries a whole table of transfer lines to ActualizarSolicitud, with one removal flag
    ''' applied to every row.
    ''' </summary>
    <Serializable()> _
    Public Class DataActuaSolicitud
        Public DtLineasTransferencia As DataTable
        Public Borrado As Boolean

        Public Sub New()

        End Sub

        Public Sub New(ByVal DtLineas As DataTable, Optional ByVal borrado As Boolean = False)
            Me.DtLineasTransferencia = DtLineas
            Me.Borrado = borrado
        End Sub
    End Class

    ''' <summary>
    ''' One transfer line plus the flag that makes ActualizarSolicitudLinea subtract the line's
    ''' saved quantity (True) or overwrite the received quantity with it (False, the default).
    ''' </summary>
    Public Class DataActuaSolDr
        Public DrLineaTransferencia As DataRow
        Public Borrado As Boolean

        Public Sub New()

        End Sub

        Public Sub New(ByVal DrLinea As DataRow, Optional ByVal Borrado As Boolean = False)
            Me.DrLineaTransferencia = DrLinea
            Me.Borrado = Borrado
        End Sub
    End Class

    ''' <summary>
    ''' Header and line rows passed to ActualizarStock, which writes movement IDs and the stock
    ''' state back into the line row.
    ''' </summary>
    Public Class DataActuaStock
        Public CabeceraAlbaran As DataRow
        Public LineaAlbaran As DataRow

    End Class

    ''' <summary>
    ''' Input for ActualizarStockTx; LineaAlbaranLote is set only when a non-Nothing row is passed,
    ''' and ActualizarStockTx never reads it.
    ''' </summary>
    Public Class DataActuaStockTx
        Public CabeceraAlbaran As DataRow
        Public LineaAlbaran As DataRow
        Public LineaAlbaranLote As DataRow

        Public Sub New()

        End Sub

        Public Sub New(ByVal CabeceraAlbaran As DataRow, ByVal LineaAlbaran As DataRow, Optional ByVal LineaAlbaranLote As DataRow = Nothing)
            Me.CabeceraAlbaran = CabeceraAlbaran
            Me.LineaAlbaran = LineaAlbaran
            If Not LineaAlbaranLote Is Nothing Then Me.LineaAlbaranLote = LineaAlbaranLote
        End Sub
    End Class
#End Region

#Region "Procesos"

    ''' <summary>
    ''' New rows get the counter default and a generated key as soon as they are created, before any
    ''' save.
    ''' </summary>
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)

        MyBase.RegisterAddnewTasks(addnewProcess)

        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarValoresPorDefecto)
    End Sub

    ''' <summary>
    ''' The counter lookup runs with a fresh ServiceProvider rather than the caller's services. The
    ''' key is assigned unconditionally here, replacing any value the row already holds.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresPorDefecto(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim oDat As New Contador.DatosDefaultCounterValue
        oDat.row = data
        oDat.EntityName = "RecepcionTransferenciaLinea"
        oDat.FieldName = "NAlbaran"

        ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, oDat, New ServiceProvider)

        data("IdAlbaranTransferenciaLinea") = AdminData.GetAutoNumeric()

    End Sub

    ''' <summary>
    ''' The request line is adjusted first, then the stock movements are removed; the second task
    ''' throws when a movement cannot be removed.
    ''' </summary>
    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)

        MyBase.RegisterDeleteTasks(deleteProcess)

        deleteProcess.AddTask(Of DataRow)(AddressOf ComprobarSolicitud)
        deleteProcess.AddTask(Of DataRow)(AddressOf ComprobarMovimientosDelete)
    End Sub

    <Task()> Public Shared Sub ComprobarSolicitud(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Lines with no request link skip this; linked ones have their saved quantity subtracted
        ' from the request line's received quantity.
        If Length(data("IdSolicitudLinea")) > 0 Then
            Dim oDat As New DataActuaSolDr()
            oDat.DrLineaTransferencia = data
            oDat.Borrado = True
            ProcessServer.ExecuteTask(Of DataActuaSolDr)(AddressOf RecepcionTransferenciaLinea.ActualizarSolicitudLinea, oDat, services)
        End If
    End Sub

    <Task()> Public Shared Sub ComprobarMovimientosDelete(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' EliminarMovimiento returns Nothing when the line lacks either movement ID, so such lines
        ' get no stock check. Otherwise the entry result (index 0) is checked before the exit
        ' result (index 1), and the first failing Log becomes the exception message.
        Dim oRes() As Negocio.StockUpdateData = ProcessServer.ExecuteTask(Of DataRow, StockUpdateData())(AddressOf EliminarMovimiento, data, services)
        If Not oRes Is Nothing Then
            If oRes(0).Estado <> EstadoStock.Actualizado Then
                Throw New Exception(oRes(0).Log)
            ElseIf oRes(1).Estado <> EstadoStock.Actualizado Then
                Throw New Exception(oRes(1).Log)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Tasks run in this order: key, derived values, stock movements, row write, then the request
    ''' update. The stock tasks write IDs and EstadoStock into the row, so they are registered
    ''' before Comunes.UpdateEntityRow.
    ''' </summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)

        MyBase.RegisterUpdateTasks(updateProcess)

        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarDatosReales)
        updateProcess.AddTask(Of DataRow)(AddressOf ComprobarMovimientos)
        updateProcess.AddTask(Of DataRow)(AddressOf Comunes.UpdateEntityRow)
        updateProcess.AddTask(Of DataRow)(AddressOf Comunes.MarcarComoActualizado)
        updateProcess.AddTask(Of DataRow)(AddressOf ComprobarCambioSolicitud)

    End Sub

    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            ' Fallback for added rows that reach the save without the key that
            ' AsignarValoresPorDefecto sets.
            If Length(data("IdAlbaranTransferenciaLinea")) = 0 Then data("IdAlbaranTransferenciaLinea") = AdminData.GetAutoNumeric()
        End If
    End Sub

    <Task()> Public Shared Sub AsignarDatosReales(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only on insert does the received quantity start equal to the transferred quantity and
        ' the real date get copied from the header's FechaAlbaran; later edits leave both
        ' untouched.
        If data.RowState = DataRowState.Added Then
            If Length(data("CantidadTransferida")) > 0 Then data("QRecepcionada") = data("CantidadTransferida")
            Dim oCerc As New RecepcionTransferenciaCabecera
            Dim oAlbCer As DataRow = oCerc.GetItemRow(data("IdAlbaranTransferencia"))
            If Length(oAlbCer("FechaAlbaran")) > 0 Then data("FechaTransferenciaReal") = oAlbCer("FechaAlbaran")
        End If
    End Sub

    <Task()> Public Shared Sub ComprobarMovimientos(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Modified Then
            ' A modified line is corrected only when its stock is already posted and its
            ' transferred quantity changed, for example from 10 to 8. Pending lines, or lines
            ' whose quantity is unchanged, post nothing here. The result of CorregirMovimiento is
            ' not checked.
            If data("EstadoStock") = enumavlEstadoStock.Actualizado AndAlso Nz(data("CantidadTransferida", DataRowVersion.Original)) <> Nz(data("CantidadTransferida")) Then
                ProcessServer.ExecuteTask(Of DataRow)(AddressOf CorregirMovimiento, data, services)
            End If
        ElseIf data.RowState = DataRowState.Added Then
            ' For new lines, stock is posted only when the ActAutomaticaRecepcionTransferencia
            ' parameter is on; otherwise EstadoStock keeps whatever value the row already has.
            Dim recAutomatica As Boolean = New Business.General.Parametro().ActAutomaticaRecepcionTransferencia

            ' Si la recepcion se configura en el abono de stocks gestion automatica que actualice el stock automaticamente
            If recAutomatica Then
                Dim oDatosStock As New DataActuaStock
                Dim bSol As New RecepcionTransferenciaCabecera
                ' The header row is loaded so ActualizarStockTx can read its date and document
                ' number and, if it lacks one, store a new movement number in it.
                oDatosStock.CabeceraAlbaran = bSol.GetItemRow(data("IdAlbaranTransferencia"))
                oDatosStock.LineaAlbaran = data
                ProcessServer.ExecuteTask(Of DataActuaStock, StockUpdateData())(AddressOf ActualizarStock, oDatosStock, services)
            End If
        End If
    End Sub

    <Task()> Public Shared Sub ComprobarCambioSolicitud(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim Modificar As Boolean = False
        If data.RowState = DataRowState.Modified Then
            ' A request update is needed when a linked line's quantity changes, when the link
            ' itself changes, or when a link is removed. Only Modified rows can set Modificar.
            If Length(data("IdSolicitudLinea")) > 0 And Nz(data("CantidadTransferida", DataRowVersion.Original)) <> Nz(data("CantidadTransferida")) Then
                Modificar = True
            ElseIf Nz(data("IdSolicitudLinea", DataRowVersion.Original)) <> Nz(data("IdSolicitudLinea")) Then ' Cambio de Línea albaran con idsolicitud
                Modificar = True
            ElseIf Length(data("IdSolicitudLinea", DataRowVersion.Original)) > 0 AndAlso Length(data("IdSolicitudLinea")) = 0 Then
                Modificar = True
            End If
        End If
        If Modificar Then
            If data.RowState = DataRowState.Added Then
                Dim oDat As New DataActuaSolDr(data)
                ProcessServer.ExecuteTask(Of DataActuaSolDr)(AddressOf RecepcionTransferenciaLinea.ActualizarSolicitudLinea, oDat, services)
            ElseIf data.RowState = DataRowState.Modified Then
                ' A changed link is sent as a removal from the request line it had; a new link on a
                ' line that had none, or an unchanged link, overwrites the received quantity with the
                ' current one.
                If Length(data("IdSolicitudLinea", DataRowVersion.Original)) > 0 AndAlso Nz(data("IdSolicitudLinea", DataRowVersion.Original), Nothing) <> Nz(data("IdSolicitudLinea"), Nothing) Then
                    Dim oDat As New DataActuaSolDr(data, True)
                    ProcessServer.ExecuteTask(Of DataActuaSolDr)(AddressOf RecepcionTransferenciaLinea.ActualizarSolicitudLinea, oDat, services)

                Else
                    Dim oDat As New DataActuaSolDr(data)
                    ProcessServer.ExecuteTask(Of DataActuaSolDr)(AddressOf RecepcionTransferenciaLinea.ActualizarSolicitudLinea, oDat, services)
                End If

            End If

        End If
    End Sub

    <Task()> Public Shared Sub ActualizarSolicitud(ByVal Data As DataActuaSolicitud, ByVal services As ServiceProvider)
        ' Applies the same removal flag to every row of the table, one request line at a time;
        ' each call saves its own request line.
        For Each oLin As DataRow In Data.DtLineasTransferencia.Rows
            Dim oDat As New DataActuaSolDr(oLin, Data.Borrado)
            ProcessServer.ExecuteTask(Of DataActuaSolDr)(AddressOf RecepcionTransferenciaLinea.ActualizarSolicitudLinea, oDat, services)
        Next

    End Sub
    ''' <summary>
    ''' Updates the request line that IdSolicitudLinea points to (on removal, the one the saved line
    ''' pointed to). That key must match an existing request line, because an empty result fails at
    ''' Rows(0).
    ''' </summary>
    <Task()> Public Shared Sub ActualizarSolicitudLinea(ByVal data As DataActuaSolDr, ByVal services As ServiceProvider)
        Dim Solicitud As New SolicitudTransferenciaLinea
        ' A removal reads the Original version when the row has one, because a deleted DataRow
        ' exposes only its original values; rows that were never saved fall back to Default.
        Dim Version As DataRowVersion = If(data.Borrado AndAlso data.DrLineaTransferencia.HasVersion(DataRowVersion.Original), DataRowVersion.Original, DataRowVersion.Default)
        Dim dtSol As DataTable = Solicitud.SelOnPrimaryKey(data.DrLineaTransferencia("IdSolicitudLinea", Version))
        Dim drSol As DataRow = dtSol.Rows(0)
        ' On removal the saved line's quantity is subtracted from what was received, for example
        ' 10 - 4 = 6. Otherwise the received quantity is overwritten with this line's quantity, not
        ' added to it.
        If data.Borrado Then
            drSol("CantidadRecibida") = drSol("CantidadRecibida") - data.DrLineaTransferencia("CantidadTransferida", Version)
        Else
            drSol("CantidadRecibida") = data.DrLineaTransferencia("CantidadTransferida")
        End If
        ' Clamps at zero. For example, a received quantity of 4 minus a removed line of 10 gives 4
        ' - 10 = -6, which is stored as 0 and so marked Pendiente below.
        If drSol("CantidadRecibida") < 0 Then drSol("CantidadRecibida") = 0
        If Nz(drSol("CantidadRecibida"), 0) <> 0 Then
            drSol("EstadoLinea") = enumSTLEstadoLinea.Recogida
        Else
            'Si la cantidad recibida está a cero o está vacía la ponemos como 'Pendiente' para que vuelva a aparecer en la
            'pantalla de recogidas.
            drSol("EstadoLinea") = enumSTLEstadoLinea.Pendiente
        End If
        Solicitud.Update(dtSol)
    End Sub

    ''' <summary>
    ''' Posts the line's stock through ActualizarStockTx and copies the outcome onto the line row.
    ''' On success, the exit result's line ID goes to IDMovimientoSalida, the entry result's to
    ''' IDMovimientoEntrada and the movement number to IDMovimiento. On failure, both IDs are
    ''' cleared and EstadoStock records Pendiente or UbicacioNegativa; any other state leaves
    ''' EstadoStock unchanged.
    ''' </summary>
    <Task()> Public Shared Function ActualizarStock(ByVal data As DataActuaStock, ByVal services As ServiceProvider) As StockUpdateData()
        Dim bOk As Boolean
        ' Starts empty, so callers get a zero-length array when ActualizarStockTx returns no
        ' usable first result.
        Dim oRes(-1) As StockUpdateData
        If Not bOk Then
            Dim dataTx As New DataActuaStockTx(data.CabeceraAlbaran, data.LineaAlbaran)

            Dim oRes2() As StockUpdateData = ProcessServer.ExecuteTask(Of DataActuaStockTx, StockUpdateData())(AddressOf ActualizarStockTx, dataTx, services)
            If oRes2.Length > 0 AndAlso Not oRes2(0) Is Nothing Then
                If oRes2(0).Estado = EstadoStock.Actualizado Then
                    data.LineaAlbaran("IDMovimientoSalida") = oRes2(0).IDLineaMovimiento
                    If Not oRes2(1) Is Nothing Then data.LineaAlbaran("IDMovimientoEntrada") = oRes2(1).IDLineaMovimiento
                    data.LineaAlbaran("EstadoStock") = enumavlEstadoStock.Actualizado
                    data.LineaAlbaran("IDMovimiento") = oRes2(0).NumeroMovimiento
                Else
                    data.LineaAlbaran("IDMovimientoSalida") = DBNull.Value
                    data.LineaAlbaran("IDMovimientoEntrada") = DBNull.Value
                    If oRes2(0).Estado = EstadoStock.PdteActualizarStock Then
                        data.LineaAlbaran("EstadoStock") = enumavlEstadoStock.Pendiente
                    ElseIf oRes2(0).Estado = EstadoStock.UbicacionNegativa Then
                        data.LineaAlbaran("EstadoStock") = enumavlEstadoStock.UbicacioNegativa
                    End If

                End If
                ' Only the exit result, oRes2(0), is passed to ArrayManager.Copy; the entry result
                ' is not.
                ArrayManager.Copy(oRes2(0), oRes)

            End If

        End If
        Return oRes
    End Function

    <Task()> Public Shared Function ActualizarStockTx(ByVal data As DataActuaStockTx, ByVal services As ServiceProvider) As Negocio.StockUpdateData()
        ' A header whose NMovimiento is not numeric or is zero gets a new number. It is written
        ' into the header row, so every line posted with that same row shares one movement number.
        If Not IsNumeric(data.CabeceraAlbaran("NMovimiento")) OrElse Not data.CabeceraAlbaran("NMovimiento") <> 0 Then
            data.CabeceraAlbaran("NMovimiento") = ProcessServer.ExecuteTask(Of Object, Integer)(AddressOf NuevoNumeroMovimiento, Nothing, services)
        End If
        Dim nMovimiento As Long = data.CabeceraAlbaran("NMovimiento")

        Dim PrecioA As Double = 0, PrecioB As Double = 0
        ' Prices are taken for an exit from the origin warehouse at the header date and
        ' transferred quantity; both prices stay 0 when PrecioMovimiento returns Nothing.
        Dim oData As New DataPrecioMovimiento(data.LineaAlbaran("IDArticulo"), data.LineaAlbaran("IDAlmacenOrigen"), data.CabeceraAlbaran("FechaAlbaran"), data.LineaAlbaran("CantidadTransferida"), enumtpmTipoMovimiento.Salida, 0)
        Dim oResPrecio As Hashtable = ProcessServer.ExecuteTask(Of DataPrecioMovimiento, Hashtable)(AddressOf PrecioMovimiento, oData, services)

        If Not oResPrecio Is Nothing Then
            PrecioA = oResPrecio("PrecioA")
            PrecioB = oResPrecio("PrecioB")
        End If
        ' Exit and entry share the same quantity, prices, date and document number and differ only
        ' in warehouse and movement type, so stock leaves the origin at the same value it enters
        ' the destination.
        Dim oMovimientoSalida As New StockData(data.LineaAlbaran("IDArticulo"), data.LineaAlbaran("IDAlmacenOrigen"), data.LineaAlbaran("CantidadTransferida"), PrecioA, PrecioB, data.CabeceraAlbaran("FechaAlbaran"), enumTipoMovimiento.TransferenciaSalida, data.CabeceraAlbaran("NAlbaranTransferencia"), -1)
        Dim oMovimientoEntrada As New StockData(data.LineaAlbaran("IDArticulo"), data.LineaAlbaran("IDAlmacenDestino"), data.LineaAlbaran("CantidadTransferida"), PrecioA, PrecioB, data.CabeceraAlbaran("FechaAlbaran"), enumTipoMovimiento.TransferenciaEntrada, data.CabeceraAlbaran("NAlbaranTransferencia"), -1)
        Dim oDataTran As New DataTransferencia(nMovimiento, oMovimientoSalida, oMovimientoEntrada)

        Dim oRes(1) As Negocio.StockUpdateData
        ' The two-element array is replaced by what Transferencia returns; ActualizarStock reads
        ' index 0 as the exit and index 1 as the entry.
        oRes = ProcessServer.ExecuteTask(Of DataTransferencia, StockUpdateData())(AddressOf Transferencia, oDataTran, services)

        Return oRes
    End Function

    ''' <summary>
    ''' Resizes both posted movements to the current CantidadTransferida inside one transaction,
    ''' exit first, and writes the returned movement line IDs into the row. A failed or missing
    ''' result rolls back and is returned at once. If the row has neither movement ID, nothing is
    ''' updated, the empty transaction is committed and Nothing is returned.
    ''' </summary>
    <Task()> Public Shared Function CorregirMovimiento(ByVal lineaAlbaran As DataRow, ByVal services As ServiceProvider) As StockUpdateData
        ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)
        Dim CantMov As Double = lineaAlbaran("CantidadTransferida")
        Dim oRes As StockUpdateData

        If Not lineaAlbaran.IsNull("IDMovimientoSalida") Then
            Dim oData As New DataActualizarMovimiento(enumTipoActualizacion.Actualizar, lineaAlbaran("IDMovimientoSalida"), CantMov, True)
            oRes = ProcessServer.ExecuteTask(Of DataActualizarMovimiento, StockUpdateData)(AddressOf ActualizarMovimiento, oData, services)
            If Not oRes Is Nothing AndAlso oRes.Estado = EstadoStock.Actualizado Then
                lineaAlbaran("IDMovimientoSalida") = oRes.IDLineaMovimiento

            Else
                ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.RollbackTransaction, True, services)
                Return oRes
            End If
        End If

        CantMov = lineaAlbaran("CantidadTransferida")
        If Not lineaAlbaran.IsNull("IDMovimientoEntrada") Then
            Dim oData2 As New DataActualizarMovimiento(enumTipoActualizacion.Actualizar, lineaAlbaran("IDMovimientoEntrada"), CantMov, True)
            oRes = ProcessServer.ExecuteTask(Of DataActualizarMovimiento, StockUpdateData)(AddressOf ActualizarMovimiento, oData2, services)
            If Not oRes Is Nothing AndAlso oRes.Estado = EstadoStock.Actualizado Then
                lineaAlbaran("IDMovimientoEntrada") = oRes.IDLineaMovimiento
            Else
                ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.RollbackTransaction, True, services)
                Return oRes
            End If
        End If

        ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.CommitTransaction, True, services)
        Return oRes
    End Function

    ''' <summary>
    ''' Deletes both movements in one transaction, entry then exit, and returns both results; the
    ''' transaction is rolled back if either is not Actualizado. Lines missing either ID are left
    ''' alone and Nothing is returned, which ComprobarMovimientosDelete treats as nothing to check.
    ''' </summary>
    <Task()> Public Shared Function EliminarMovimiento(ByVal lineaAlbaran As DataRow, ByVal services As ServiceProvider) As StockUpdateData()
        If Length(lineaAlbaran("IDMovimientoEntrada")) > 0 AndAlso Length(lineaAlbaran("IDMovimientoSalida")) > 0 Then
            ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)
            Dim oData As New DataActualizarMovimiento(enumTipoActualizacion.Eliminar, lineaAlbaran("IDMovimientoEntrada"), True)
            Dim oData2 As New DataActualizarMovimiento(enumTipoActualizacion.Eliminar, lineaAlbaran("IDMovimientoSalida"), True)

            Dim oRes(1) As StockUpdateData

            oRes(0) = ProcessServer.ExecuteTask(Of DataActualizarMovimiento, StockUpdateData)(AddressOf ActualizarMovimiento, oData, services)
            oRes(1) = ProcessServer.ExecuteTask(Of DataActualizarMovimiento, StockUpdateData)(AddressOf ActualizarMovimiento, oData2, services)

            If oRes Is Nothing OrElse oRes(0).Estado <> EstadoStock.Actualizado OrElse oRes(1).Estado <> EstadoStock.Actualizado Then
                ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.RollbackTransaction, True, services)
                Return oRes
            End If
            ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.CommitTransaction, True, services)
            Return oRes
        End If
    End Function

#End Region


End Class
