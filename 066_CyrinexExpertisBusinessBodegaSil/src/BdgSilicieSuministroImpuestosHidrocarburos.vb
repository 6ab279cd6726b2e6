' Turns stored accounting entries into hydrocarbon-tax supply messages, one per establishment, and
' writes the outcome of a submitted message back to the database.
' PrepararMensajeSuministroAsientoContable validates and loads the entries. For each establishment
' header it pairs GetCabeceraMensaje with GetCuerpoMensaje, which sorts that establishment's rows
' and calls the GetDatos* builders once per row to fill each section.
' TratarRespuestaSuministroImpuestosHidrocarburos takes the reply for one control record and saves
' header status, per-entry lines and assigned entry numbers in one transaction. Both paths share
' the LogProcess service held by the ServiceProvider.
Option Compare Text

Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosHidrocarburosSuministro
Imports Cyrinex.Expertis.Business.BodegaModelos

''' <summary>
''' Every member is a shared task run through ProcessServer.ExecuteTask, so the class keeps no
''' instance state. Data moves only through task arguments, return values and the services passed
''' along. Option Compare Text above makes the late-bound string equality tests on row values ignore
''' case.
''' </summary>
Public Class BdgSilicieSuministroImpuestosHidrocarburos

    ''' <summary>
    ''' Builds one message per establishment (NIFEs plus SYNOLOREs) from the given entry IDs. It returns
    ''' Nothing, not an empty array, when there is no input, no entries are found, or duplicates are
    ''' detected.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeSuministroAsientoContable(ByVal data As DataAsientoEnvio, ByVal services As ServiceProvider) As DataSuministroImpuestosHidrocarburosResult()
        Dim Resultado As DataSuministroImpuestosHidrocarburosResult()
        If data Is Nothing OrElse data.IDAsientos Is Nothing OrElse data.IDAsientos.Count = 0 Then Exit Function
        'Comprobar número máximo de registros
        ProcessServer.ExecuteTask(Of Integer)(AddressOf BdgSilicieParametro.ValidarNumeroMaximoRegistros, data.IDAsientos.Count, services)
        'Crear filtro para cargar Asientos a partir de los IDAsientos suministrados
        Dim f As Filter = ProcessServer.ExecuteTask(Of Guid(), Filter)(AddressOf Comunes.CrearFiltroAsientos, data.IDAsientos, services)
        ' The IDs reach the database only through the filter built by Comunes. An ID with no
        ' stored entry is simply absent from dtAsientos, so the later loop works on fewer entries
        ' than were requested.
        Dim dtAsientos As DataTable = New BdgSilicieAsiento().Filter(f)
        If Not dtAsientos.Rows.Count > 0 Then Exit Function

        'Antes de preparar los ficheros de envío, hay que comprobar que no se envían asientos duplicados. SIEMPRE que afecte a Hac, Ine, AEAT
        Dim bSinDuplicados As Boolean = ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf Comunes.ComprobarAsientosDuplicados, dtAsientos, services)
        If Not bSinDuplicados Then Exit Function

        ' ReDim to -1 yields a zero-length array. From here on the function returns an empty
        ' array, never Nothing, even if GetCabecerasEnvio returns no headers.
        ReDim Resultado(-1)
        'Se recorre la tabla de cabeceras y se van cargando los distintos asientos según las series implicadas para cada caso
        Dim dtCabeceras As DataCabecerasAsientos() = ProcessServer.ExecuteTask(Of DataTable, DataCabecerasAsientos())(AddressOf Comunes.GetCabecerasEnvio, dtAsientos, services)

        ' Each header produces exactly one result, appended in the order the headers come back.
        For Each c As DataCabecerasAsientos In dtCabeceras
            Dim CabeceraEnvio As DataCabecerasAsientos = c
            Dim AsientoResult As New IESH1V1Ent
            AsientoResult.Cabecera = ProcessServer.ExecuteTask(Of DataCabecerasAsientos, CabeceraMensajeType)(AddressOf GetCabeceraMensaje, CabeceraEnvio, services)
            ' The message Id reuses the GUID that GetCabeceraMensaje just generated. Repeating the
            ' call for the same establishment therefore gives a different identifier each time.
            AsientoResult.Id = AsientoResult.Cabecera.IdentificadorMensaje

            'Obtener asientos para la cabecera
            Dim dtCuerpoMensaje As DataTable = dtAsientos.AsEnumerable.Where(Function(r) r("NIFEs") = CabeceraEnvio.Nifes AndAlso r("SYNOLOREs") = CabeceraEnvio.Caees).CopyToDataTable

            ' The rows passed here are those whose NIFEs and SYNOLOREs equal the header's Nifes
            ' and Caees, compared case-insensitively. CopyToDataTable throws on an empty
            ' selection, so each header needs at least one matching loaded row.
            Dim DatosAsientos As DataGetAsientosImpuestosHidrocarburos = ProcessServer.ExecuteTask(Of DataTable, DataGetAsientosImpuestosHidrocarburos)(AddressOf GetCuerpoMensaje, dtCuerpoMensaje, services)
            ' Starts as an empty array so a result whose body could not be built still carries a
            ' non-null ID list.
            Dim IDAsientosEnviados() As Guid = {}
            If Not DatosAsientos Is Nothing Then
                AsientoResult.Cuerpo = DatosAsientos.AsientosSilicie
                IDAsientosEnviados = DatosAsientos.IDAsientos
                'Aunque falle por cualquier motivo no se quebrará la remesa
            End If
            Dim d As DataSuministroImpuestosHidrocarburosResult = New DataSuministroImpuestosHidrocarburosResult(AsientoResult, IDAsientosEnviados)
            ' The log gathered so far is attached to this result, and a fresh LogProcess is
            ' registered right after. Errors logged while building the next establishment's body
            ' then land in that message's own log. The first result also holds anything logged
            ' earlier in this call.
            d.Log = services.GetService(Of LogProcess)()
            services.RegisterService(New LogProcess)
            ' Grows the array by one element. With two results already stored, ReDim Preserve
            ' Resultado(2) gives length 3 and the new result goes at index 2.
            ReDim Preserve Resultado(Resultado.Count)
            Resultado(Resultado.Count - 1) = d
        Next
        Return Resultado
    End Function

    ''' <summary>
    ''' Copies the establishment straight from the header, with Caees becoming SYNOLOREs and Nifes
    ''' becoming NIFEs. Nothing here reads the entries themselves.
    ''' </summary>
    <Task()> Public Shared Function GetCabeceraMensaje(ByVal data As DataCabecerasAsientos, ByVal services As ServiceProvider) As CabeceraMensajeType

        Dim de As New DatosEstablecimientoType
        de.SYNOLOREs = data.Caees
        de.NIFEs = data.Nifes
        Dim cm As New CabeceraMensajeType
        ' A new GUID string is generated on every call, so the identifier is unique per message
        ' rather than derived from its content.
        cm.IdentificadorMensaje = Guid.NewGuid().ToString
        cm.DatosEstablecimiento = de
        Return cm
    End Function

    ''' <summary>
    ''' Entries are emitted in NumRefInterno order. If any builder throws for a row, that row is
    ''' logged under its reference and dropped while the rest continue. The result is never Nothing
    ''' and may hold zero entries when every row fails.
    ''' </summary>
    <Task()> Public Shared Function GetCuerpoMensaje(ByVal dataAsientos As DataTable, ByVal services As ServiceProvider) As DataGetAsientosImpuestosHidrocarburos
        ' Ordering is by the raw column value, so references are sorted as the stored type
        ' compares them.
        Dim lst As List(Of DataRow) = (From c In dataAsientos Order By c("NumRefInterno") Select c).ToList()
        Dim AsientosSilicieArray(-1) As AsientoSH1TyPe, AsientosId(-1) As Guid
        For Each al As DataRow In lst
            Try
                Dim asientoEnvio As New AsientoSH1TyPe

                '<xs:element minOccurs="1" name="DatosIdentificadorAsiento" type="iesh:DatosIdentificativosAsiento"/>
                asientoEnvio.DatosIdentificativosAsiento = ProcessServer.ExecuteTask(Of DataRow, AsientoSH1TyPeDatosIdentificativosAsiento)(AddressOf GetDatosIdentificativosAsiento, al, services)
                '<xs:element minOccurs="1" name="DatosFechas" type="iesh:DatosFechaType"/>
                asientoEnvio.DatosFecha = ProcessServer.ExecuteTask(Of DataRow, DatosFechaType)(AddressOf GetDatosFecha, al, services)
                '<xs:element minOccurs="1" name="DatosMovimiento" type="iesh:DatosMovimientoType"/>
                asientoEnvio.DatosMovimiento = ProcessServer.ExecuteTask(Of DataRow, DatosMovimientoType)(AddressOf GetDatosMovimiento, al, services)
                '<xs:element minOccurs="0" name="DatosOperTransformacion" type="iesh:DatosOpeTransformacionType"/>
                asientoEnvio.DatosOpeTransformacion = ProcessServer.ExecuteTask(Of DataRow, DatosOpeTransformacionType)(AddressOf GetDatosOpeTransformacion, al, services)
                '<xs:element minOccurs="0" name="DatosJustificante" type="iesh:DatosJustificanteType"/>
                asientoEnvio.DatosJustificante = ProcessServer.ExecuteTask(Of DataRow, DatosJustificanteType)(AddressOf GetDatosJustificante, al, services)
                '<xs:element minOccurs="0" name="DatosOrigenDestino" type="iesh:DatosOrigenDestinoType"/>
                asientoEnvio.DatosOrigenDestino = ProcessServer.ExecuteTask(Of DataRow, DatosOrigenDestinoType)(AddressOf GetDatosOrigenDestino, al, services)
                '<xs:element minOccurs="0" name="DatosRepercusion" type="iesh:DatosRepercusionType"/>
                asientoEnvio.DatosRepercusion = ProcessServer.ExecuteTask(Of DataRow, DatosRepercusionType)(AddressOf GetDatosRepercusion, al, services)
                '<xs:element minOccurs="1" name="DatosProductoTypeHidrocarburos" type="iesh:DatosProductoTypeHidrocarburos"/>
                asientoEnvio.DatosProducto = ProcessServer.ExecuteTask(Of DataRow, Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosHidrocarburosSuministro.DatosProductoTypeHidrocarburos)(AddressOf GetDatosProducto, al, services)
                '<xs:element minOccurs="0" name="Observaciones" type="iesl:Max200Text"/>

                If Length(al("Observaciones")) Then asientoEnvio.Observaciones = CType(al("Observaciones"), String)

                ' The ID and the entry are appended only after every builder for the row has
                ' succeeded, which keeps both arrays in step. With three rows where the second
                ' throws, each array ends with two elements, for the first and third rows.
                ReDim Preserve AsientosId(AsientosId.Count)
                AsientosId(AsientosId.Count - 1) = CType(al("IDAsiento"), Guid)

                ReDim Preserve AsientosSilicieArray(AsientosSilicieArray.Length)
                AsientosSilicieArray(AsientosSilicieArray.Length - 1) = asientoEnvio
            Catch ex As Exception
                ' The error is keyed by NumRefInterno. The three | markers in the message template
                ' are filled in order with the quoted reference, a line break and the exception
                ' text.
                Dim c As New ClassErrors
                c.Elements = CStr(al("NumRefInterno"))
                c.MessageError = ParseFormatString(AdminData.GetMessageText("Se ha producido el siguiente error al procesar el Asiento |, no se enviará:||"), Quoted(CStr(al("NumRefInterno"))), Environment.NewLine, ex.Message)
                ProcessServer.ExecuteTask(Of ClassErrors)(AddressOf Comunes.RegistrarErrorProcesoLog, c, services)
            End Try
        Next
        ' Index i of the entries array and of the ID array always describe the same source row.
        Return New DataGetAsientosImpuestosHidrocarburos(AsientosSilicieArray, AsientosId)
    End Function

#Region " >>>>> SuministroImpuestosHidrocarburos "

    ''' <summary>
    ''' Each column is copied only when its Length is non-zero, leaving the property unset
    ''' otherwise. Unlike the other section builders, this one always returns an object, even when
    ''' both columns are empty.
    ''' </summary>
    <Task()> Public Shared Function GetDatosIdentificativosAsiento(ByVal data As DataRow, ByVal services As ServiceProvider) As AsientoSH1TyPeDatosIdentificativosAsiento
        Dim d As New AsientoSH1TyPeDatosIdentificativosAsiento
        If Length(data("NumRefInterno")) Then d.NumReferenciaInterno = CStr(data("NumRefInterno"))
        If Length(data("NumAsientoPrevio")) Then d.NumAsientoPrevio = CStr(data("NumAsientoPrevio"))
        Return d
    End Function

    ''' <summary>
    ''' Returns Nothing when both dates are empty, so the whole date section is left out.
    ''' FechaRegistroContableSpecified is set with the value because that flag marks the optional
    ''' value-type date as present for serialization.
    ''' </summary>
    <Task()> Public Shared Function GetDatosFecha(ByVal data As DataRow, ByVal services As ServiceProvider) As DatosFechaType
        Dim d As DatosFechaType
        If Length(data("FechaMovimiento")) = 0 AndAlso Length(data("FechaRegistroContable")) = 0 Then Exit Function
        d = New DatosFechaType()
        If Length(data("FechaMovimiento")) Then d.FechaMovimiento = CDate(data("FechaMovimiento"))
        If Length(data("FechaRegistroContable")) Then
            d.FechaRegistroContableSpecified = True
            d.FechaRegistroContable = CDate(data("FechaRegistroContable"))
        End If
        Return d
    End Function

    ''' <summary>
    ''' Returns Nothing only if all three columns are empty. Otherwise just the filled ones are
    ''' copied, with DifMenos going to DiferenciasDeMenos.
    ''' </summary>
    <Task()> Public Shared Function GetDatosMovimiento(ByVal data As DataRow, ByVal services As ServiceProvider) As DatosMovimientoType
        Dim d As DatosMovimientoType
        If Length(data("TipoMovimiento")) = 0 AndAlso Length(data("DifMenos")) = 0 AndAlso Length(data("Regimen")) = 0 Then Exit Function
        d = New DatosMovimientoType()
        If Length(data("TipoMovimiento")) Then d.TipoMovimiento = CStr(data("TipoMovimiento"))
        If Length(data("DifMenos")) Then d.DiferenciasDeMenos = CStr(data("DifMenos"))
        If Length(data("Regimen")) Then d.Regimen = CStr(data("Regimen"))
        Return d
    End Function

    ''' <summary>
    ''' Returns Nothing when all four transformation columns are empty, which drops this optional
    ''' section from the entry. The UniFabProc* columns feed the UniProcFrac* properties.
    ''' </summary>
    <Task()> Public Shared Function GetDatosOpeTransformacion(ByVal data As DataRow, ByVal services As ServiceProvider) As DatosOpeTransformacionType
        Dim d As DatosOpeTransformacionType
        If Length(data("TipTransformacion")) = 0 AndAlso Length(data("NumOpTransformacion")) = 0 AndAlso Length(data("UniFabProcCod")) = 0 AndAlso Length(data("UniFabProcDesc")) = 0 Then Exit Function
        d = New DatosOpeTransformacionType()
        If Length(data("TipTransformacion")) Then d.TipoOpTransformacion = CStr(data("TipTransformacion"))
        If Length(data("NumOpTransformacion")) Then d.NumOpTransformacion = CStr(data("NumOpTransformacion"))
        If Length(data("UniFabProcCod")) Then d.UniProcFracCodigo = CStr(data("UniFabProcCod"))
        If Length(data("UniFabProcDesc")) Then d.UniProcFracDescripcion = CStr(data("UniFabProcDesc"))
        Return d
    End Function

    ''' <summary>
    ''' Both the receipt type and its number must be empty for the section to be omitted. A single
    ''' filled column is enough to emit it with the other property unset.
    ''' </summary>
    <Task()> Public Shared Function GetDatosJustificante(ByVal data As DataRow, ByVal services As ServiceProvider) As DatosJustificanteType
        Dim d As DatosJustificanteType
        If Length(data("TipoJustificante")) = 0 AndAlso Length(data("NumJustificante")) = 0 Then Exit Function
        d = New DatosJustificanteType()
        If Length(data("TipoJustificante")) Then d.TipoJustificante = CStr(data("TipoJustificante"))
        If Length(data("NumJustificante")) Then d.NumJustificante = CStr(data("NumJustificante"))
        Return d
    End Function

    ''' <summary>
    ''' Returns Nothing only when all four origin/destination columns are empty. The OD_SYNOLOR_SEED
    ''' column maps to OD_SYNOLOR_Seed.
    ''' </summary>
    <Task()> Public Shared Function GetDatosOrigenDestino(ByVal data As DataRow, ByVal services As ServiceProvider) As DatosOrigenDestinoType
        Dim d As DatosOrigenDestinoType
        If Length(data("OD_TipDocumentoIdent")) = 0 AndAlso Length(data("OD_NUMDocumentoIdent")) = 0 AndAlso Length(data("OD_RazonSocial")) = 0 AndAlso Length(data("OD_SYNOLOR_SEED")) = 0 Then Exit Function
        d = New DatosOrigenDestinoType()
        If Length(data("OD_TipDocumentoIdent")) Then d.OD_TipDocumentoIdent = CStr(data("OD_TipDocumentoIdent"))
        If Length(data("OD_NUMDocumentoIdent")) Then d.OD_NUMDocumentoIdent = CStr(data("OD_NUMDocumentoIdent"))
        If Length(data("OD_RazonSocial")) Then d.OD_RazonSocial = CStr(data("OD_RazonSocial"))
        If Length(data("OD_SYNOLOR_SEED")) Then d.OD_SYNOLOR_Seed = CStr(data("OD_SYNOLOR_SEED"))
        Return d
    End Function

    ''' <summary>
    ''' Same pattern for the three REP_ columns. Any one filled value produces a section carrying
    ''' just the filled properties.
    ''' </summary>
    <Task()> Public Shared Function GetDatosRepercusion(ByVal data As DataRow, ByVal services As ServiceProvider) As DatosRepercusionType
        Dim d As DatosRepercusionType
        If Length(data("REP_TipDocumentoIdent")) = 0 AndAlso Length(data("REP_NUMDocumentoIdent")) = 0 AndAlso Length(data("REP_RazonSocial")) = 0 Then Exit Function
        d = New DatosRepercusionType()
        If Length(data("REP_TipDocumentoIdent")) Then d.REP_TipDocumentoIdent = CStr(data("REP_TipDocumentoIdent"))
        If Length(data("REP_NUMDocumentoIdent")) Then d.REP_NUMDocumentoIdent = CStr(data("REP_NUMDocumentoIdent"))
        If Length(data("REP_RazonSocial")) Then d.REP_RazonSocial = CStr(data("REP_RazonSocial"))
        Return d
    End Function

    ''' <summary>
    ''' The guard checks eight product columns but not PoderCalorifico. A row with only
    ''' PoderCalorifico filled gets no product section at all, and GetDatosHidrocarburos is never
    ''' reached for it.
    ''' </summary>
    <Task()> Public Shared Function GetDatosProducto(ByVal data As DataRow, ByVal services As ServiceProvider) As DatosProductoTypeHidrocarburos
        Dim d As DatosProductoTypeHidrocarburos
        If Length(data("Epigrafe")) = 0 AndAlso Length(data("CodigoEpigrafe")) = 0 AndAlso Length(data("CodigoNC")) = 0 AndAlso Length(data("Densidad")) = 0 AndAlso Length(data("DescripcionProducto")) = 0 AndAlso Length(data("RefProducto")) = 0 AndAlso Length(data("UnidadMedida")) = 0 AndAlso Length(data("Cantidad")) = 0 Then Exit Function
        d = New DatosProductoTypeHidrocarburos()
        If Length(data("Epigrafe")) Then d.EpigrafeFiscal = CStr(data("Epigrafe"))
        If Length(data("CodigoEpigrafe")) Then d.CodigoEpigrafe = CStr(data("CodigoEpigrafe"))
        If Length(data("CodigoNC")) Then d.CodigoNC = CStr(data("CodigoNC"))
        ' Densidad is converted with CDec, and DensidadSpecified is raised so the decimal is
        ' written. When the column is empty, both stay at their defaults.
        If Length(data("Densidad")) Then
            d.DensidadSpecified = True
            d.Densidad = CDec(data("Densidad"))
        End If
        If Length(data("DescripcionProducto")) Then d.DescripcionProducto = CStr(data("DescripcionProducto"))
        If Length(data("RefProducto")) Then d.RefProducto = CStr(data("RefProducto"))
        If Length(data("UnidadMedida")) Then d.UnidadMedida = CStr(data("UnidadMedida"))
        If Length(data("Cantidad")) Then d.Cantidad = CDec(data("Cantidad"))
        ' Built last from the same row, and Nothing whenever PoderCalorifico is empty.
        d.DatosHidrocarburos = ProcessServer.ExecuteTask(Of DataRow, DatosProductoTypeHidrocarburosDatosHidrocarburos)(AddressOf GetDatosHidrocarburos, data, services)
        Return d
    End Function

    ''' <summary>
    ''' d is assigned only when PoderCalorifico has a value. Otherwise the function returns Nothing
    ''' and the subsection is omitted.
    ''' </summary>
    <Task()> Public Shared Function GetDatosHidrocarburos(ByVal data As DataRow, ByVal services As ServiceProvider) As DatosProductoTypeHidrocarburosDatosHidrocarburos
        Dim d As DatosProductoTypeHidrocarburosDatosHidrocarburos
        If Length(data("PoderCalorifico")) Then
            d = New DatosProductoTypeHidrocarburosDatosHidrocarburos()
            d.PoderCalorifico = CDec(data("PoderCalorifico"))
        End If
        Return d
    End Function

#End Region

    ''' <summary>
    ''' Returns the LogProcess registered when the call starts, which also receives the elements
    ''' logged inside. Nothing is written when ResultadoEnvio is Nothing or no control record
    ''' matches IdControlEnvio.
    ''' </summary>
    <Task()> Public Shared Function TratarRespuestaSuministroImpuestosHidrocarburos(ByVal data As DataTratarRespuesta, ByVal services As ServiceProvider) As LogProcess
        Dim Log As LogProcess = services.GetService(Of LogProcess)()
        If Not data.ResultadoEnvio Is Nothing Then
            '1nd Grabar el resultado del Envio
            Dim dtControlEnvio As DataTable = New BdgSilicieControlEnvio().SelOnPrimaryKey(data.IdControlEnvio)
            If dtControlEnvio.Rows.Count > 0 Then
                'Cabecera
                Dim dtAsientos As DataTable = Nothing
                ' In both outcomes the control header row records the received file name and the
                ' establishment reported in the reply header.
                Dim drv As DataRow = dtControlEnvio.Rows(0)
                drv("FicheroRecibido") = data.NombreFicheroRespuesta
                drv("NIFEs") = data.ResultadoEnvio.Cabecera.DatosEstablecimiento.NIFEs
                drv("SYNOLOREs") = data.ResultadoEnvio.Cabecera.DatosEstablecimiento.SYNOLOREs
                ' AddNew supplies an empty table shaped like the line table. Every new line, error
                ' or success, is added here and saved in one go at the end.
                Dim dtControlEnvioLinea As DataTable = New BdgSilicieControlEnvioLinea().AddNew()
                'Resultado Error
                If TypeOf (data.ResultadoEnvio) Is MensajeError Then
                    ' For an error reply, every reported error is recorded against every submitted
                    ' entry ID: two errors and three IDs give six lines. drv is reused for these
                    ' new rows, while the header edits made above stay in dtControlEnvio.
                    For Each IDError In data.ResultadoEnvio.Cuerpo.ContenidoErrores
                        For Each iAsiento As Guid In data.IdAsientos
                            drv = dtControlEnvioLinea.NewRow()
                            drv("IDControlEnvioLinea") = Guid.NewGuid
                            drv("IDControlEnvio") = data.IdControlEnvio
                            drv("IDAsiento") = iAsiento
                            drv("CodigoError") = IDError.CodigoError
                            drv("DescripcionError") = IDError.MotivoError
                            drv("PosicionError") = IDError.PosicionError
                            drv("ValorOriginal") = IDError.ValorOriginal

                            dtControlEnvioLinea.Rows.Add(drv)
                        Next
                    Next
                Else
                    ' Only this branch marks the control record as correct and stores the
                    ' presentation date and CSV returned in the reply.
                    Dim resOK As IESH1V1Sal = data.ResultadoEnvio

                    drv("NIFEs") = resOK.Cabecera.DatosEstablecimiento.NIFEs
                    drv("SYNOLOREs") = resOK.Cabecera.DatosEstablecimiento.SYNOLOREs
                    drv("EstadoCorrecto") = True
                    drv("FechaPresentacion") = resOK.Cabecera.DatosPresentacion.FechaPresentacion
                    drv("CSV") = resOK.Cabecera.DatosPresentacion.CSV

                    ' The presenter block is optional in the reply. Each of its two values is
                    ' copied only when present and non-empty.
                    If Not resOK.Cabecera.DatosPresentacion.DatosPresentadorSolicitud Is Nothing Then
                        If Length(resOK.Cabecera.DatosPresentacion.DatosPresentadorSolicitud.NIFPr) > 0 Then drv("NIFPr") = resOK.Cabecera.DatosPresentacion.DatosPresentadorSolicitud.NIFPr
                        If Length(resOK.Cabecera.DatosPresentacion.DatosPresentadorSolicitud.RazonSocialPr) > 0 Then drv("RazonSocialPr") = resOK.Cabecera.DatosPresentacion.DatosPresentadorSolicitud.RazonSocialPr
                    End If

                    Dim f As New Filter
                    f.Add(New InListFilterItem("IDAsiento", data.IdAsientos.Cast(Of Object).ToArray(), FilterType.Guid))
                    ' Loads just the columns needed to match reply entries and to store their
                    ' assigned number, type and presentation date. These rows are written back
                    ' later in the transaction.
                    dtAsientos = New BdgSilicieAsiento().Filter(f, , "IDAsiento, NumRefInterno, FechaPresentacion, NumAsiento, TipoAsiento")

                    ' Each reply entry is matched to a stored row by NumRefInterno,
                    ' case-insensitively. A reply entry with no match gets no line and no update,
                    ' but its reference is still logged.
                    For Each ao In resOK.Cuerpo
                        ' If several loaded rows share a reference, FirstOrDefault takes the
                        ' first, and only that row is updated.
                        Dim id As DataRow = dtAsientos.AsEnumerable.Where(Function(r) r("NumRefInterno") = ao.DatosIdentificativosAsiento.NumReferenciaInterno).FirstOrDefault()
                        If Not id Is Nothing Then
                            id("FechaPresentacion") = resOK.Cabecera.DatosPresentacion.FechaPresentacion
                            id("NumAsiento") = ao.DatosIdentificativosAsiento.NumeroAsiento
                            id("TipoAsiento") = ao.DatosIdentificativosAsiento.TipoAsiento

                            Dim drNew As DataRow = dtControlEnvioLinea.NewRow()
                            drNew("IDControlEnvioLinea") = Guid.NewGuid
                            drNew("IDControlEnvio") = data.IdControlEnvio
                            drNew("IDAsiento") = id("IDAsiento")
                            drNew("NumAsiento") = ao.DatosIdentificativosAsiento.NumeroAsiento
                            drNew("TipoAsiento") = ao.DatosIdentificativosAsiento.TipoAsiento
                            dtControlEnvioLinea.Rows.Add(drNew)
                        End If
                        ProcessServer.ExecuteTask(Of String)(AddressOf Comunes.RegistrarElementoProcesoLog, ao.DatosIdentificativosAsiento.NumReferenciaInterno, services)
                    Next
                End If

                ' Header, lines and entry updates are written inside one transaction, so they are
                ' committed together.
                AdminData.BeginTx()

                BusinessHelper.UpdateTable(dtControlEnvio)
                BusinessHelper.UpdateTable(dtControlEnvioLinea)
                BusinessHelper.UpdateTable(dtAsientos)

                AdminData.CommitTx()
            End If
        End If
        Return Log
    End Function

End Class
