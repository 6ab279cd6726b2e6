' Builds cancellation messages for stored entries, one per establishment, and processes the
' response to a cancellation or modification send. PrepararMensajeAnulacionAsiento reads the
' requested rows and groups them by NIFEs and SYNOLOREs. Each group goes through
' GetCabeceraMensaje and GetCuerpoMensaje, which in turn uses GetAsientoContableAnulado and
' GetAsientoAnulacion for each row. TratarRespuestaAnulacionModificacionAsiento then takes the
' reply for one control record and updates that record. It adds child entry rows, re-links
' aggregated rows and writes one control line per returned entry or error, saving everything in
' one transaction. The ServiceProvider's LogProcess is shared state that collects errors and
' created elements across these calls. Option Compare Text makes the string comparisons below
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.BodegaSilicie.AnulacionAsiento
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class BdgSilicieAnulacionAsiento

    ''' <summary>
    ''' Returns Nothing for empty input, when no entries are found, or when
    ''' ComprobarAsientosDuplicados returns False. Otherwise it returns one message per
    ''' establishment (NIFEs and SYNOLOREs).
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeAnulacionAsiento(ByVal data As DataAsientoEnvioAnulacion, ByVal services As ServiceProvider) As DataAnulacionAsientoResult()
        If data Is Nothing OrElse data.IDAsientos Is Nothing OrElse data.IDAsientos.Count = 0 Then Return Nothing

        ' The row count is validated before any filter is built or any row is read, so a rejection
        ' here stops the process before the database is queried.
        ProcessServer.ExecuteTask(Of Integer)(AddressOf BdgSilicieParametro.ValidarNumeroMaximoRegistros, data.IDAsientos.Count, services)
        Dim objFilter As Filter = ProcessServer.ExecuteTask(Of Guid(), Filter)(AddressOf Comunes.CrearFiltroAsientos, data.IDAsientos, services)
        Dim dtDatosAsientos As DataTable = New BdgSilicieAsiento().Filter(objFilter)
        ' When the filter matches no rows, control falls out of both If blocks and the function
        ' returns Nothing.
        If dtDatosAsientos.Rows.Count > 0 Then
            Dim blnError As Boolean = ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf Comunes.ComprobarAsientosDuplicados, dtDatosAsientos, services)
            If blnError Then
                ' Starts as a zero-length array and grows by one per header, so an empty header
                ' list returns an empty array rather than Nothing.
                Dim resultados(-1) As DataAnulacionAsientoResult
                Dim CabeceraEnvio As DataCabecerasAsientos() = ProcessServer.ExecuteTask(Of DataTable, DataCabecerasAsientos())(AddressOf Comunes.GetCabecerasEnvio, dtDatosAsientos, services)
                For Each cabecera As DataCabecerasAsientos In CabeceraEnvio
                    ' The late-bound equality honours Option Compare Text, so NIFEs and SYNOLOREs
                    ' match regardless of case.
                    Dim filaciones = From c In dtDatosAsientos
                                     Where c("NIFEs") = cabecera.Nifes AndAlso c("SYNOLOREs") = cabecera.Caees
                    ' CopyToDataTable throws InvalidOperationException if no row matched this
                    ' header.
                    Dim dtFiltrado As DataTable = filaciones.CopyToDataTable
                    Dim objIesx4v1 As New IESX4V1Ent

                    objIesx4v1.Cabecera = ProcessServer.ExecuteTask(Of DataCabecerasAsientos, CabeceraMensajeType)(AddressOf GetCabeceraMensaje, cabecera, services)
                    ' The message Id is copied from the header identifier, so both carry the same
                    ' freshly generated GUID string.
                    objIesx4v1.Id = objIesx4v1.Cabecera.IdentificadorMensaje
                    ' Test is set only in test mode and is otherwise left at its default.
                    If data.ModoTest Then objIesx4v1.Test = "S"
                    Dim objDataMensajeAnulacion As New DataMensajeAnulacion(dtFiltrado, data.MotivoAnulacion, data.Observaciones)
                    Dim cuerpo As DataGetAsientosAnulacion = ProcessServer.ExecuteTask(Of DataMensajeAnulacion, DataGetAsientosAnulacion)(AddressOf GetCuerpoMensaje, objDataMensajeAnulacion, services)

                    ' Stays an empty array when no body comes back, so the result still carries
                    ' the message but lists no entry ids.
                    Dim idAsientos(-1) As Guid
                    If cuerpo IsNot Nothing Then
                        objIesx4v1.Cuerpo = cuerpo.AsientosSilicie
                        idAsientos = cuerpo.IdAsientos
                    End If

                    Dim nuevoResultado As New DataAnulacionAsientoResult(objIesx4v1, idAsientos)
                    ' The log gathered so far is attached to this result, and then a fresh
                    ' LogProcess is registered. The next establishment therefore logs into its own
                    ' instance. Swapping these two lines would attach the new, empty log instead.
                    nuevoResultado.Log = services.GetService(Of LogProcess)()
                    services.RegisterService(New LogProcess)

                    ReDim Preserve resultados(resultados.Count)
                    resultados(resultados.Count - 1) = nuevoResultado

                Next

                Return resultados
            End If
        End If
    End Function

    ''' <summary>
    ''' Copies Caees into SYNOLOREs and Nifes into Nifes, and gives each call a new GUID identifier,
    ''' so two calls for the same header yield different message ids. services is not used.
    ''' </summary>
    <Task()> Public Shared Function GetCabeceraMensaje(ByVal data As DataCabecerasAsientos, ByVal services As ServiceProvider) As CabeceraMensajeType
        Dim objDatosEstablecimiento As New DatosEstablecimientoType

        objDatosEstablecimiento.SYNOLOREs = data.Caees
        objDatosEstablecimiento.Nifes = data.Nifes


        Dim objCabecera As New CabeceraMensajeType

        objCabecera.IdentificadorMensaje = System.Guid.NewGuid().ToString
        objCabecera.DatosEstablecimiento = objDatosEstablecimiento

        Return objCabecera
    End Function

    ''' <summary>
    ''' A row that throws is logged and skipped, and it is left out of both returned arrays. Its
    ''' reference number is still consumed if the failure comes after the increment. Example: with a
    ''' maximum of 41, if the second row fails in GetAsientoAnulacion, the first and third rows get
    ''' 42 and 44.
    ''' </summary>
    <Task()> Public Shared Function GetCuerpoMensaje(ByVal data As DataMensajeAnulacion, ByVal services As ServiceProvider) As DataGetAsientosAnulacion
        ' Rows are numbered in ascending order of their existing NumRefInterno, so new references
        ' follow the original order.
        Dim orderedAsientos = From c In data.Asientos Order By c!NumRefInterno Select c
        Dim colAsientos = orderedAsientos.ToList
        Dim aAsientosSilicie(-1) As AsientoAnularType
        ' This array is grown in step with aAsientosSilicie. Both are appended only at the end of
        ' the Try block, so index i in one matches index i in the other.
        Dim idsAsientos(-1) As Guid

        Dim iNumRefInterno As Integer = 0
        For Each asiento In colAsientos
            Try

                ' The highest reference is fetched once per message, using the first row's SYNOLOREs;
                ' all rows share it because they were filtered per establishment. Example: a
                ' maximum of 41 gives 42, 43 and 44 in NumRefInterno order.
                If iNumRefInterno = 0 Then
                    ' If this lookup throws, iNumRefInterno stays 0 and the next row repeats the
                    ' lookup.
                    iNumRefInterno = ProcessServer.ExecuteTask(Of String, Integer)(AddressOf BdgSilicieAsiento.GetMaxNumReferenciaInterno, asiento("SYNOLOREs"), services)
                End If
                iNumRefInterno += 1
                Dim objAsientoAnular As New AsientoAnularType
                objAsientoAnular.AsientoContableAnulado = ProcessServer.ExecuteTask(Of DataRow, AsientoAnularTypeAsientoContableAnulado)(AddressOf GetAsientoContableAnulado, asiento, services)
                objAsientoAnular.AsientoAnulacion = ProcessServer.ExecuteTask(Of DataRow, AsientoAnularTypeAsientoAnulacion)(AddressOf GetAsientoAnulacion, asiento, services)
                ' The new reference replaces nothing: GetAsientoAnulacion sets only the
                ' registration date.
                objAsientoAnular.AsientoAnulacion.NumRefInterno = ProcessServer.ExecuteTask(Of Integer, String)(AddressOf BdgSilicieAsiento.FormatoNumReferenciaInterno, iNumRefInterno, services)
                objAsientoAnular.MotivoAnulacion = data.MotivoAnulacion
                ' MotivoAnulacion is always copied, while Observaciones is set only when it is
                ' non-empty.
                If Length(data.Observaciones) > 0 Then objAsientoAnular.Observaciones = data.Observaciones
                ReDim Preserve idsAsientos(idsAsientos.Count)
                idsAsientos(idsAsientos.Count - 1) = asiento("IDAsiento")

                ReDim Preserve aAsientosSilicie(aAsientosSilicie.Length)
                aAsientosSilicie(aAsientosSilicie.Length - 1) = objAsientoAnular
            Catch ex As Exception
                Dim objError As New ClassErrors
                ' The error is keyed by the row's original NumRefInterno, not by the newly
                ' assigned one.
                objError.Elements = asiento("NumRefInterno")
                objError.MessageError = ParseFormatString(AdminData.GetMessageText("Se ha producido el siguiente error al procesar el Asiento |, no se enviará:||"), Quoted(asiento("NumRefInterno")), Environment.NewLine, ex.Message)
                ProcessServer.ExecuteTask(Of ClassErrors)(AddressOf Comunes.RegistrarErrorProcesoLog, objError, services)
            End Try


        Next
        Return New DataGetAsientosAnulacion(aAsientosSilicie, idsAsientos)
    End Function


    <Task()> Public Shared Function GetAsientoContableAnulado(ByVal data As DataRow, ByVal services As ServiceProvider) As AsientoAnularTypeAsientoContableAnulado
        Dim objAsientoContableAnulado As New AsientoAnularTypeAsientoContableAnulado
        ' Length is used as a Boolean, so any non-zero length counts as present. If NumAsiento is
        ' empty, NumAsContableAnulado is left unset.
        If Length(data("NumAsiento")) Then objAsientoContableAnulado.NumAsContableAnulado = data("NumAsiento")
        Return objAsientoContableAnulado
    End Function

    <Task()> Public Shared Function GetAsientoAnulacion(ByVal data As DataRow, ByVal services As ServiceProvider) As AsientoAnularTypeAsientoAnulacion
        Dim objAsientoAnulacion As New AsientoAnularTypeAsientoAnulacion()
        If Length(data("FechaRegistroContable")) Then
            ' XmlSerializer omits a value-type member whose Specified flag is False, so the flag
            ' is set together with the date and the date is otherwise left out of the message.
            objAsientoAnulacion.FechaRegistroContableSpecified = True
            objAsientoAnulacion.FechaRegistroContable = data("FechaRegistroContable")
        End If
        Return objAsientoAnulacion
    End Function

    ''' <summary>
    ''' Does nothing but return the current log when there is no ResultadoEnvio or when
    ''' IdControlEnvio finds no control row. The log is returned on every path.
    ''' </summary>
    <Task()> Public Shared Function TratarRespuestaAnulacionModificacionAsiento(ByVal data As DataTratarRespuestaAnulacionModificacion, ByVal services As ServiceProvider) As LogProcess
        Dim log As LogProcess = services.GetService(Of LogProcess)()
        If Not data.ResultadoEnvio Is Nothing Then
            Dim objControlEnvio As New BdgSilicieControlEnvio()

            Dim dtControlEnvio As DataTable = objControlEnvio.SelOnPrimaryKey(data.IdControlEnvio)

            If dtControlEnvio.Rows.Count > 0 Then
                Dim dtAsientos As DataTable = Nothing
                Dim dtAsientosBaja As DataTable = Nothing
                Dim blnTest As Boolean
                ' Only a Test value equal to "S" marks a test reply. Under Option Compare Text a
                ' lower-case "s" matches as well.
                If Not (Nz(data.ResultadoEnvio.Test, String.Empty) = "S") Then
                    blnTest = False
                Else
                    blnTest = True
                End If


                ' The control row is changed in place and saved later with the other tables.
                Dim rwControl As DataRow = dtControlEnvio.Rows(0)
                rwControl("FicheroRecibido") = data.NombreFicheroRespuesta
                rwControl("NIFEs") = data.ResultadoEnvio.Cabecera.DatosEstablecimiento.NIFEs
                rwControl("SYNOLOREs") = data.ResultadoEnvio.Cabecera.DatosEstablecimiento.SYNOLOREs
                rwControl("Test") = blnTest

                Dim dtControlEnvioLinea As DataTable = New BdgSilicieControlEnvioLinea().AddNew

                ' Error replies write the cross product of errors and requested entries. Example:
                ' 2 errors and 3 entries give 6 control lines and 6 log calls.
                If TypeOf data.ResultadoEnvio Is MensajeError Then
                    For Each objCodigoError In data.ResultadoEnvio.Cuerpo.ContenidoErrores
                        For Each idAsiento As Guid In data.IdAsientos
                            Dim rowError As DataRow = dtControlEnvioLinea.NewRow
                            rowError("IDControlEnvioLinea") = Guid.NewGuid
                            rowError("IDControlEnvio") = data.IdControlEnvio
                            rowError("IDAsiento") = idAsiento
                            rowError("CodigoError") = objCodigoError.CodigoError
                            rowError("DescripcionError") = objCodigoError.MotivoError
                            rowError("PosicionError") = objCodigoError.PosicionError
                            rowError("ValorOriginal") = objCodigoError.ValorOriginal
                            dtControlEnvioLinea.Rows.Add(rowError)

                            'Registramos el error en el log 
                            Dim dtAsientoLog As DataTable = New BdgSilicieAsiento().SelOnPrimaryKey(idAsiento)
                            If Not dtAsientoLog Is Nothing And dtAsientoLog.Rows.Count > 0 Then
                                ProcessServer.ExecuteTask(Of ClassErrors)(AddressOf Comunes.RegistrarErrorProcesoLog, New ClassErrors(dtAsientoLog.Rows(0)("NumRefInterno"), objCodigoError.MotivoError & " " & objCodigoError.PosicionError), services)
                            End If
                        Next
                    Next
                Else
                    ' Any reply that is not a MensajeError is cast to IESX4V1Sal, and the cast
                    ' throws InvalidCastException if it is some other type.
                    Dim objMensaje As IESX4V1Sal = CType(data.ResultadoEnvio, IESX4V1Sal)

                    ' These overwrite the NIFEs and SYNOLOREs set above with the typed header values.
                    rwControl("NIFEs") = objMensaje.Cabecera.DatosEstablecimiento.Nifes
                    rwControl("SYNOLOREs") = objMensaje.Cabecera.DatosEstablecimiento.SYNOLOREs

                    rwControl("EstadoCorrecto") = True
                    ' Presentation fields are written only when the reply carries them, so
                    ' existing column values are kept otherwise.
                    If Length(objMensaje.Cabecera.DatosPresentacion.CSV) > 0 Then rwControl("CSV") = objMensaje.Cabecera.DatosPresentacion.CSV
                    If Not objMensaje.Cabecera.DatosPresentacion.DatosPresentadorSolicitud Is Nothing Then
                        If Length(objMensaje.Cabecera.DatosPresentacion.DatosPresentadorSolicitud.NIFPr) > 0 Then rwControl("NIFPr") = objMensaje.Cabecera.DatosPresentacion.DatosPresentadorSolicitud.NIFPr
                        If Length(objMensaje.Cabecera.DatosPresentacion.DatosPresentadorSolicitud.RazonSocialPr) > 0 Then rwControl("RazonSocialPr") = objMensaje.Cabecera.DatosPresentacion.DatosPresentadorSolicitud.RazonSocialPr
                    End If
                    If Length(objMensaje.Cabecera.DatosPresentacion.FechaPresentacion) > 0 Then rwControl("FechaPresentacion") = objMensaje.Cabecera.DatosPresentacion.FechaPresentacion

                    Dim objAsientos As New BdgSilicieAsiento
                    Dim numReferenciaPrevio As Integer = 0
                    ' In test mode dtAsientos stays Nothing, so no entry rows are created or
                    ' re-linked.
                    If Not blnTest Then
                        Dim filtroAsiento As New Filter
                        filtroAsiento.Add(New InListFilterItem("IDAsiento", data.IdAsientos.Cast(Of Object).ToArray()))
                        dtAsientos = objAsientos.Filter(filtroAsiento)
                        ' For a modification, numReferenciaPrevio ends at the highest
                        ' NumReferenciaInterno in the reply. New modified rows are numbered after
                        ' it. Example: replies 42 and 43 give modified rows 44 and 45.
                        If data.blnModificacion Then
                            Dim numReferenciaInterno As Integer = 0
                            For Each asiento As AsientoCompletoS04TyPe In objMensaje.Cuerpo
                                numReferenciaInterno = asiento.DatosIdentificativosAsiento.NumReferenciaInterno
                                If numReferenciaInterno > numReferenciaPrevio Then
                                    numReferenciaPrevio = numReferenciaInterno
                                End If
                            Next
                        End If
                    End If

                    For Each asiento As AsientoCompletoS04TyPe In objMensaje.Cuerpo
                        ' Both ids are generated for every entry, even in test mode.
                        ' idAsientoModificacion is used only for a modification.
                        Dim idAsiento As System.Guid = System.Guid.NewGuid
                        Dim idAsientoModificacion As System.Guid = System.Guid.NewGuid
                        If Not blnTest Then
                            'Guardamos los datos del asiento
                            'Buscamos el antecesor
                            Dim numAsientoPrevio As String = asiento.DatosIdentificativosAsiento.NumAsientoPrevio

                            ' The predecessor is looked up by NumAsiento among the requested rows
                            ' and any child rows added by earlier iterations, compared without
                            ' regard to case. If none matches, no entry row is added, but the
                            ' control line below is still written.
                            Dim dtAsientoPrevio As DataRow = (From c In dtAsientos
                                                              Where Not c.IsNull("NumAsiento") AndAlso c("NumAsiento") = numAsientoPrevio _
                                                              Select c).FirstOrDefault

                            If Not dtAsientoPrevio Is Nothing Then
                                'anulamos el hijo
                                Dim dtHijo As DataRow = dtAsientos.NewRow
                                ' The child starts as a full copy of the predecessor's columns.
                                ' Then its identity, presentation date, number, type, link to the
                                ' predecessor and reference from the reply are overridden.
                                dtHijo.ItemArray = dtAsientoPrevio.ItemArray
                                dtHijo("IDAsiento") = idAsiento
                                dtHijo("FechaPresentacion") = rwControl("FechaPresentacion")
                                dtHijo("NumAsiento") = asiento.DatosIdentificativosAsiento.NumeroAsiento
                                dtHijo("TipoAsiento") = asiento.DatosIdentificativosAsiento.TipoAsiento
                                dtHijo("IDAsientoPrevio") = dtAsientoPrevio("IDAsiento")
                                dtHijo("NumAsientoPrevio") = asiento.DatosIdentificativosAsiento.NumAsientoPrevio
                                dtHijo("NumRefInterno") = asiento.DatosIdentificativosAsiento.NumReferenciaInterno
                                dtAsientos.Rows.Add(dtHijo)

                                'Si es modificacion generamos un asiento igual que el anterior en lugar de anularlo
                                If data.blnModificacion = True Then
                                    'creamos el asiento modificado
                                    Dim dtHijoModificacion As DataRow = dtAsientos.NewRow
                                    ' The modified row is also copied from the predecessor, but
                                    ' its presentation date, number and type are cleared, and it
                                    ' takes the next reference after the reply's maximum.
                                    dtHijoModificacion.ItemArray = dtAsientoPrevio.ItemArray
                                    dtHijoModificacion("IDAsiento") = idAsientoModificacion
                                    dtHijoModificacion("FechaPresentacion") = DBNull.Value
                                    dtHijoModificacion("NumAsiento") = DBNull.Value
                                    dtHijoModificacion("TipoAsiento") = DBNull.Value
                                    dtHijoModificacion("IDAsientoPrevio") = dtAsientoPrevio("IDAsiento")
                                    dtHijoModificacion("NumAsientoPrevio") = asiento.DatosIdentificativosAsiento.NumAsientoPrevio
                                    numReferenciaPrevio += 1
                                    dtHijoModificacion("NumRefInterno") = ProcessServer.ExecuteTask(Of Integer, String)(AddressOf BdgSilicieAsiento.FormatoNumReferenciaInterno, numReferenciaPrevio, services)
                                    dtAsientos.Rows.Add(dtHijoModificacion)
                                End If

                                ' Detectar si la baja tiene asientos agregados
                                If CType(dtAsientoPrevio("EsAgregado"), Boolean) = True Then

                                    Dim filtroAsientoBaja As New Filter
                                    ' Rows that point to the predecessor through IDAsientoAgregado
                                    ' are re-pointed. For a modification they point to the new
                                    ' modified row; for a cancellation the link is cleared.
                                    filtroAsientoBaja.Add(New GuidFilterItem("IDAsientoAgregado", dtAsientoPrevio("IDAsiento")))

                                    Dim dtBajaActual As DataTable = objAsientos.Filter(filtroAsientoBaja)

                                    ' Marcarlo para borrado, si tiene elementos relacionados ha de ser sustituido
                                    If dtBajaActual.Rows.Count > 0 Then
                                        For Each rowAsientosBaja As DataRow In dtBajaActual.Rows
                                            If data.blnModificacion Then
                                                rowAsientosBaja("IDAsientoAgregado") = idAsientoModificacion
                                            Else
                                                rowAsientosBaja("IDAsientoAgregado") = DBNull.Value
                                            End If

                                        Next

                                    End If

                                    ' Rows are accumulated across entries into a single table so
                                    ' they are saved in one update.
                                    If dtAsientosBaja Is Nothing Then
                                        dtAsientosBaja = dtBajaActual
                                    Else
                                        dtAsientosBaja.Merge(dtBajaActual)
                                    End If

                                End If


                            End If
                        End If

                        'Creamos el elemento de envio
                        Dim dRow As DataRow = dtControlEnvioLinea.NewRow
                        dRow("IDControlEnvioLinea") = Guid.NewGuid
                        dRow("IDControlEnvio") = data.IdControlEnvio
                        ' IDAsiento is left empty on test lines, because no entry row exists for
                        ' them.
                        If Not blnTest Then dRow("IDAsiento") = idAsiento
                        dRow("NumAsiento") = asiento.DatosIdentificativosAsiento.NumeroAsiento
                        dRow("TipoAsiento") = asiento.DatosIdentificativosAsiento.TipoAsiento
                        dRow("MotivoAnulacion") = asiento.DatosIdentificativosAsiento.MotivoAnulacion
                        dRow("NumAsientoPrevio") = asiento.DatosIdentificativosAsiento.NumAsientoPrevio
                        dRow("NumReferenciaInterno") = asiento.DatosIdentificativosAsiento.NumReferenciaInterno
                        dtControlEnvioLinea.Rows.Add(dRow)
                        ' The code reads Last right after registering, which treats it as the
                        ' element just registered. Its reference number moves into IDElement, and
                        ' NElement becomes a readable text built from NumAsientoPrevio.
                        ProcessServer.ExecuteTask(Of String)(AddressOf Comunes.RegistrarElementoProcesoLog, asiento.DatosIdentificativosAsiento.NumReferenciaInterno, services)

                        log.CreatedElements.Last.IDElement = log.CreatedElements.Last.NElement
                        If blnTest Then
                            log.CreatedElements.Last.NElement = "TEST CORRECTO. Anulación Asiento " & asiento.DatosIdentificativosAsiento.NumAsientoPrevio
                        ElseIf data.blnModificacion Then
                            log.CreatedElements.Last.NElement = "Modificado Asiento " & asiento.DatosIdentificativosAsiento.NumAsientoPrevio
                        Else
                            log.CreatedElements.Last.NElement = "Anulado Asiento " & asiento.DatosIdentificativosAsiento.NumAsientoPrevio
                        End If

                    Next
                End If
                ' The control row, entry rows, aggregated rows and control lines are saved in this
                ' order inside one transaction.
                AdminData.BeginTx()

                'Las relaciones padre hijo facilitan la integridad del contenido anulado y la limpieza del catalogo
                BusinessHelper.UpdateTable(dtControlEnvio)
                BusinessHelper.UpdateTable(dtAsientos)
                BusinessHelper.UpdateTable(dtAsientosBaja)
                BusinessHelper.UpdateTable(dtControlEnvioLinea)

                'Transaccion
                AdminData.CommitTx()
            End If
        End If
        Return log
    End Function

End Class
