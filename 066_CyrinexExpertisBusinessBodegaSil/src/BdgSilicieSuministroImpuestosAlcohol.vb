' Builds alcohol excise supply messages from stored ledger entries (asientos) and processes the
' replies that come back for them. PrepararMensajeSuministroAsientoContable loads the requested
' entries and groups them by establishment NIF and code. For each group it fills a header through
' GetCabeceraMensaje and a body through GetCuerpoMensaje, whose per-row GetDatos* builders turn
' sets of columns into optional message sections. TratarRespuestaSuministroImpuestosAlcohol writes
' a reply's errors or acceptance data onto a send-control header, its lines and the entries, then
' saves the three tables in one transaction. Both ends work with the LogProcess held in the
' ServiceProvider, and Option Compare Text makes plain string comparisons in this file ignore
' case.
Option Compare Text

Imports System.Linq
Imports System.Data
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlcoholSuministro
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.General

''' <summary>
''' Every member is Shared and runs as a task through ProcessServer.ExecuteTask, so state passes
''' only through arguments, the ServiceProvider and the database.
''' </summary>
Public Class BdgSilicieSuministroImpuestosAlcohol

#Region "Preparación de mensaje de suministro"

    ''' <summary>
    ''' Returns one result per establishment group, each pairing a ready message with the IDs of the
    ''' entries actually placed in its body. The function returns Nothing when no IDs are given,
    ''' when the filter finds no rows, or when the duplicate check returns False, because each of
    ''' these paths ends without a Return.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeSuministroAsientoContable(ByVal data As DataAsientoEnvio, ByVal services As ServiceProvider) As DataSuministroImpuestosAlcoholResult()

        'No hay asientos que procesar. => Fin de proceso
        If (data Is Nothing OrElse data.IDAsientos Is Nothing OrElse data.IDAsientos.Count = 0) Then Return Nothing

        ' Comprobacion: Acotar el numero maximo de registros
        ProcessServer.ExecuteTask(Of Integer)(AddressOf BdgSilicieParametro.ValidarNumeroMaximoRegistros, data.IDAsientos.Count, services)

        ' Filtramos los asientos a enviar
        Dim f As Filter = ProcessServer.ExecuteTask(Of Guid(), Filter)(AddressOf Comunes.CrearFiltroAsientos, data.IDAsientos, services)
        ' Only the entries whose IDs were requested are loaded; later grouping and body building
        ' work on this one table.
        Dim dt As DataTable = New BdgSilicieAsiento().Filter(f, , )

        If (dt.Rows.Count > 0) Then

            ' Comprobamos que, en los asientos recuperados, no hay asientos duplicados.
            If (ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf Comunes.ComprobarAsientosDuplicados, dt, services)) Then

                Dim final As DataSuministroImpuestosAlcoholResult() = New DataSuministroImpuestosAlcoholResult() {}
                ' Each header item carries Nifes and Caees, which become the establishment data of
                ' one message.
                Dim cabeceras As DataCabecerasAsientos() = ProcessServer.ExecuteTask(Of DataTable, DataCabecerasAsientos())(AddressOf Comunes.GetCabecerasEnvio, dt, services)

                For Each y As DataCabecerasAsientos In cabeceras

                    ' The loop variable is copied into a local so the LINQ query below reads a
                    ' fixed value for this iteration.
                    Dim dv = y
                    Dim mensaje As New ImpuestosAlcoholSuministro.IESA1V1Ent()
                    mensaje.Cabecera = ProcessServer.ExecuteTask(Of DataCabecerasAsientos, CabeceraMensajeType)(AddressOf GetCabeceraMensaje, y, services)
                    ' The message Id reuses the header's identifier, a new Guid string for every
                    ' message, so the two always match.
                    mensaje.Id = mensaje.Cabecera.IdentificadorMensaje
                    ' Test is set to "S" only in test mode; otherwise it stays unset.
                    If (data.ModoTest) Then mensaje.Test = "S"

                    ' Recupera los asientos recuperados que deben ir en el mensaje y los que no
                    Dim dtQueVan As DataTable = (From c In dt Where c("NIFEs") = dv.Nifes AndAlso c("SYNOLOREs") = dv.Caees).CopyToDataTable()

                    ' Cumplimentamos la informacion del mensaje
                    Dim infoCuerpoMensaje As DataGetAsientosImpuestosAlcohol = ProcessServer.ExecuteTask(Of DataTable, DataGetAsientosImpuestosAlcohol)(AddressOf GetCuerpoMensaje, dtQueVan, services)

                    Dim idAsientos() As Guid = New Guid() {}

                    ' When no body comes back, the message has no Cuerpo and the ID list stays
                    ' empty.
                    If (Not infoCuerpoMensaje Is Nothing) Then

                        mensaje.Cuerpo = infoCuerpoMensaje.AsientosSilicie
                        idAsientos = infoCuerpoMensaje.IdAsientos

                    End If

                    ' The IDs stored with the message are those that made it into the body, not
                    ' all requested IDs.
                    Dim LogMensaje As New DataSuministroImpuestosAlcoholResult(mensaje, idAsientos)

                    ' The result keeps the LogProcess that was active while this group was built,
                    ' including any row errors logged by GetCuerpoMensaje.
                    LogMensaje.Log = services.GetService(Of LogProcess)()
                    ' Registering a fresh LogProcess after capturing the current one gives the
                    ' next group its own log, provided RegisterService replaces the existing
                    ' entry.
                    services.RegisterService(New LogProcess())

                    ' The array grows by one per group: with 0 items, ReDim final(0) gives length
                    ' 1 and index 0 is filled; with 1 item, ReDim final(1) gives length 2 and
                    ' index 1 is filled.
                    ReDim Preserve final(final.Count)
                    final(final.Count - 1) = LogMensaje
                Next

                Return final
            End If
        End If

    End Function


    ''' <summary>
    ''' Builds the header for one establishment group, copying Caees into SYNOLOREs and Nifes into
    ''' NIFEs.
    ''' </summary>
    <Task()> Public Shared Function GetCabeceraMensaje(ByVal data As DataCabecerasAsientos, ByVal services As ServiceProvider) As CabeceraMensajeType

        Dim CodEstablecimiento As New ImpuestosAlcoholSuministro.DatosEstablecimientoType()

        CodEstablecimiento.SYNOLOREs = data.Caees
        CodEstablecimiento.NIFEs = data.Nifes

        Dim mensaje As New ImpuestosAlcoholSuministro.CabeceraMensajeType()
        ' A new Guid is drawn on every call, so two messages for the same establishment still get
        ' different identifiers.
        mensaje.IdentificadorMensaje = Guid.NewGuid().ToString()
        mensaje.DatosEstablecimiento = CodEstablecimiento
        Return mensaje

    End Function

    ''' <summary>
    ''' Converts the rows of one group into the entry array of a message body, along with the
    ''' matching entry IDs. A row that throws anywhere in its builders is reported to the process
    ''' log and skipped, so the rest of the group is still sent.
    ''' </summary>
    <Task()> Public Shared Function GetCuerpoMensaje(ByVal dataAsientos As DataTable, ByVal services As ServiceProvider) As DataGetAsientosImpuestosAlcohol

        ' Sorting by NumRefInterno sets the order of entries in the message, and the ID array
        ' follows the same order.
        Dim list = (From c In dataAsientos Order By c("NumRefInterno") Select c).ToList()
        Dim asientos As ImpuestosAlcoholSuministro.AsientoSA1TyPe() = New ImpuestosAlcoholSuministro.AsientoSA1TyPe() {}
        Dim lstIDasientos As Guid() = New Guid() {}

        For Each dr As DataRow In list

            ' The try covers one row, so a failure drops only that row and never ends the whole
            ' body.
            Try

                Dim Asiento As New ImpuestosAlcoholSuministro.AsientoSA1TyPe()
                Asiento.DatosIdentificativosAsiento = ProcessServer.ExecuteTask(Of DataRow, ImpuestosAlcoholSuministro.AsientoSA1TyPeDatosIdentificativosAsiento)(AddressOf GetDatosIdentificativosAsiento, dr, services)
                Asiento.DatosFecha = ProcessServer.ExecuteTask(Of DataRow, DatosFechaType)(AddressOf GetDatosFecha, dr, services)
                Asiento.DatosMovimiento = ProcessServer.ExecuteTask(Of DataRow, DatosMovimientoType)(AddressOf GetDatosMovimiento, dr, services)
                Asiento.DatosOpeTransformacion = ProcessServer.ExecuteTask(Of DataRow, DatosOpeTransformacionType)(AddressOf GetDatosOpeTransformacion, dr, services)
                Asiento.DatosJustificante = ProcessServer.ExecuteTask(Of DataRow, ImpuestosAlcoholSuministro.DatosJustificanteType)(AddressOf GetDatosJustificante, dr, services)
                Asiento.DatosOrigenDestino = ProcessServer.ExecuteTask(Of DataRow, DatosOrigenDestinoType)(AddressOf GetDatosOrigenDestino, dr, services)
                Asiento.DatosRepercusion = ProcessServer.ExecuteTask(Of DataRow, DatosRepercusionType)(AddressOf GetDatosRepercusion, dr, services)
                Asiento.DatosProducto = ProcessServer.ExecuteTask(Of DataRow, DatosProductoFabricacionAlcoholType)(AddressOf GetDatosProducto, dr, services)

                ' Observaciones is set only when non-empty, so an empty value leaves the element
                ' unset.
                If (Length(dr("Observaciones")) <> 0) Then Asiento.Observaciones = dr("Observaciones")

                ' Both arrays grow only after every builder has succeeded, which keeps them the
                ' same length and index-aligned. Entry k in the message always has its ID at
                ' position k, and the response handler maps an error at entry N to
                ' IdAsientos(N-1).
                ReDim Preserve lstIDasientos(lstIDasientos.Count)
                lstIDasientos(lstIDasientos.Count - 1) = dr("IDAsiento")
                ReDim Preserve asientos(asientos.Length)
                asientos(asientos.Length - 1) = Asiento

            Catch ex As Exception

                ' The error names the row by NumRefInterno and carries the exception text; nothing
                ' of this row reaches either array.
                Dim NewMsg As New ClassErrors()

                NewMsg.Elements = dr("NumRefInterno")
                NewMsg.MessageError = ParseFormatString(AdminData.GetMessageText("Se ha producido el siguiente error al procesar el Asiento |, no se enviará:||"), _
                    Quoted(dr("NumRefInterno")), Environment.NewLine, ex.Message)

                ProcessServer.ExecuteTask(Of ClassErrors)(AddressOf Comunes.RegistrarErrorProcesoLog, NewMsg, services)

            End Try
        Next

        ' If every row fails, the body is built with two empty arrays rather than Nothing.
        Dim cuerpoMensaje As New DataGetAsientosImpuestosAlcohol(asientos, lstIDasientos)

        Return cuerpoMensaje

    End Function

    ''' <summary>
    ''' Unlike the other builders, this one always returns an object, even when both columns are
    ''' empty.
    ''' </summary>
    <Task()> Public Shared Function GetDatosIdentificativosAsiento(ByVal data As DataRow, ByVal services As ServiceProvider) As ImpuestosAlcoholSuministro.AsientoSA1TyPeDatosIdentificativosAsiento

        Dim AsientoDI As New ImpuestosAlcoholSuministro.AsientoSA1TyPeDatosIdentificativosAsiento()

        If (Length(data("NumRefInterno")) <> 0) Then AsientoDI.NumReferenciaInterno = data("NumRefInterno")
        If (Length(data("NumAsientoPrevio")) <> 0) Then AsientoDI.NumAsientoPrevio = data("NumAsientoPrevio")

        Return AsientoDI

    End Function

    ''' <summary>
    ''' Returns Nothing when both date columns are empty, so the date section is left out of the
    ''' entry.
    ''' </summary>
    <Task()> Public Shared Function GetDatosFecha(ByVal data As DataRow, ByVal services As ServiceProvider) As DatosFechaType

        Dim Fecha As DatosFechaType = Nothing

        If (Length(data("FechaMovimiento")) <> 0 OrElse Length(data("FechaRegistroContable")) <> 0) Then

            Fecha = New DatosFechaType()

            If (Length(data("FechaMovimiento")) <> 0) Then Fecha.FechaMovimiento = data("FechaMovimiento")
            If (Length(data("FechaRegistroContable")) <> 0) Then
                ' The Specified flag tells the XML serializer to emit this value-type field;
                ' without it the date would not be written.
                Fecha.FechaRegistroContableSpecified = True
                Fecha.FechaRegistroContable = data("FechaRegistroContable")
            End If

        End If

        Return Fecha

    End Function

    ''' <summary>
    ''' Returns Nothing unless at least one of the three movement columns has a value; each column
    ''' is copied only when non-empty.
    ''' </summary>
    <Task()> Public Shared Function GetDatosMovimiento(ByVal data As DataRow, ByVal services As ServiceProvider) As DatosMovimientoType

        Dim dtoDatosMovimiento As DatosMovimientoType = Nothing

        If (Length(data("TipoMovimiento")) <> 0 OrElse
                Length(data("DifMenos")) <> 0 OrElse
                Length(data("Regimen")) <> 0) Then

            dtoDatosMovimiento = New DatosMovimientoType()

            If (Length(data("TipoMovimiento")) <> 0) Then dtoDatosMovimiento.TipoMovimiento = data("TipoMovimiento")
            If (Length(data("DifMenos")) <> 0) Then dtoDatosMovimiento.DiferenciasDeMenos = data("DifMenos")
            If (Length(data("Regimen")) <> 0) Then dtoDatosMovimiento.Regimen = data("Regimen")

        End If

        Return dtoDatosMovimiento

    End Function

    ''' <summary>
    ''' Returns Nothing unless at least one of the four transformation columns has a value; each
    ''' column is copied only when non-empty.
    ''' </summary>
    <Task()> Public Shared Function GetDatosOpeTransformacion(ByVal data As DataRow, ByVal services As ServiceProvider) As DatosOpeTransformacionType

        Dim DatosOpeTransformacion As DatosOpeTransformacionType = Nothing

        If (Length(data("TipTransformacion")) <> 0 OrElse
                Length(data("NumOpTransformacion")) <> 0 OrElse
                Length(data("UniFabProcCod")) <> 0 OrElse
                Length(data("UniFabProcDesc")) <> 0) Then

            DatosOpeTransformacion = New DatosOpeTransformacionType()

            If (Length(data("TipTransformacion")) <> 0) Then DatosOpeTransformacion.TipoOpTransformacion = data("TipTransformacion")
            If (Length(data("NumOpTransformacion")) <> 0) Then DatosOpeTransformacion.NumOpTransformacion = data("NumOpTransformacion")
            If (Length(data("UniFabProcCod")) <> 0) Then DatosOpeTransformacion.UniProcFracCodigo = data("UniFabProcCod")
            If (Length(data("UniFabProcDesc")) <> 0) Then DatosOpeTransformacion.UniProcFracDescripcion = data("UniFabProcDesc")

        End If

        Return DatosOpeTransformacion

    End Function

    ''' <summary>
    ''' Returns Nothing unless the document type or number has a value.
    ''' </summary>
    <Task()> Public Shared Function GetDatosJustificante(ByVal data As DataRow, ByVal services As ServiceProvider) As DatosJustificanteType

        Dim dtoDatosJustificante As DatosJustificanteType = Nothing

        If (Length(data("TipoJustificante")) <> 0 OrElse
                Length(data("NumJustificante")) <> 0) Then

            dtoDatosJustificante = New ImpuestosAlcoholSuministro.DatosJustificanteType()

            If (Length(data("TipoJustificante")) <> 0) Then dtoDatosJustificante.TipoJustificante = data("TipoJustificante")
            If (Length(data("NumJustificante")) <> 0) Then dtoDatosJustificante.NumJustificante = data("NumJustificante")

        End If

        Return dtoDatosJustificante

    End Function

    ''' <summary>
    ''' Returns Nothing unless at least one origin or destination column has a value; each column is
    ''' copied only when non-empty.
    ''' </summary>
    <Task()> Public Shared Function GetDatosOrigenDestino(ByVal data As DataRow, ByVal services As ServiceProvider) As DatosOrigenDestinoType

        Dim DatosOrigenDestino As DatosOrigenDestinoType = Nothing

        If (Length(data("OD_TipDocumentoIdent")) <> 0 OrElse
                Length(data("OD_NUMDocumentoIdent")) <> 0 OrElse
                Length(data("OD_RazonSocial")) <> 0 OrElse
                Length(data("OD_SYNOLOR_SEED")) <> 0) Then

            DatosOrigenDestino = New DatosOrigenDestinoType()

            If (Length(data("OD_TipDocumentoIdent")) <> 0) Then DatosOrigenDestino.OD_TipDocumentoIdent = data("OD_TipDocumentoIdent")
            If (Length(data("OD_NUMDocumentoIdent")) <> 0) Then DatosOrigenDestino.OD_NUMDocumentoIdent = data("OD_NUMDocumentoIdent")
            If (Length(data("OD_RazonSocial")) <> 0) Then DatosOrigenDestino.OD_RazonSocial = data("OD_RazonSocial")
            If (Length(data("OD_SYNOLOR_SEED")) <> 0) Then DatosOrigenDestino.OD_SYNOLOR_Seed = data("OD_SYNOLOR_SEED")

        End If

        Return DatosOrigenDestino

    End Function

    ''' <summary>
    ''' Returns Nothing unless at least one of the three REP_ columns has a value.
    ''' </summary>
    <Task()> Public Shared Function GetDatosRepercusion(ByVal data As DataRow, ByVal services As ServiceProvider) As DatosRepercusionType

        Dim DatosRep As DatosRepercusionType = Nothing

        If (Length(data("REP_TipDocumentoIdent")) <> 0 OrElse
            Length(data("REP_NUMDocumentoIdent")) <> 0 OrElse
            Length(data("REP_RazonSocial")) <> 0) Then

            DatosRep = New DatosRepercusionType()

            If (Length(data("REP_TipDocumentoIdent")) <> 0) Then DatosRep.REP_TipDocumentoIdent = data("REP_TipDocumentoIdent")
            If (Length(data("REP_NUMDocumentoIdent")) <> 0) Then DatosRep.REP_NUMDocumentoIdent = data("REP_NUMDocumentoIdent")
            If (Length(data("REP_RazonSocial")) <> 0) Then DatosRep.REP_RazonSocial = data("REP_RazonSocial")

        End If

        Return DatosRep

    End Function

    ''' <summary>
    ''' Builds the product section and attaches the alcohol details beneath it.
    ''' </summary>
    <Task()> Public Shared Function GetDatosProducto(ByVal data As DataRow, ByVal services As ServiceProvider) As DatosProductoFabricacionAlcoholType

        Dim ProductoAlcohol As DatosProductoFabricacionAlcoholType = Nothing

        ' The guard looks only at product columns, so a row with, for example, only
        ' GradoAlcoholico filled gets no product and hence no alcohol data either. Exit Function
        ' returns the variable's current value, Nothing.
        If Not (Length(data("Epigrafe")) <> 0 OrElse
                Length(data("CodigoEpigrafe")) <> 0 OrElse
                Length(data("ClaveProducto")) <> 0 OrElse
                Length(data("CodigoNC")) <> 0 OrElse
                Length(data("Densidad")) <> 0 OrElse
                Length(data("DescripcionProducto")) <> 0 OrElse
                Length(data("RefProducto")) <> 0 OrElse
                Length(data("UnidadMedida")) <> 0 OrElse
                Length(data("Cantidad")) <> 0) Then Exit Function

        ProductoAlcohol = New DatosProductoFabricacionAlcoholType()

        If (Length(data("Epigrafe")) <> 0) Then ProductoAlcohol.EpigrafeFiscal = data("Epigrafe")
        If (Length(data("CodigoEpigrafe")) <> 0) Then ProductoAlcohol.CodigoEpigrafe = data("CodigoEpigrafe")
        If (Length(data("ClaveProducto")) <> 0) Then ProductoAlcohol.Clave = data("ClaveProducto")
        If (Length(data("CodigoNC")) <> 0) Then ProductoAlcohol.CodigoNC = data("CodigoNC")
        ' Densidad needs its Specified flag set, or the serializer omits it.
        If (Length(data("Densidad")) <> 0) Then
            ProductoAlcohol.DensidadSpecified = True
            ProductoAlcohol.Densidad = data("Densidad")
        End If
        If (Length(data("DescripcionProducto")) <> 0) Then ProductoAlcohol.DescripcionProducto = data("DescripcionProducto")
        If (Length(data("RefProducto")) <> 0) Then ProductoAlcohol.RefProducto = data("RefProducto")
        If (Length(data("UnidadMedida")) <> 0) Then ProductoAlcohol.UnidadMedida = data("UnidadMedida")
        If (Length(data("Cantidad")) <> 0) Then ProductoAlcohol.Cantidad = data("Cantidad")

        ' May be Nothing when none of the alcohol, container, beer or vinegar columns has a value.
        ProductoAlcohol.DatosAlcohol = ProcessServer.ExecuteTask(Of DataRow, ImpuestosAlcoholSuministro.DatosProductoFabricacionAlcoholTypeDatosAlcohol)(AddressOf GetDatosAlcohol, data, services)

        Return ProductoAlcohol

    End Function

    ''' <summary>
    ''' Groups container data, alcohol strength and absolute quantity, and the beer and vinegar
    ''' subsections for one row.
    ''' </summary>
    <Task()> Public Shared Function GetDatosAlcohol(ByVal data As DataRow, ByVal services As ServiceProvider) As ImpuestosAlcoholSuministro.DatosProductoFabricacionAlcoholTypeDatosAlcohol

        Dim DatosAlcohol As ImpuestosAlcoholSuministro.DatosProductoFabricacionAlcoholTypeDatosAlcohol = Nothing

        ' The guard covers every column used by this method and its three sub-builders, so an
        ' empty set yields Nothing and no empty element.
        If Not (Length(data("TipoEnvase")) <> 0 OrElse _
               Length(data("CapacidadEnvase")) <> 0 OrElse _
               Length(data("NumeroEnvases")) <> 0 OrElse _
               Length(data("GradoAlcoholico")) <> 0 OrElse _
               Length(data("CantidadAbsoluta")) <> 0 OrElse _
               Length(data("ExtractoPorcentaje")) <> 0 OrElse _
               Length(data("ExtractoKg")) <> 0 OrElse _
               Length(data("GradoPlatoMedio")) <> 0 OrElse _
               Length(data("GradoAcetico")) <> 0) Then Exit Function

        DatosAlcohol = New ImpuestosAlcoholSuministro.DatosProductoFabricacionAlcoholTypeDatosAlcohol()
        ' DatosEnvase can still be Nothing here, because GetDatosEnvase needs TipoEnvase even when
        ' other container columns pass the guard above.
        DatosAlcohol.DatosEnvase = ProcessServer.ExecuteTask(Of DataRow, DatosEnvaseType)(AddressOf GetDatosEnvase, data, services)

        If Length(data("GradoAlcoholico")) <> 0 Then
            DatosAlcohol.GradoAlcoholicoSpecified = True
            DatosAlcohol.GradoAlcoholico = data("GradoAlcoholico")
        End If
        If Length(data("CantidadAbsoluta")) <> 0 Then
            DatosAlcohol.CantidadAbsolutaSpecified = True
            DatosAlcohol.CantidadAbsoluta = data("CantidadAbsoluta")
        End If
        ' Beer and vinegar data are filled independently, and each comes back as Nothing when its
        ' own columns are empty.
        DatosAlcohol.DatosCerveza = ProcessServer.ExecuteTask(Of DataRow, DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosCerveza)(AddressOf GetDatosCerveza, data, services)
        DatosAlcohol.DatosVinagre = ProcessServer.ExecuteTask(Of DataRow, DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosVinagre)(AddressOf GetDatosVinagre, data, services)

        Return DatosAlcohol

    End Function

    ''' <summary>
    ''' TipoEnvase is required: a row with CapacidadEnvase 0.75 and NumeroEnvases 12 but no
    ''' TipoEnvase gets no container section at all.
    ''' </summary>
    <Task()> Public Shared Function GetDatosEnvase(ByVal data As DataRow, ByVal services As ServiceProvider) As DatosEnvaseType

        Dim DatosEnvase As DatosEnvaseType = Nothing

        If (Length(data("TipoEnvase")) <> 0) Then

            DatosEnvase = New DatosEnvaseType()

            DatosEnvase.TipoEnvase = data("TipoEnvase")
            ' CapacidadEnvase needs its Specified flag, while NumeroEnvases is assigned directly.
            If (Length(data("CapacidadEnvase")) <> 0) Then
                DatosEnvase.CapacidadEnvaseSpecified = True
                DatosEnvase.CapacidadEnvase = data("CapacidadEnvase")
            End If
            If (Length(data("NumeroEnvases")) <> 0) Then DatosEnvase.NumeroEnvases = data("NumeroEnvases")

        End If

        Return DatosEnvase

    End Function

    ''' <summary>
    ''' Returns Nothing unless at least one of the three beer columns has a value; each one copied
    ''' also sets its Specified flag.
    ''' </summary>
    <Task()> Public Shared Function GetDatosCerveza(ByVal data As DataRow, ByVal services As ServiceProvider) As DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosCerveza

        Dim DatosCerveza As DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosCerveza = Nothing

        If (Length(data("ExtractoPorcentaje")) <> 0 OrElse
                Length(data("ExtractoKg")) <> 0 OrElse
                Length(data("GradoPlatoMedio")) <> 0) Then

            DatosCerveza = New DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosCerveza()

            If (Length(data("ExtractoPorcentaje")) <> 0) Then
                DatosCerveza.ExtractoPorcentajeSpecified = True
                DatosCerveza.ExtractoPorcentaje = data("ExtractoPorcentaje")
            End If
            If (Length(data("ExtractoKg")) <> 0) Then
                DatosCerveza.ExtractoKGSpecified = True
                DatosCerveza.ExtractoKG = data("ExtractoKg")
            End If
            If (Length(data("GradoPlatoMedio")) <> 0) Then
                DatosCerveza.GradoPlatoMedioSpecified = True
                DatosCerveza.GradoPlatoMedio = data("GradoPlatoMedio")
            End If
        End If

        Return DatosCerveza

    End Function

    ''' <summary>
    ''' Vinegar data consists of GradoAcetico alone, and the section exists only when that column
    ''' has a value.
    ''' </summary>
    <Task()> Public Shared Function GetDatosVinagre(ByVal data As DataRow, ByVal services As ServiceProvider) As DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosVinagre

        Dim datosVinagre As DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosVinagre = Nothing

        If (Length(data("GradoAcetico")) <> 0) Then
            datosVinagre = New DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosVinagre()
            datosVinagre.GradoAcetico = data("GradoAcetico")
        End If

        Return datosVinagre

    End Function

#End Region

#Region "Gestión de la respuesta"

    ''' <summary>
    ''' Applies one reply to the send-control record data.IdControlEnvio. An error reply adds a
    ''' control line for each reported error and affected entry. An accepted reply marks the control
    ''' correct and records submission data on the entries. The shared LogProcess is returned in
    ''' every case, unchanged when there is no reply or no control header.
    ''' </summary>
    <Task()> Public Shared Function TratarRespuestaSuministroImpuestosAlcohol(ByVal data As DataTratarRespuesta, ByVal services As ServiceProvider) As LogProcess

        ' The log comes from the ServiceProvider, so entries added here land in the caller's
        ' current process log.
        Dim LogRespuesta As LogProcess = services.GetService(Of LogProcess)()

        ' Actualizamos los datos existentes en el control de envio y creamos lineas de control de envio, cuando proceda
        If Not (data.ResultadoEnvio Is Nothing) Then ' Hay respuesta

            ' Control de Envio: Cabecera
            Dim dtCabecera As DataTable = (New BdgSilicieControlEnvio()).SelOnPrimaryKey(data.IdControlEnvio)

            ' Control de Envio: Lineas
            Dim dtLinea As DataTable

            ' Without a control header, nothing is written or saved.
            If (dtCabecera.Rows.Count > 0) Then ' La cabecera debe existir

                Dim dt As DataTable = Nothing

                Dim bTest As Boolean
                ' Datos de Cabecera del control de envio
                If (Nz(data.ResultadoEnvio.Test, String.Empty) <> "S") Then

                    bTest = False

                Else

                    bTest = True

                End If

                ' Lookup by primary key, so only the first row is relevant.
                Dim dr As DataRow = dtCabecera.Rows(0)

                dr("FicheroRecibido") = data.NombreFicheroRespuesta

                ' Datos del Establecimiento RECURRENTE
                dr("NIFEs") = data.ResultadoEnvio.Cabecera.DatosEstablecimiento.NIFEs
                dr("SYNOLOREs") = data.ResultadoEnvio.Cabecera.DatosEstablecimiento.SYNOLOREs
                ' Both reply branches add new control lines to the dtLinea table obtained from
                ' AddNew.
                dr("Test") = bTest

                ' Control de Envio: Lineas
                dtLinea = (New BdgSilicieControlEnvioLinea()).AddNew()

                ' Tipos de mensaje Respuesta
                If (TypeOf (data.ResultadoEnvio) Is MensajeError) Then

                    ' Each error item is read late-bound through Object, so its member names are
                    ' resolved only at run time.
                    For Each line As Object In data.ResultadoEnvio.Cuerpo.ContenidoErrores

                        Dim PosAsiento As String = line.PosicionError
                        Dim Start As Integer
                        ' PosicionError may name a single entry with text such as "Asiento:3/...";
                        ' InStr returns a 1-based index, or 0 when the marker is absent.
                        Start = InStr(PosAsiento, "Asiento:", CompareMethod.Text)

                        Dim pos_from As Integer
                        Dim pos_to As Integer

                        If Start > 0 Then

                            Dim End_ As Integer
                            Dim pos As String

                            ' Trace for "Asiento:3/X": InStr gives 1, Start becomes 1+8=9, the "/"
                            ' is found at 10, and Substring(8, 1) yields "3". The number must be
                            ' followed by a "/".
                            Start = Start + Length("Asiento:")
                            End_ = InStr(Start, PosAsiento, "/", CompareMethod.Text)
                            pos = PosAsiento.Substring(Start - 1, End_ - Start)

                            ' The position text is converted implicitly; entry 3 in the message
                            ' becomes index 2, the third ID in data.IdAsientos.
                            pos_from = pos - 1
                            pos_to = pos - 1

                            'LOG
                            Dim dtAsiento As DataTable = (New BdgSilicieAsiento()).SelOnPrimaryKey(data.IdAsientos(pos_from))
                            ' The logged error uses the entry's NumRefInterno plus the reason and
                            ' position.
                            If (Not dtAsiento Is Nothing And dtAsiento.Rows.Count > 0) Then

                                ProcessServer.ExecuteTask(Of ClassErrors)(AddressOf Comunes.RegistrarErrorProcesoLog, _
                                        New ClassErrors(dtAsiento.Rows(0)("NumRefInterno"), line.MotivoError & " " & line.PosicionError), _
                                        services)

                            End If

                        Else

                            ' Control de Envio Linea
                            pos_from = 0
                            ' An error that names no entry applies to the whole batch: one line is
                            ' created for every ID, and the log element is 0.
                            pos_to = data.IdAsientos.Count - 1

                            'LOG
                            ProcessServer.ExecuteTask(Of ClassErrors)(AddressOf Comunes.RegistrarErrorProcesoLog, _
                                    New ClassErrors(0, line.MotivoError), _
                                    services)


                        End If

                        ' Runs once for an entry-specific error and once per ID for a batch-wide
                        ' one. For example, 4 IDs with a batch error give 4 lines.
                        For i As Integer = pos_from To pos_to


                            Dim drLinea As DataRow = dtLinea.NewRow()

                            ' Each control line gets its own new Guid and is linked to the control
                            ' record and to one entry.
                            drLinea("IDControlEnvioLinea") = Guid.NewGuid()
                            drLinea("IDControlEnvio") = data.IdControlEnvio
                            drLinea("IDAsiento") = data.IdAsientos(i)

                            ' Control de Envio Linea: Lineas de error
                            drLinea("CodigoError") = line.CodigoError
                            drLinea("DescripcionError") = line.MotivoError
                            drLinea("PosicionError") = line.PosicionError
                            drLinea("ValorOriginal") = line.ValorOriginal

                            dtLinea.Rows.Add(drLinea)

                        Next

                    Next

                Else ' respuesta (sin errores)

                    ' ASIENTOS
                    ' Cabecera
                    Dim respuesta As ImpuestosAlcoholSuministro.IESA1V1Sal = CType(data.ResultadoEnvio, ImpuestosAlcoholSuministro.IESA1V1Sal)

                    ' Adaptacion del control de envio
                    dr("NIFEs") = respuesta.Cabecera.DatosEstablecimiento.NIFEs
                    ' The accepted reply's establishment data overwrite the values written above.
                    dr("SYNOLOREs") = respuesta.Cabecera.DatosEstablecimiento.SYNOLOREs
                    ' Correctness and submission data are stored on the control header even for
                    ' test replies.
                    dr("EstadoCorrecto") = True
                    dr("FechaPresentacion") = respuesta.Cabecera.DatosPresentacion.FechaPresentacion
                    dr("CSV") = respuesta.Cabecera.DatosPresentacion.CSV

                    ' Presenter fields are copied only when present and non-empty, so existing
                    ' values are otherwise kept.
                    If Not (respuesta.Cabecera.DatosPresentacion.DatosPresentadorSolicitud Is Nothing) Then

                        If (Length(respuesta.Cabecera.DatosPresentacion.DatosPresentadorSolicitud.NIFPr) > 0) Then dr("NIFPr") = respuesta.Cabecera.DatosPresentacion.DatosPresentadorSolicitud.NIFPr
                        If (Length(respuesta.Cabecera.DatosPresentacion.DatosPresentadorSolicitud.RazonSocialPr) > 0) Then dr("RazonSocialPr") = respuesta.Cabecera.DatosPresentacion.DatosPresentadorSolicitud.RazonSocialPr

                    End If

                    ' The entries are reloaded by the IDs sent, so only these can be matched
                    ' against the reply.
                    Dim f As New Filter
                    ' Rescata el Asiento
                    f.Add(New InListFilterItem("IDAsiento", data.IdAsientos.Cast(Of Object)().ToArray(), FilterType.In))

                    ' Only the listed columns are loaded, which is enough to match entries and
                    ' write the submission results.
                    dt = (New BdgSilicieAsiento()).Filter(f, , "IDAsiento, NumRefInterno, FechaPresentacion, NumAsiento, TipoAsiento")

                    Dim myAsiento As ImpuestosAlcoholSuministro.AsientoRespuestaSA1TyPe

                    For Each myAsiento In respuesta.Cuerpo

                        ' Reply entries are matched to local rows by NumRefInterno, ignoring case;
                        ' an unmatched reply entry gets no control line.
                        Dim dv As DataRow = (From c In dt Where c("NumRefInterno") = myAsiento.DatosIdentificativosAsiento.NumReferenciaInterno).FirstOrDefault()

                        If Not (dv Is Nothing) Then

                            ' Registramos la fecha de presentacion, que es la fecha del envio
                            If Not (bTest) Then
                                ' Test replies never change the entries themselves, so a test send
                                ' leaves them still pending.
                                dv("FechaPresentacion") = respuesta.Cabecera.DatosPresentacion.FechaPresentacion
                                dv("NumAsiento") = myAsiento.DatosIdentificativosAsiento.NumeroAsiento
                                dv("TipoAsiento") = myAsiento.DatosIdentificativosAsiento.TipoAsiento
                            End If

                            ' Control de Envio Linea
                            Dim drLinea As DataRow = dtLinea.NewRow()

                            ' A control line with the returned number and type is added in both
                            ' test and real mode.
                            drLinea("IDControlEnvioLinea") = Guid.NewGuid()
                            drLinea("IDControlEnvio") = data.IdControlEnvio
                            drLinea("IDAsiento") = dv("IDAsiento")
                            drLinea("NumAsiento") = myAsiento.DatosIdentificativosAsiento.NumeroAsiento
                            drLinea("TipoAsiento") = myAsiento.DatosIdentificativosAsiento.TipoAsiento

                            dtLinea.Rows.Add(drLinea)

                        End If

                        ' The reply entry is logged whether or not a local row matched.
                        ProcessServer.ExecuteTask(Of String)(AddressOf Comunes.RegistrarElementoProcesoLog, myAsiento.DatosIdentificativosAsiento.NumReferenciaInterno, services)
                        ' This relies on the preceding call leaving this entry's element last in
                        ' CreatedElements. The old NElement is copied into IDElement before
                        ' NElement is overwritten with the display text, so reversing the two
                        ' steps would lose it.
                        LogRespuesta.CreatedElements.Last.IDElement = LogRespuesta.CreatedElements.Last.NElement

                        If bTest Then
                            LogRespuesta.CreatedElements.Last.NElement = String.Concat("TEST CORRECTO. Asiento Número ", myAsiento.DatosIdentificativosAsiento.NumeroAsiento)
                        Else
                            LogRespuesta.CreatedElements.Last.NElement = String.Concat("Asociado al Asiento Número ", myAsiento.DatosIdentificativosAsiento.NumeroAsiento)
                        End If
                    Next

                End If

                ' Grabamos los cambios del control de envio
                AdminData.BeginTx()
                ' Header, lines and entries are saved together between BeginTx and CommitTx; in
                ' the error branch dt is still Nothing at this point.
                BusinessHelper.UpdateTable(dtCabecera)
                BusinessHelper.UpdateTable(dtLinea)
                BusinessHelper.UpdateTable(dt)
                AdminData.CommitTx()
            End If

        End If
        ' Returned whether or not anything was saved.
        Return LogRespuesta
    End Function

#End Region


End Class
