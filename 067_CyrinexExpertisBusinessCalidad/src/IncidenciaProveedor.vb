' Manages supplier incidence records by adding tasks to the base helper's add-new, validate,
' update and delete processes. New rows get a default counter, the quality location parameter,
' today's date and zeroed quantities and costs, with both demerit columns set from
' ProveedorValoracion.ObtenerDemeritoMinito. On update, added rows draw IDIncidencia from a
' counter, and demerit values are then pushed to the linked RecepcionLinea and to
' AlbaranCompraValoracion rows of the same delivery-note line. Delete unlinks reception lines and
' resets both demerits to 1 before rerunning that propagation. CrearIncidenciaExterna builds,
' saves and links an incidence from one reception line without going through these registered
' add-new defaults itself.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses


Public Class IncidenciaProveedor
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    ''' <summary>
    ''' Entity name handed to the base helper, which binds this class to that table.
    ''' </summary>
    Private Const cnEntidad As String = "tbIncidenciaProveedor"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>
    ''' Base add-new tasks are registered first, so FillDefaultValues runs after them on the same
    ''' new row.
    ''' </summary>
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Both tasks write into the same row; the counter is loaded before the remaining columns
        ' are filled.
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarContadorPredeterminado, data, services)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarValoresVacios, data, services)
    End Sub

    ''' <summary>
    ''' Asks Contador.LoadDefaultCounterValue for the default counter of entity IncidenciaProveedor
    ''' and field IDIncidencia, giving it the row itself. ValidarPorContador makes the same call and
    ''' then reads IDContador from the row, so the loader is expected to write the counter into the
    ''' row.
    ''' </summary>
    <Task()> Public Shared Sub AsignarContadorPredeterminado(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim oCont As New Contador
        Dim oDefaultCounter As New Contador.DatosDefaultCounterValue

        oDefaultCounter.row = data
        oDefaultCounter.EntityName = "IncidenciaProveedor"
        oDefaultCounter.FieldName = "IDIncidencia"
        ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, oDefaultCounter, services)
    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim oParam As New Parametro

        ' The location comes from the quality default location parameter.
        data("IDLocalizacion") = oParam.CalidadLocalizacionPorDefecto()
        data("FechaIncidencia") = Today
        ' Stores the enumTipoIncidencia member whose value is 0.
        data("TipoIncidencia") = CType(0, enumTipoIncidencia)
        data("QServida") = 0
        data("QVerificada") = 0
        data("QRechazada") = 0
        data("QReponer") = 0
        data("QPieza") = 0
        data("PrecioPieza") = 0
        data("QTiempoRecuperacion") = 0
        data("QTiempoSeleccion") = 0
        data("PrecioRecuperacion") = 0
        data("PrecioSeleccion") = 0
        data("CosteTransporte") = 0
        data("OtrosCostes") = 0

        ' Nothing is passed as the task input. The same value goes into both demerit columns, so a
        ' new incidence starts with equal valuation and reactivity demerits, and
        ' ActualizarAlbaranCompra then sees both as set when the row is first saved.
        Dim IntDemerito As Integer = ProcessServer.ExecuteTask(Of Object, Integer)(AddressOf ProveedorValoracion.ObtenerDemeritoMinito, Nothing, services)
        data("IDDemerito") = IntDemerito
        data("IDDemeritoReactividad") = IntDemerito
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    ''' <summary>
    ''' Each check calls GenerateError when Length of the field is 0, with a message naming the
    ''' missing field: incidence, location and supplier, in that order.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        'Ëste no es columnNotNull():
        If Length(data("IDIncidencia")) = 0 Then ApplicationService.GenerateError("La Incidencia es un dato obligatorio.")

        If Length(data("IDLocalizacion")) = 0 Then ApplicationService.GenerateError("La Localización es un dato obligatorio.")

        If Length(data("IDProveedor")) = 0 Then ApplicationService.GenerateError("El Proveedor es un dato obligatorio.")
    End Sub

    ''' <summary>
    ''' ValidarPorContador runs first so IDIncidencia is set before the defaulting and propagation
    ''' tasks work with the row.
    ''' </summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf ValidarPorContador)
        updateProcess.AddTask(Of DataRow)(AddressOf CompletarDatosObligatorios)
        updateProcess.AddTask(Of DataRow)(AddressOf ActualizarAlbaranCompra)
    End Sub

    ''' <summary>
    ''' Acts only on added rows. With an empty IDIncidencia it uses IDContador if set, otherwise
    ''' loads the default counter into the row and retries, raising an error if there is still none.
    ''' If IDIncidencia is already filled but IDContador is also set, the ID is overwritten with the
    ''' counter's next value; for example a typed ID plus a chosen counter ends up with the counter
    ''' value.
    ''' </summary>
    <Task()> Public Shared Sub ValidarPorContador(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim blnUseCounter As Boolean
        Dim oDefaultCounter As Contador.DatosDefaultCounterValue


        If data.RowState = DataRowState.Added Then
            If (Length(data("IDIncidencia")) = 0) Then
                blnUseCounter = Length(data("IdContador")) > 0

                If blnUseCounter = True Then
                    data("IDIncidencia") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, data("IDContador"), services)
                Else
                    oDefaultCounter = New Contador.DatosDefaultCounterValue
                    oDefaultCounter.row = data
                    oDefaultCounter.EntityName = "IncidenciaProveedor"
                    oDefaultCounter.FieldName = "IDIncidencia"
                    ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, oDefaultCounter, services)
                    ' Re-read after LoadDefaultCounterValue, because that call may have filled
                    ' IDContador on the row.
                    blnUseCounter = Length(data!IDContador) > 0
                    If blnUseCounter = True Then
                        data("IDIncidencia") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, data!IDContador, services)
                    Else
                        ApplicationService.GenerateError("No se ha configurado contador predeterminado para la incidencia.")
                    End If
                End If
            Else
                If Length(data("IDContador")) > 0 Then
                    data("IDIncidencia") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, data!IDContador, services)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills TipoIncidencia on added rows that reach update with it still null.
    ''' </summary>
    <Task()> Public Shared Sub CompletarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then

            If data.IsNull("TipoIncidencia") Then
                data("TipoIncidencia") = CType(0, enumTipoIncidencia)
            End If

        End If
    End Sub

    ''' <summary>
    ''' For added rows, criteria are updated when either demerit has a value. For modified rows,
    ''' each demerit is compared with its original version. A change of IDDemerito is copied to the
    ''' first reception line that holds this incidence. A change of either value triggers
    ''' ActualizarACV.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarAlbaranCompra(ByVal data As DataRow, ByVal services As ServiceProvider)


        If data.RowState = DataRowState.Added Then
            If Length(data("IDDemerito")) > 0 Or Length(data("IDDemeritoReactividad")) > 0 Then
                ProcessServer.ExecuteTask(Of DataRow)(AddressOf ActualizarACV, data, services)
            End If
        ElseIf data.RowState = DataRowState.Modified Then
            Dim blnModificadoValoracion As Boolean
            Dim blnModificadoReactividad As Boolean
            If data.RowState = DataRowState.Added Then
                blnModificadoValoracion = True
            Else
                ' Nz maps null to -1 on both sides, so null to null counts as unchanged while null
                ' to 3 or 3 to 5 counts as a change.
                blnModificadoValoracion = Nz(data.Item("IDDemerito", DataRowVersion.Original), -1) <> Nz(data.Item("IDDemerito"), -1)
            End If
            If data.RowState = DataRowState.Added Then
                blnModificadoReactividad = True
            Else
                blnModificadoReactividad = Nz(data.Item("IDDemeritoReactividad", DataRowVersion.Original), -1) <> Nz(data.Item("IDDemeritoReactividad"), -1)
            End If
            If blnModificadoValoracion = True Or blnModificadoReactividad = True Then

                Dim oRecepLinea As New RecepcionLinea, dt As DataTable
                dt = oRecepLinea.Filter(New FilterItem("IDIncidencia", FilterOperator.Equal, data("IDIncidencia")))
                ' Only Rows(0) is written, even if several reception lines carry this
                ' IDIncidencia; reactivity is not copied to the reception line.
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    If blnModificadoValoracion = True Then
                        dt.Rows(0).Item("IDDemerito") = data("IDDemerito")
                        BusinessHelper.UpdateTable(dt)
                    End If
                    ' The criteria refresh runs whether or not a reception line was found.
                    ProcessServer.ExecuteTask(Of DataRow)(AddressOf ActualizarACV, data, services)
                Else
                    ProcessServer.ExecuteTask(Of DataRow)(AddressOf ActualizarACV, data, services)
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Does nothing unless the incidence has an IDLineaAlbaran. It reads that line's Valoracion and
    ''' Reactividad criteria from the view vNegCriteriosValoracionAlbaranCompra. For each criterion,
    ''' it loads the matching AlbaranCompraValoracion row by line and criterion and sets its
    ''' IDDemerito. A Valoracion criterion gets the incidence's IDDemerito, and a Reactividad
    ''' criterion gets IDDemeritoReactividad.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarACV(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data.Item("IDLineaAlbaran")) > 0 Then
            'Existe un Proveedor y Albaran, por lo tanto, se recalculan los DataTime de los criterios tipo Valoracion y Reactividad
            Dim oEng As New DataEngine
            Dim flValoracion As New Filter
            Dim flReactividad As New Filter
            flValoracion.Add("IDLineaAlbaran", FilterOperator.Equal, data.Item("IDLineaAlbaran"))
            flValoracion.Add("TipoCriterio", FilterOperator.Equal, enumCriteriosCalidad.Valoracion)
            flReactividad.Add("IDLineaAlbaran", FilterOperator.Equal, data.Item("IDLineaAlbaran"))
            flReactividad.Add("TipoCriterio", FilterOperator.Equal, enumCriteriosCalidad.Reactividad)
            ' The two AND filters are joined with Or, giving (line and Valoracion) or (line and
            ' Reactividad).
            Dim flCriteriosValoracion As New Filter(FilterUnionOperator.Or)
            flCriteriosValoracion.Add(flValoracion)
            flCriteriosValoracion.Add(flReactividad)
            Dim dtCriterios As DataTable = oEng.Filter("vNegCriteriosValoracionAlbaranCompra", flCriteriosValoracion)
            If Not dtCriterios Is Nothing AndAlso dtCriterios.Rows.Count > 0 Then
                Dim oObject As New AlbaranCompraValoracion
                For Each dr As DataRow In dtCriterios.Select
                    Dim fil As New Filter
                    fil.Add("IDLineaAlbaran", dr("IDLineaAlbaran"))
                    fil.Add("IDCriterio", dr("IDCriterio"))
                    Dim dtACV As DataTable = oObject.Filter(fil)
                    If Not dtACV Is Nothing AndAlso dtACV.Rows.Count > 0 Then

                        ' Only the first AlbaranCompraValoracion row per line and criterion is
                        ' changed.
                        If dr("TipoCriterio") = enumCriteriosCalidad.Valoracion Then
                            dtACV.Rows(0).Item("IDDemerito") = data.Item("IDDemerito")
                        ElseIf dr("TipoCriterio") = enumCriteriosCalidad.Reactividad Then
                            dtACV.Rows(0).Item("IDDemerito") = data.Item("IDDemeritoReactividad")
                        End If
                    End If
                    ' Saved once per criterion row, inside the loop.
                    BusinessHelper.UpdateTable(dtACV)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reception lines are unlinked first, then the demerits are reset and propagated.
    ''' </summary>
    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf DeleteIncidencia)
        deleteProcess.AddTask(Of DataRow)(AddressOf ActualizarDeleteAlbaranCompra)
    End Sub

    ''' <summary>
    ''' Sets IDIncidencia to DBNull on every reception line that references this incidence and saves
    ''' them in one UpdateTable call.
    ''' </summary>
    <Task()> Public Shared Sub DeleteIncidencia(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDIncidencia")) > 0 Then
            Dim dt As DataTable
            Dim oRecepLinea As New RecepcionLinea
            dt = oRecepLinea.Filter(New FilterItem("IDIncidencia", FilterOperator.Equal, data("IDIncidencia")))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                'Elimina el campo IDIncidencia de la RecepcionLinea
                Dim dr As DataRow
                For Each dr In dt.Select
                    dr("IDIncidencia") = System.DBNull.Value
                Next
                BusinessHelper.UpdateTable(dt)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets both demerits to 1 and reuses ActualizarAlbaranCompra, which only acts when the row
    ''' state is Added or Modified.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarDeleteAlbaranCompra(ByVal data As DataRow, ByVal services As ServiceProvider)
        data("IDDemerito") = 1
        data("IDDemeritoReactividad") = 1
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf ActualizarAlbaranCompra, data, services)
    End Sub

    ''' <summary>
    ''' Función que dada la id de la línea de recepción crea una incidencia y la actualiza including valoraciones and calidad
    ''' </summary>
    ''' <param name="IntIDLineaRecepcion"></param>
    ''' <returns>Datatable</returns>
    ''' <remarks></remarks>
    <Task()> Public Shared Function CrearIncidenciaExterna(ByVal IntIDLineaRecepcion As Integer, ByVal services As ServiceProvider) As DataTable
        ' Follows reception line to delivery-note line to delivery-note header to supplier. If the
        ' ID is not positive, any lookup returns no rows, or the supplier is empty, the function
        ' ends without a Return and so yields Nothing.
        If IntIDLineaRecepcion > 0 Then

            Dim objRecLinea As New RecepcionLinea
            Dim dtRecLinea As DataTable = objRecLinea.SelOnPrimaryKey(IntIDLineaRecepcion)
            If Not dtRecLinea Is Nothing AndAlso dtRecLinea.Rows.Count > 0 Then

                Dim objALBlin As New AlbaranCompraLinea
                Dim dtAlbLin As DataTable = objALBlin.SelOnPrimaryKey(dtRecLinea.Rows(0).Item("IDLineaAlbaran"))
                If Not dtAlbLin Is Nothing AndAlso dtAlbLin.Rows.Count > 0 Then

                    Dim objALBcab As New AlbaranCompraCabecera
                    Dim dtAlbCab As DataTable = objALBcab.SelOnPrimaryKey(dtAlbLin.Rows(0).Item("IDAlbaran"))
                    If Not dtAlbCab Is Nothing AndAlso dtAlbCab.Rows.Count > 0 Then

                        Dim strIDProveedor As String = CStr(dtAlbCab.Rows(0).Item("IDProveedor"))
                        If Length(strIDProveedor) > 0 Then


                            Dim strIDLocalizacion As String
                            Dim oParam As New Parametro
                            ' The location comes from the parameter row with key CALDEFLOC; a
                            ' missing row raises an error through GenerateError.
                            Dim dt As DataTable = oParam.SelOnPrimaryKey("CALDEFLOC")
                            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                                strIDLocalizacion = dt.Rows(0).Item("Valor")
                            Else
                                ApplicationService.GenerateError("El parámetro <|> no existe.", "CALDEFLOC")
                            End If

                            ' A fresh one-row table whose first row is filled and saved below.
                            Dim dtIncProv As DataTable = New IncidenciaProveedor().AddNewForm

                            If Not dtIncProv Is Nothing AndAlso dtIncProv.Rows.Count > 0 Then

                                Dim oCounter As New Contador
                                Dim objDefaultCounter As Contador.DefaultCounter
                                ' The default counter is looked up for this class's Entity using a
                                ' new ServiceProvider rather than the services argument.
                                objDefaultCounter = ProcessServer.ExecuteTask(Of String, Contador.DefaultCounter)(AddressOf Contador.GetDefaultCounterValue, _
                                                                            New IncidenciaProveedor().Entity, New ServiceProvider)
                                ' Concatenating String.Empty turns a Nothing CounterID into an
                                ' empty string, so the Length test below covers both cases.
                                Dim CounterId As String = objDefaultCounter.CounterID & String.Empty
                                If Length(CounterId) > 0 Then
                                    dtIncProv.Rows(0)("IDContador") = CounterId
                                    ' Takes the counter's next value as the new incidence ID.
                                    dtIncProv.Rows(0)("IDIncidencia") = ProcessServer.ExecuteTask(Of String, String) _
                                                                                                (AddressOf Contador.CounterValueID, CounterId, New ServiceProvider)
                                Else
                                    ApplicationService.GenerateError("No hay contadores definidos para esta entidad |", ":" & New IncidenciaProveedor().GetType().Name)
                                End If

                                ' Fields are filled and saved only when an ID was obtained.
                                If Length(dtIncProv.Rows(0).Item("IDIncidencia")) > 0 Then
                                    'Actualización de los campos
                                    With dtIncProv
                                        ' Set to 0 here, replacing any value the new row already
                                        ' held.
                                        .Rows(0).Item("TipoIncidencia") = 0
                                        .Rows(0).Item("IDProveedor") = strIDProveedor
                                        ' Overwrites the location with the CALDEFLOC value.
                                        .Rows(0).Item("IDLocalizacion") = strIDLocalizacion
                                        .Rows(0).Item("FechaIncidencia") = Today()
                                        .Rows(0).Item("IDAlbaran") = dtAlbCab.Rows(0).Item("IDAlbaran")
                                        .Rows(0).Item("IDLineaAlbaran") = dtAlbLin.Rows(0).Item("IDLineaAlbaran")
                                        .Rows(0).Item("IDArticulo") = dtAlbLin.Rows(0).Item("IDArticulo")
                                        .Rows(0).Item("Lote") = dtRecLinea.Rows(0).Item("Lote")
                                        .Rows(0).Item("Ubicacion") = dtRecLinea.Rows(0).Item("Ubicacion")
                                        .Rows(0).Item("QServida") = dtRecLinea.Rows(0).Item("QServida")
                                        ' Only IDDemerito is copied from the reception line;
                                        ' IDDemeritoReactividad keeps whatever value the new row
                                        ' already had.
                                        .Rows(0).Item("IDDemerito") = dtRecLinea.Rows(0).Item("IDDemerito")
                                        .Rows(0).Item("Certificado") = dtRecLinea.Rows(0).Item("Certificado")

                                        BusinessHelper.UpdateTable(dtIncProv)
                                    End With

                                    ' Links the reception line back to the saved incidence.
                                    dtRecLinea.Rows(0).Item("IDIncidencia") = dtIncProv.Rows(0).Item("IDIncidencia")
                                    objRecLinea.Update(dtRecLinea)

                                    'Actualizar la CriteriosValoracion y la ACV
                                    Dim oEng As New DataEngine
                                    ' Only Valoracion criteria are selected here, unlike
                                    ' ActualizarACV, which also handles Reactividad.
                                    Dim flValoracion As New Filter
                                    flValoracion.Add("IDLineaAlbaran", FilterOperator.Equal, dtRecLinea.Rows(0).Item("IDLineaAlbaran"))
                                    flValoracion.Add("TipoCriterio", FilterOperator.Equal, enumCriteriosCalidad.Valoracion)

                                    Dim dtCriterios As DataTable = oEng.Filter("vNegCriteriosValoracionAlbaranCompra", flValoracion)
                                    If Not dtCriterios Is Nothing AndAlso dtCriterios.Rows.Count > 0 Then
                                        Dim oObject As New AlbaranCompraValoracion
                                        For Each dr As DataRow In dtCriterios.Select
                                            Dim fil As New Filter
                                            fil.Add("IDLineaAlbaran", dr("IDLineaAlbaran"))
                                            fil.Add("IDCriterio", dr("IDCriterio"))
                                            Dim dtACV As DataTable = oObject.Filter(fil)

                                            If Not dtACV Is Nothing AndAlso dtACV.Rows.Count > 0 Then
                                                If dr("TipoCriterio") = enumCriteriosCalidad.Valoracion Then
                                                    ' The criterion row takes the reception line's
                                                    ' IDDemerito, the same value copied into the
                                                    ' incidence above.
                                                    dtACV.Rows(0).Item("IDDemerito") = dtRecLinea.Rows(0).Item("IDDemerito")
                                                End If
                                            End If

                                            ' Saved once per criterion row, inside the loop.
                                            BusinessHelper.UpdateTable(dtACV)

                                        Next

                                    End If
                                Else


                                End If
                            Else

                            End If

                            ' Returned whenever the supplier is known, including when no ID was
                            ' assigned and nothing was saved.
                            Return dtIncProv
                        Else

                        End If
                    Else

                    End If
                Else

                End If
            Else

            End If
        Else

        End If

    End Function


End Class
