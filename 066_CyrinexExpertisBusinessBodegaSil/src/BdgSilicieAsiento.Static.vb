' Builds outgoing stock-ledger entry messages from stored entry rows, and later stores the reply
' to a send. PrepararMensajeSuministroAsientoContable loads the requested entries and groups them
' by establishment (NIF and SYNOLOR pair) through Comunes.GetCabecerasEnvio. For each group it
' makes one message: a header from GetCabeceraMensaje and a body from GetCuerpoMensaje. The body
' calls the GetDatos* builders once per row, and each builder returns Nothing when all of its
' source columns are empty, so that block is left out of the message.
' TratarRespuestaSuministroImpuestosAlmacenes writes error lines or acceptance data to the control
' tables and the entries inside one transaction. Option Compare Text makes the string comparisons
' here case-insensitive.
Option Compare Text

#Region " Imports "

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlmacenesSuministro
Imports Cyrinex.Expertis.Business.BodegaSilicie.JustificantesMovimientos
Imports Cyrinex.Expertis.Business.BodegaSilicie.EstadoExistencias
Imports Cyrinex.Expertis.Business.BodegaSilicie.MovimientosExternos
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.Classes
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.cn

#End Region

#Region " Métodos del Business Engine "

Public Class BdgSilicieSuministroImpuestosAlmacenes

#Region " Preparar Mensajes "

    ''' <summary>
    ''' Returns one result per establishment group. It returns Nothing when the input or its ID list
    ''' is missing or empty, when no stored rows match the IDs, or when
    ''' Comunes.ComprobarAsientosDuplicados returns False. The row count is checked against the
    ''' configured maximum before anything is loaded, so an oversized request fails early.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeSuministroAsientoContable(ByVal data As DataAsientoEnvio, ByVal services As ServiceProvider) As DataSuministroImpuestosAlmacenesResult()
        ' Exit Function leaves the array-typed return value as Nothing, so callers must handle a
        ' Nothing result as well as an empty array.
        If data Is Nothing OrElse data.IDAsientos Is Nothing OrElse data.IDAsientos.Count = 0 Then Exit Function

        ' Comprobamos que no supere el número máximo de registro del envío 
        ProcessServer.ExecuteTask(Of Integer)(AddressOf BdgSilicieParametro.ValidarNumeroMaximoRegistros, data.IDAsientos.Count, services)

        ' Obtenemos los Asientos
        Dim objFilter As Filter = ProcessServer.ExecuteTask(Of Guid(), Engine.Filter)(AddressOf Comunes.CrearFiltroAsientos, data.IDAsientos, services)
        ' Loads only the rows selected by the ID filter. The later grouping and body building work
        ' only on this table.
        Dim dtAsientos As DataTable = New BdgSilicieAsiento().Filter(objFilter)

        If dtAsientos.Rows.Count > 0 Then
            Dim asientosDuplicados As Boolean = ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf Comunes.ComprobarAsientosDuplicados, dtAsientos, services)

            If asientosDuplicados Then
                ' Starts as an empty array and grows by one slot per header, so its final length
                ' equals the number of establishment groups.
                Dim result(-1) As DataSuministroImpuestosAlmacenesResult

                ' Obtenemos las Cabeceras 
                Dim datCabeceras As DataCabecerasAsientos() = ProcessServer.ExecuteTask(Of DataTable, DataCabecerasAsientos())(AddressOf Comunes.GetCabecerasEnvio, dtAsientos, services)

                ' Creamos un mensaje por cada cabecera 
                For Each cab As DataCabecerasAsientos In datCabeceras

                    ' Creamos el objeto respuesta
                    Dim ientity As IESM1V1Ent = New IESM1V1Ent()

                    ' Obtenemos la cabecera
                    ientity.Cabecera = ProcessServer.ExecuteTask(Of DataCabecerasAsientos, CabeceraMensajeType)(AddressOf GetCabeceraMensaje, cab, services)

                    ' Generamos el Id del Envío 
                    ientity.Id = ientity.Cabecera.IdentificadorMensaje

                    ' Filtramos los asientos de la Cabecera 
                    Dim dtAux As DataTable = (From c As DataRow In dtAsientos Where c("NIFEs") = cab.Nifes AndAlso c("SYNOLOREs") = cab.Caees).CopyToDataTable

                    ' Obtenemos el Mensaje
                    Dim datResult As DataGetAsientosImpuestosAlmacenes = ProcessServer.ExecuteTask(Of DataTable, DataGetAsientosImpuestosAlmacenes)(AddressOf GetCuerpoMensaje, dtAux, services)
                    ' The ID list starts empty, so a message without a body still gets a result
                    ' with a zero-length ID array instead of Nothing.
                    Dim lstIdAsientos(-1) As Guid

                    ' When the body was built, the message takes the entries, and the result keeps
                    ' the IDs in the same order as those entries.
                    If Not datResult Is Nothing Then
                        ' Obtenemos los Asientos 
                        ientity.Cuerpo = datResult.AsientosSilicie
                        lstIdAsientos = datResult.IdAsientos
                    End If

                    ' The log is read from services after the body is built, so it holds the
                    ' per-row errors that GetCuerpoMensaje registered for this group. A new
                    ' LogProcess is then registered for the following steps.
                    Dim datResult2 As DataSuministroImpuestosAlmacenesResult = New DataSuministroImpuestosAlmacenesResult(ientity, lstIdAsientos)

                    ' Asignamos el Log 
                    datResult2.Log = services.GetService(Of LogProcess)()

                    ' Registramos el servicio para poder recuperar el Log en los siguientes Puntos de entrada, en el plan de trabajo 
                    services.RegisterService(New LogProcess())

                    ' Grows the array by one and writes into the new last slot. For example, with
                    ' two results already stored, the third header resizes the array to three and
                    ' fills index 2.
                    ReDim Preserve result(result.Count)
                    result(result.Count - 1) = datResult2
                Next cab
                ' The return happens only inside the True branch of the check. If that check
                ' returns False, the function falls through and returns Nothing.
                Return result
            End If
        End If
    End Function

#End Region

    ''' <summary>
    ''' Each call makes a new GUID as the message identifier. The caller also uses this GUID as the
    ''' message Id, so two messages never share an identifier even when they are for the same
    ''' establishment.
    ''' </summary>
    <Task()> Public Shared Function GetCabeceraMensaje(ByVal data As DataCabecerasAsientos, ByVal services As ServiceProvider) As CabeceraMensajeType

        ' Creamos el objeto
        Dim objCabecera As New CabeceraMensajeType()

        ' Obtenemos el identificador del mensaje 
        objCabecera.IdentificadorMensaje = Guid.NewGuid.ToString

        ' Obtenemos los datos del establecimiento
        Dim datEstablecimiento As New DatosEstablecimientoType()
        ' The same NIF and SYNOLOR pair is used to filter the entries that go in this message, so
        ' the header and body always refer to one establishment.
        datEstablecimiento.SYNOLOREs = data.Caees
        datEstablecimiento.NIFEs = data.Nifes

        objCabecera.DatosEstablecimiento = datEstablecimiento

        Return objCabecera

    End Function

    ''' <summary>
    ''' Turns the rows of one establishment into message entries plus the matching entry IDs. A row
    ''' that throws while being built is logged and left out, and processing continues with the next
    ''' row. The function always returns an object, possibly with two empty arrays.
    ''' </summary>
    <Task()> Public Shared Function GetCuerpoMensaje(ByVal dataAsientos As DataTable, ByVal services As ServiceProvider) As DataGetAsientosImpuestosAlmacenes

        ' Sorts by NumRefInterno so that entries appear in the message in reference order,
        ' whatever the order of the loaded rows.
        Dim dtOrdenado As List(Of DataRow) = (From c In dataAsientos Order By c("NumRefInterno") Select c).ToList
        Dim lstAsientos(-1) As AsientoSM1TyPe
        Dim lstIdAsientos(-1) As Guid


        For Each dr As DataRow In dtOrdenado
            ' The Try is per row, so one faulty row costs only that entry. For example, if the
            ' second of five rows fails, four entries are sent.
            Try

                Dim datAsiento As New AsientoSM1TyPe()

                ' Datos Identificativos 
                datAsiento.DatosIdentificativosAsiento = ProcessServer.ExecuteTask(Of DataRow, AsientoSM1TyPeDatosIdentificativosAsiento)(AddressOf GetDatosIdentificativosAsiento, dr, services)

                ' Datos de Fecha 
                datAsiento.DatosFecha = ProcessServer.ExecuteTask(Of DataRow, DatosFechaType)(AddressOf GetDatosFecha, dr, services)

                ' Datos de Movimiento 
                datAsiento.DatosMovimiento = ProcessServer.ExecuteTask(Of DataRow, DatosMovimientoType)(AddressOf GetDatosMovimiento, dr, services)

                ' Datos de Justificantes 
                datAsiento.DatosJustificante = ProcessServer.ExecuteTask(Of DataRow, DatosJustificanteType)(AddressOf GetDatosJustificante, dr, services)

                ' Datos del Origen o Destino 
                datAsiento.DatosOrigenDestino = ProcessServer.ExecuteTask(Of DataRow, DatosOrigenDestinoType)(AddressOf GetDatosOrigenDestino, dr, services)

                ' Datos de repercusion 
                datAsiento.DatosRepercusion = ProcessServer.ExecuteTask(Of DataRow, DatosRepercusionType)(AddressOf GetDatosRepercusion, dr, services)

                ' Datos del producto 
                datAsiento.DatosProducto = ProcessServer.ExecuteTask(Of DataRow, DatosProductoAlmDepType)(AddressOf GetDatosProducto, dr, services)

                ' Length is used as a condition here, so any non-zero length counts as True. Empty
                ' or missing observations leave the property unset.
                If Length(dr("Observaciones")) Then datAsiento.Observaciones = dr("Observaciones")

                ' Obtenemos los Id de los Asientos 
                ReDim Preserve lstIdAsientos(lstIdAsientos.Count)
                lstIdAsientos(lstIdAsientos.Count - 1) = CType(dr("IDAsiento"), Guid)

                ' Both arrays grow once for each row that reaches this point, so the ID at
                ' position i belongs to the entry at position i. The reply handling relies on
                ' these IDs to find the rows it updates.
                ReDim Preserve lstAsientos(lstAsientos.Length)
                lstAsientos(lstAsientos.Length - 1) = datAsiento

            Catch ex As Exception
                ' The error is keyed by the row's NumRefInterno, so the log shows which entry was
                ' not sent and the exception message explaining why.
                Dim oError As New ClassErrors
                oError.Elements = dr("NumRefInterno")
                oError.MessageError = ParseFormatString(AdminData.GetMessageText("Se ha producido el siguiente error al procesar el Asiento |, no se enviará:||"), Quoted(dr("NumRefInterno")), Environment.NewLine, ex.Message)
                ProcessServer.ExecuteTask(Of ClassErrors)(AddressOf Comunes.RegistrarErrorProcesoLog, oError, services)

            End Try


        Next

        Return New DataGetAsientosImpuestosAlmacenes(lstAsientos, lstIdAsientos)

    End Function

    ''' <summary>
    ''' Unlike the other builders, this one always returns an object, even when both columns are
    ''' empty.
    ''' </summary>
    <Task()> Public Shared Function GetDatosIdentificativosAsiento(ByVal data As DataRow, ByVal services As ServiceProvider) As AsientoSM1TyPeDatosIdentificativosAsiento

        ' Creamos el objeto
        Dim objDatos As New AsientoSM1TyPeDatosIdentificativosAsiento

        ' Número de Referencia Interno
        If Length(data("NumRefInterno")) Then objDatos.NumReferenciaInterno = data("NumRefInterno")

        ' Número de Asiento Previo (0.1.1)
        If Length(data("NumAsientoPrevio")) Then objDatos.NumAsientoPrevio = data("NumAsientoPrevio")

        Return objDatos

    End Function

    ''' <summary>
    ''' Returns Nothing only when both dates are empty. If either date is present, the block is
    ''' created and holds just the dates that exist.
    ''' </summary>
    <Task()> Public Shared Function GetDatosFecha(ByVal data As DataRow, ByVal services As ServiceProvider) As DatosFechaType

        ' Creamos el return 
        Dim objDatos As DatosFechaType = Nothing

        ' Comprobamos que no llegue vacio, si llega todo vacio no tiene sentido de informar
        If (Length(data("FechaMovimiento")) = 0 AndAlso Length(data("FechaRegistroContable")) = 0) Then Exit Function

        objDatos = New DatosFechaType

        ' Fecha de Movimiento
        If Length(data("FechaMovimiento")) Then objDatos.FechaMovimiento = data("FechaMovimiento")

        ' Fecha Registro Contable 
        If Length(data("FechaRegistroContable")) Then
            ' With XmlSerializer, an optional value-type element is written only when its
            ' Specified flag is True. Without this flag, the registration date would be dropped
            ' from the message.
            objDatos.FechaRegistroContableSpecified = True
            objDatos.FechaRegistroContable = data("FechaRegistroContable")
        End If

        Return objDatos

    End Function

    ''' <summary>
    ''' Returns Nothing when the movement type, shortfall and regime columns are all empty.
    ''' Otherwise it copies each column that has a value.
    ''' </summary>
    <Task()> Public Shared Function GetDatosMovimiento(ByVal data As DataRow, ByVal services As ServiceProvider) As DatosMovimientoType

        ' Creamos el return 
        Dim objDatos As DatosMovimientoType = Nothing

        ' Comprobamos que no llegue vacio, si llega todo vacio no tiene sentido de informar
        If Length(data("TipoMovimiento")) = 0 AndAlso Length(data("DifMenos")) = 0 AndAlso Length(data("Regimen")) = 0 Then Exit Function

        objDatos = New DatosMovimientoType


        ' Tipo de Movimiento
        If Length(data("TipoMovimiento")) Then objDatos.TipoMovimiento = data("TipoMovimiento")

        ' Diferencias de Menos
        If Length(data("DifMenos")) Then objDatos.DiferenciasDeMenos = data("DifMenos")

        ' Régimen 
        If Length(data("Regimen")) Then objDatos.Regimen = data("Regimen")

        Return objDatos

    End Function

    ''' <summary>
    ''' Returns Nothing when both voucher columns are empty. A row with only a voucher number still
    ''' gets a block without a type.
    ''' </summary>
    <Task()> Public Shared Function GetDatosJustificante(ByVal data As DataRow, ByVal services As ServiceProvider) As DatosJustificanteType

        ' Creamos el return 
        Dim objDatos As DatosJustificanteType = Nothing

        ' Comprobamos que no llegue vacio, si llega todo vacio no tiene sentido de informar
        If Length(data("TipoJustificante")) = 0 AndAlso Length(data("NumJustificante")) = 0 Then Exit Function

        objDatos = New DatosJustificanteType

        ' Tipo de Justificante
        If Length(data("TipoJustificante")) Then objDatos.TipoJustificante = data("TipoJustificante")

        ' Número de Justificante
        If Length(data("NumJustificante")) Then objDatos.NumJustificante = data("NumJustificante")

        Return objDatos

    End Function

    ''' <summary>
    ''' Returns Nothing when all four origin or destination columns are empty. Column
    ''' OD_SYNOLOR_SEED is written to property OD_SYNOLOR_Seed.
    ''' </summary>
    <Task()> Public Shared Function GetDatosOrigenDestino(ByVal data As DataRow, ByVal services As ServiceProvider) As DatosOrigenDestinoType

        ' Creamos el return 
        Dim objDatos As DatosOrigenDestinoType = Nothing

        ' Comprobamos que no llegue vacio, si llega todo vacio no tiene sentido de informar
        If Length(data("OD_TipDocumentoIdent")) = 0 AndAlso Length(data("OD_NUMDocumentoIdent")) = 0 AndAlso Length(data("OD_RazonSocial")) = 0 AndAlso Length(data("OD_SYNOLOR_SEED")) = 0 Then Exit Function

        ' Reached when at least one of the four columns has a value. Each property is then filled
        ' only from its own non-empty column.
        objDatos = New DatosOrigenDestinoType

        ' Tipo de Documento Identificativo
        If Length(data("OD_TipDocumentoIdent")) Then objDatos.OD_TipDocumentoIdent = data("OD_TipDocumentoIdent")

        ' Número de Documento Identificativo
        If Length(data("OD_NUMDocumentoIdent")) Then objDatos.OD_NUMDocumentoIdent = data("OD_NUMDocumentoIdent")

        ' Razon Social
        If Length(data("OD_RazonSocial")) Then objDatos.OD_RazonSocial = data("OD_RazonSocial")

        ' SYNOLOR SEED
        If Length(data("OD_SYNOLOR_SEED")) Then objDatos.OD_SYNOLOR_Seed = data("OD_SYNOLOR_SEED")

        Return objDatos

    End Function

    ''' <summary>
    ''' Returns Nothing when the three repercussion columns are all empty. Otherwise each non-empty
    ''' column is copied to the property with the same prefix.
    ''' </summary>
    <Task()> Public Shared Function GetDatosRepercusion(ByVal data As DataRow, ByVal services As ServiceProvider) As DatosRepercusionType

        ' Creamos el return 
        Dim objDatos As DatosRepercusionType = Nothing

        ' Comprobamos que no llegue vacio, si llega todo vacio no tiene sentido de informar
        If Length(data("REP_TipDocumentoIdent")) = 0 AndAlso Length(data("REP_NUMDocumentoIdent")) = 0 AndAlso Length(data("REP_RazonSocial")) = 0 Then Exit Function

        objDatos = New DatosRepercusionType

        ' Tipo de Documento Identificativo
        If Length(data("REP_TipDocumentoIdent")) Then objDatos.REP_TipDocumentoIdent = data("REP_TipDocumentoIdent")

        ' Número de Documento Identificativo
        If Length(data("REP_NUMDocumentoIdent")) Then objDatos.REP_NUMDocumentoIdent = data("REP_NUMDocumentoIdent")

        ' Razon Social
        If Length(data("REP_RazonSocial")) Then objDatos.REP_RazonSocial = data("REP_RazonSocial")

        Return objDatos

    End Function

    ''' <summary>
    ''' The empty check covers only the eight product columns. A row with, for example, only
    ''' GradoAlcoholico or PesoBruto filled returns Nothing here, and neither the alcohol block nor
    ''' the tobacco block is sent.
    ''' </summary>
    <Task()> Public Shared Function GetDatosProducto(ByVal data As DataRow, ByVal services As ServiceProvider) As DatosProductoAlmDepType

        ' Creamos el return 
        Dim objDatos As DatosProductoAlmDepType = Nothing

        ' Comprobamos que no llegue vacio, si llega todo vacio no tiene sentido de informar
        If (Length(data("Epigrafe")) = 0 AndAlso Length(data("CodigoEpigrafe")) = 0) AndAlso Length(data("CodigoNC")) = 0 AndAlso Length(data("Densidad")) = 0 AndAlso Length(data("DescripcionProducto")) = 0 AndAlso Length(data("RefProducto")) = 0 AndAlso Length(data("UnidadMedida")) = 0 AndAlso Length(data("Cantidad")) = 0 Then Exit Function

        ' Once the product block exists, the alcohol and tobacco sub-blocks are built
        ' independently, and each can still be Nothing.
        objDatos = New DatosProductoAlmDepType

        ' Epígrafe 
        If Length(data("Epigrafe")) Then objDatos.EpigrafeFiscal = data("Epigrafe")

        ' CodigoEpigrafe
        If Length(data("CodigoEpigrafe")) Then objDatos.CodigoEpigrafe = data("CodigoEpigrafe")

        ' Código NC
        If Length(data("CodigoNC")) Then objDatos.CodigoNC = data("CodigoNC")

        ' Descripcion del Producto
        If Length(data("DescripcionProducto")) Then objDatos.DescripcionProducto = data("DescripcionProducto")

        ' Referencia del Producto
        If Length(data("RefProducto")) Then objDatos.RefProducto = data("RefProducto")

        ' Unidad de Medida
        If Length(data("UnidadMedida")) Then objDatos.UnidadMedida = data("UnidadMedida")

        ' Cantidad 
        If Length(data("Cantidad")) Then objDatos.Cantidad = data("Cantidad")

        ' Datos de Alcohol
        objDatos.DatosAlcohol = ProcessServer.ExecuteTask(Of DataRow, DatosProductoAlmDepTypeDatosAlcohol)(AddressOf GetDatosAlcohol, data, services)

        ' Datos del Tabaco 
        objDatos.DatosTabaco = ProcessServer.ExecuteTask(Of DataRow, DatosTabacoType)(AddressOf GetDatosTabaco, data, services)

        Return objDatos

    End Function

    ''' <summary>
    ''' The empty check covers nine columns, but only the package data, the alcohol strength and the
    ''' absolute quantity are copied. For example, a row with only ExtractoKg gets an alcohol block
    ''' whose properties are all unset.
    ''' </summary>
    <Task()> Public Shared Function GetDatosAlcohol(ByVal data As DataRow, ByVal services As ServiceProvider) As DatosProductoAlmDepTypeDatosAlcohol

        ' Creamos el return 
        Dim objDatos As DatosProductoAlmDepTypeDatosAlcohol = Nothing

        ' Comprobamos que no llegue vacio, si llega todo vacio no tiene sentido de informar
        If Length(data("TipoEnvase")) = 0 AndAlso Length(data("CapacidadEnvase")) = 0 AndAlso Length(data("NumeroEnvases")) = 0 AndAlso Length(data("GradoAlcoholico")) = 0 AndAlso Length(data("CantidadAbsoluta")) = 0 AndAlso Length(data("ExtractoPorcentaje")) = 0 AndAlso Length(data("ExtractoKg")) = 0 AndAlso Length(data("GradoPlatoMedio")) = 0 AndAlso Length(data("GradoAcetico")) = 0 Then Exit Function

        ' The package sub-block is delegated to GetDatosEnvase, which can return Nothing even when
        ' this block exists.
        objDatos = New DatosProductoAlmDepTypeDatosAlcohol()

        ' Datos del Envase 
        objDatos.DatosEnvase = ProcessServer.ExecuteTask(Of DataRow, DatosEnvaseType)(AddressOf GetDatosEnvase, data, services)

        ' GradoAlcoholico
        If Length(data("GradoAlcoholico")) Then
            ' The Specified flag is set together with the value, so the serializer writes the
            ' element only when the column has data.
            objDatos.GradoAlcoholicoSpecified = True
            objDatos.GradoAlcoholico = data("GradoAlcoholico")
        End If
        ' CantidadAbsoluta
        If Length(data("CantidadAbsoluta")) Then
            objDatos.CantidadAbsolutaSpecified = True
            objDatos.CantidadAbsoluta = data("CantidadAbsoluta")
        End If

        Return objDatos

    End Function

    ''' <summary>
    ''' The package block depends on TipoEnvase alone. A row with a capacity and a number of
    ''' packages but no package type gets Nothing, and those two values are not sent.
    ''' </summary>
    <Task()> Public Shared Function GetDatosEnvase(ByVal data As DataRow, ByVal services As ServiceProvider) As DatosEnvaseType

        Dim datEnvase As DatosEnvaseType = Nothing

        If Length(data("TipoEnvase")) Then
            ' Creamos el return 
            datEnvase = New DatosEnvaseType

            ' Tipo de Envase
            datEnvase.TipoEnvase = data("TipoEnvase")

            ' Capacidad Del Envase
            If Length(data("CapacidadEnvase")) Then
                ' Capacity is an optional value-type element, so its Specified flag must be True
                ' for it to be serialized. The number of packages is assigned directly.
                datEnvase.CapacidadEnvaseSpecified = True
                datEnvase.CapacidadEnvase = data("CapacidadEnvase")
            End If

            ' Número de Envases
            If Length(data("NumeroEnvases")) Then datEnvase.NumeroEnvases = data("NumeroEnvases")
        End If

        Return datEnvase
    End Function

    ''' <summary>
    ''' The tobacco block is created when any one of its five columns has a value. Inside the block,
    ''' only the columns with data are copied.
    ''' </summary>
    <Task()> Public Shared Function GetDatosTabaco(ByVal data As DataRow, ByVal services As ServiceProvider) As DatosTabacoType

        Dim datTabaco As DatosTabacoType = Nothing

        If Length(data("PesoBruto")) <> 0 OrElse Length(data("ValorGlobalTabaco")) <> 0 _
         OrElse Length(data("PrecioVentaPublico")) <> 0 OrElse Length(data("ContenidoUnidadVenta")) <> 0 OrElse Length(data("DescripcionUnidadVenta")) <> 0 Then

            ' Creamos el return 
            datTabaco = New DatosTabacoType

            ' Peso Bruto  
            If Length(data("PesoBruto")) Then
                ' The four numeric tobacco fields each need their Specified flag. The description
                ' is assigned directly because it has no such flag.
                datTabaco.PesoBrutoSpecified = True
                datTabaco.PesoBruto = data("PesoBruto")
            End If

            ' Valor Global del Tabaco 
            If Length(data("ValorGlobalTabaco")) Then
                datTabaco.ValorGlobalTabacoSpecified = True
                datTabaco.ValorGlobalTabaco = data("ValorGlobalTabaco")
            End If

            ' Precio de Venta al Publico 
            If Length(data("PrecioVentaPublico")) Then
                datTabaco.PrecioVentaPublicoSpecified = True
                datTabaco.PrecioVentaPublico = data("PrecioVentaPublico")
            End If

            ' Contenido de la Unidad de Venta
            If Length(data("ContenidoUnidadVenta")) Then
                datTabaco.ContenidoUnidadVentaSpecified = True
                datTabaco.ContenidoUnidadVenta = data("ContenidoUnidadVenta")
            End If

            ' Descripción Unidad de Venta
            If Length(data("DescripcionUnidadVenta")) Then datTabaco.DescripcionUnidadVenta = data("DescripcionUnidadVenta")


        End If

        Return datTabaco

    End Function

#Region " Tratar Respuesta "

    ''' <summary>
    ''' Returns the LogProcess currently registered in services. Nothing is written to the database
    ''' when the reply is missing or when no control row exists for IdControlEnvio.
    ''' </summary>
    <Task()> Public Shared Function TratarRespuestaSuministroImpuestosAlmacenes(ByVal data As DataTratarRespuesta, ByVal services As ServiceProvider) As LogProcess

        Dim oLog As LogProcess = services.GetService(Of LogProcess)()

        If Not data.ResultadoEnvio Is Nothing Then

            ' Obtenemos el control de envio 
            Dim dtControlEnvio As DataTable = New BdgSilicieControlEnvio().SelOnPrimaryKey({data.IdControlEnvio})

            If dtControlEnvio.Rows.Count > 0 Then
                Dim dtAsiento As DataTable = Nothing

                Dim drControlEnvio As DataRow = dtControlEnvio.Rows(0)

                ' The reply file name and the establishment from the reply header are stored for
                ' both error and accepted replies.
                drControlEnvio("FicheroRecibido") = data.NombreFicheroRespuesta
                drControlEnvio("NIFEs") = data.ResultadoEnvio.Cabecera.DatosEstablecimiento.NIFEs
                drControlEnvio("SYNOLOREs") = data.ResultadoEnvio.Cabecera.DatosEstablecimiento.SYNOLOREs

                ' AddNew supplies an empty table with the detail-line schema. Lines are added to
                ' it in memory and saved later in the transaction.
                Dim dtDetalle As DataTable = New BdgSilicieControlEnvioLinea().AddNew()

                ' La respuesta ha sido un Error
                If TypeOf data.ResultadoEnvio Is MensajeError Then

                    ' Every reported error is recorded against every entry of the send. For
                    ' example, 2 errors and 3 entries give 6 detail lines. The errors are read
                    ' through late binding because c is typed as Object.
                    For Each c As Object In data.ResultadoEnvio.Cuerpo.ContenidoErrores
                        For Each idAsiento As Guid In data.IdAsientos
                            Dim drDetalle As DataRow = dtDetalle.NewRow

                            drDetalle("IDControlEnvioLinea") = Guid.NewGuid()
                            drDetalle("IDControlEnvio") = data.IdControlEnvio
                            drDetalle("IDAsiento") = idAsiento
                            drDetalle("CodigoError") = c.CodigoError
                            drDetalle("DescripcionError") = c.MotivoError
                            drDetalle("PosicionError") = c.PosicionError
                            drDetalle("ValorOriginal") = c.ValorOriginal

                            dtDetalle.Rows.Add(drDetalle)
                        Next

                    Next
                Else
                    ' Any reply that is not a MensajeError is treated as an accepted submission
                    ' with this type.
                    Dim resp As IESM1V1Sal = DirectCast(data.ResultadoEnvio, IESM1V1Sal)

                    drControlEnvio("NIFEs") = resp.Cabecera.DatosEstablecimiento.NIFEs
                    drControlEnvio("SYNOLOREs") = resp.Cabecera.DatosEstablecimiento.SYNOLOREs
                    ' Only this accepted path marks the send as correct and stores the submission
                    ' date and CSV. On the error path these columns keep the values that were
                    ' loaded.
                    drControlEnvio("EstadoCorrecto") = True
                    drControlEnvio("FechaPresentacion") = resp.Cabecera.DatosPresentacion.FechaPresentacion
                    drControlEnvio("CSV") = resp.Cabecera.DatosPresentacion.CSV
                    ' The presenter block is optional in the reply. Each of its fields is copied
                    ' only when present and non-empty.
                    If Not resp.Cabecera.DatosPresentacion.DatosPresentadorSolicitud Is Nothing Then
                        If Length(resp.Cabecera.DatosPresentacion.DatosPresentadorSolicitud.NIFPr) > 0 Then drControlEnvio("NIFPr") = resp.Cabecera.DatosPresentacion.DatosPresentadorSolicitud.NIFPr
                        If Length(resp.Cabecera.DatosPresentacion.DatosPresentadorSolicitud.RazonSocialPr) > 0 Then drControlEnvio("RazonSocialPr") = resp.Cabecera.DatosPresentacion.DatosPresentadorSolicitud.RazonSocialPr
                    End If

                    ' Actualizamos los Asientos 
                    Dim objFilterAsiento As New Filter()
                    ' Only the entries of this send are loaded, with just the columns that are
                    ' read or updated below.
                    objFilterAsiento.Add(New InListFilterItem("IDAsiento", data.IdAsientos.Cast(Of Object)().ToArray(), FilterType.List))
                    dtAsiento = New BdgSilicieAsiento().Filter(objFilterAsiento, , "IDAsiento, NumRefInterno, FechaPresentacion, NumAsiento, TipoAsiento")

                    ' Recorremos los asientos de la respuesta 
                    For Each c As AsientoRespuestaSM1TyPe In resp.Cuerpo

                        ' Obtenemos el asiento 
                        Dim drAsiento As DataRow = (From a As DataRow In dtAsiento Where a("NumRefInterno") = c.DatosIdentificativosAsiento.NumReferenciaInterno).FirstOrDefault

                        ' Reply entries are matched to stored entries by NumRefInterno. A reply
                        ' entry with no match gets no detail line and no entry update, but it is
                        ' still logged.
                        If Not drAsiento Is Nothing Then
                            drAsiento("FechaPresentacion") = resp.Cabecera.DatosPresentacion.FechaPresentacion
                            drAsiento("NumAsiento") = c.DatosIdentificativosAsiento.NumeroAsiento
                            drAsiento("TipoAsiento") = c.DatosIdentificativosAsiento.TipoAsiento


                            ' Each accepted entry gets one detail line that holds the entry number
                            ' and type assigned in the reply, linked to both the send and the
                            ' entry.
                            Dim drDetalle As DataRow = dtDetalle.NewRow

                            drDetalle("IDControlEnvioLinea") = Guid.NewGuid()
                            drDetalle("IDControlEnvio") = data.IdControlEnvio
                            drDetalle("IDAsiento") = drAsiento("IDAsiento")
                            drDetalle("NumAsiento") = c.DatosIdentificativosAsiento.NumeroAsiento
                            drDetalle("TipoAsiento") = c.DatosIdentificativosAsiento.TipoAsiento

                            dtDetalle.Rows.Add(drDetalle)
                        End If

                        ' Runs for every entry in the reply, matched or not, so the log lists each
                        ' reference the reply returned.
                        ProcessServer.ExecuteTask(Of String)(AddressOf Comunes.RegistrarElementoProcesoLog, c.DatosIdentificativosAsiento.NumReferenciaInterno, services)
                    Next
                End If

                ' Actualizamos el control de Envio, Detalle y los Asientos
                AdminData.BeginTx()

                ' The control row, the detail lines and the entries are saved inside one
                ' transaction so they are stored together. On an error reply, dtAsiento is still
                ' Nothing at this point.
                BusinessHelper.UpdateTable(dtControlEnvio)
                BusinessHelper.UpdateTable(dtDetalle)
                BusinessHelper.UpdateTable(dtAsiento)

                AdminData.CommitTx()
            End If

        End If

        ' The returned log is the one obtained at the start, so the caller gets whatever was
        ' registered for this reply.
        Return oLog

    End Function

#End Region

End Class

#End Region
