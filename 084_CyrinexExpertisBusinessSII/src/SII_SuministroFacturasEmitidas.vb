' Turns a list of issued-invoice IDs into a SuministroLRFacturasEmitidas message, and later stores
' the reply to that message. PrepararMensajeSuministroFacturasEmitidas runs the steps in a fixed
' order: the batch-size cap, filling in missing regime and invoice-type keys, loading the view
' rows, the batch checks, adjusting the operation type, building the header, then one record per
' row through GetFacturaExpedida and its breakdown helpers. A row that throws is logged in the
' shared LogProcess and skipped, so it does not stop the batch. The ProcInfoTipoDesglose flag
' PorTipoOperacion is set by the two breakdown entry points and tells the shared delivery helpers
' which columns and views to read. Option Compare Text makes every string comparison here
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE
Imports System.Xml.Serialization
Imports Cyrinex.Expertis.Business.SII.FacturasEmitidas
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class SII_SuministroFacturasEmitidas

    ''' <summary>
    ''' Bundles the source row with the partly built invoice, so that GetTipoDesglose, which as a
    ''' task takes a single argument, can read both the row's amounts and the fields
    ''' GetFacturaExpedida has already set.
    ''' </summary>
    <Serializable()> _
    Public Class DataGetTipoDesglose

        Public Row As DataRow
        ''' <summary>
        ''' Must already carry TipoFactura, Contraparte and ClaveRegimenEspecialOTrascendencia,
        ''' because GetTipoDesglose picks the shape of the breakdown from these three.
        ''' </summary>
        Public Factura As FacturaExpedidaType

        Public Sub New(ByVal Row As DataRow, ByVal Factura As FacturaExpedidaType)
            Me.Row = Row
            Me.Factura = Factura
        End Sub

    End Class

    ''' <summary>
    ''' Output of GetClavesRegimenEspecial. The slots are filled in order: main key first, then
    ''' Adicional1, then Adicional2. A slot left as Nothing means that no key applies.
    ''' </summary>
    <Serializable()> _
    Public Class DataGetClavesRegimenEspecialResult

        Public IDFactura As Integer
        ''' <summary>
        ''' Whenever a result object is returned, this slot is non-empty, because
        ''' GetClavesRegimenEspecial falls back to the strIVACaja code at its end and the export
        ''' branch sets it before returning early.
        ''' </summary>
        Public ClaveRegimenEspecialOTrascendencia As String
        Public ClaveRegimenEspecialOTrascendenciaAdicional1 As String
        Public ClaveRegimenEspecialOTrascendenciaAdicional2 As String

    End Class


    ''' <summary>
    ''' Input to GetClavesRegimenEspecial. ActualizarClavesRegimenEspecial builds it from the
    ''' invoice row and passes -1 when ClaveOperacion or ImpRetencionA is null.
    ''' </summary>
    <Serializable()> _
    Public Class DataGetClavesRegimenEspecial

        Public IDFactura As Integer
        Public ClaveOperacion As Integer
        ''' <summary>
        ''' Read only in the branch where ClaveOperacion is 17 and no lease flag applies. There it
        ''' is tested against zero, never compared by size.
        ''' </summary>
        Public ImpRetencionA As Double

        Public Sub New(ByVal IDFactura As Integer, ByVal ClaveOperacion As Integer, ByVal ImpRetencionA As Double)
            Me.IDFactura = IDFactura
            Me.ClaveOperacion = ClaveOperacion
            Me.ImpRetencionA = ImpRetencionA
        End Sub

    End Class

    ''' <summary>
    ''' Rejects a batch in which the same IDFactura appears in more than one row of dtFacturas. It
    ''' compares the number of distinct IDs with the row count, and only when they differ groups the
    ''' rows to gather invoice numbers for the message. Example: rows with IDs 5, 5 and 7 give 2
    ''' distinct IDs against 3 rows, so the check fails and the NFactura of invoice 5 is listed.
    ''' </summary>
    <Task()> Public Shared Function ValidacionesGeneralesFacturasEmitidas(ByVal data As DataSuministroFacturas, ByVal services As ServiceProvider) As Boolean

        Dim bResult As Boolean = True
        Dim strIDFacturas As String

        ' A Nothing or empty table passes, leaving True. PrepararMensajeSuministroFacturasEmitidas
        ' only calls this after it has found rows.
        If Not data.dtFacturas Is Nothing AndAlso data.dtFacturas.Rows.Count > 0 Then
            'Comprobamos que no se intente enviar por duplicado la misma factura
            Dim lstFacturas As List(Of Object) = (From c In data.dtFacturas Select c("IDFactura")).Distinct.ToList

            ' Equal counts mean that every ID occurs once, so the grouping below is skipped
            ' entirely in the normal case.
            If lstFacturas.Count < data.dtFacturas.Rows.Count Then
                ' Groups on the ID together with the invoice number, so that each offending
                ' invoice is named once in the message however many times it repeats.
                Dim grupos = From c In data.dtFacturas _
                             Group c By grp = New With {Key .IDFactura = c("IDFactura"), Key .NFactura = c("NFactura")} Into Group _
                             Where Group.Count > 1

                If Not grupos Is Nothing AndAlso grupos.Count > 0 Then
                    For Each x In grupos
                        ' The comma goes in only when text has already been gathered, which yields
                        ' a list like "A1,A7" with no leading separator.
                        If Length(strIDFacturas) > 0 Then strIDFacturas += ","
                        strIDFacturas &= x.grp.NFactura
                    Next
                End If

                ' False is set before the error is raised, so the caller's chain of checks stops
                ' here whatever GenerateError does.
                bResult = False
                ApplicationService.GenerateError("Algún Registro se intenta enviar por duplicado, revise los datos del mismo. Registros: {0}", Quoted(strIDFacturas))
            End If

        End If

        Return bResult

    End Function

    ''' <summary>
    ''' Refuses a batch that mixes traveller-refund invoices with ordinary ones. Nulls are dropped
    ''' before the distinct set is taken, so only conflicting non-null flags fail. Example: {True,
    ''' False} gives 2 distinct values and fails; {True, null} gives 1 and passes.
    ''' </summary>
    <Task()> Public Shared Function ValidarTipoComunicacion(ByVal data As DataSuministroFacturas, ByVal services As ServiceProvider) As Boolean

        Dim bResult As Boolean = True

        If Not data.dtFacturas Is Nothing AndAlso data.dtFacturas.Rows.Count > 0 Then

            Dim lstFacturas As List(Of Object) = (From c In data.dtFacturas Select c("IDFactura")).Distinct.ToList
            Dim lstDevolucionesIvaViajeros As List(Of Object) = (From c In data.dtFacturas Where Not c.IsNull("DevolucionIvaViajeros") Select c("DevolucionIvaViajeros")).Distinct.ToList

            ' Comprobamos que no hay facturas ordinarias y de Devoluciones de IVA de Viajeros a la vez
            If lstDevolucionesIvaViajeros.Count > 1 Then
                bResult = False
                ApplicationService.GenerateError("No se pueden enviar facturas de Devolucion de IVA de Viajeros con otras que no lo sean.")
            End If
        End If

        Return bResult

    End Function

    ''' <summary>
    ''' The whole batch is classified from its non-null flags. ValidarTipoComunicacion has already
    ''' required the non-null flags to agree.
    ''' </summary>
    <Task()> Public Shared Sub TratarTipoComunicacion(ByVal data As DataSuministroFacturas, ByVal services As ServiceProvider)

        ' Any single row with a true flag switches the whole batch. Alta becomes AltaIvaViajeros
        ' and Modificacion becomes ModifIvaViajeros; every other operation type is left as it was.
        ' This has to run before GetCabeceraFacturasEmitidas, which chooses its header view from
        ' TipoOperacion.
        If (From c In data.dtFacturas Where Not c.IsNull("DevolucionIvaViajeros") AndAlso CBool(c("DevolucionIvaViajeros")) Select c).Any() Then
            If data.TipoOperacion = enumSIITipoOperacion.Alta Then
                data.TipoOperacion = enumSIITipoOperacion.AltaIvaViajeros
            ElseIf data.TipoOperacion = enumSIITipoOperacion.Modificacion Then
                data.TipoOperacion = enumSIITipoOperacion.ModifIvaViajeros
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns Nothing when no IDs are given, when the view yields no rows, or when any check in
    ''' the chain returns False. Otherwise it returns the message together with the map back to the
    ''' invoices.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeSuministroFacturasEmitidas(ByVal data As DataSuministroFacturas, ByVal services As ServiceProvider) As DataSuministroFacturasEmitidasResult

        If data Is Nothing OrElse data.IDFacturas Is Nothing OrElse data.IDFacturas.Count = 0 Then Exit Function

        Dim Filtro As Filter

        Dim Registros As DataGetRegistrosFacturasEmitidasResult

        Dim Suministro As Cyrinex.Expertis.Business.SII.FacturasEmitidas.SuministroLRFacturasEmitidas
        Dim log As LogProcess

        ' Obtenemos el número máximo de registros a enviar
        Dim nMaxRegs As Integer = New SIIParametro().SIINumMaxRegistros()

        ' The cap is checked against the number of requested IDs, not the number of view rows, and
        ' it is checked before any data is written.
        If data.IDFacturas.Count > nMaxRegs Then
            ApplicationService.GenerateError("No se pueden enviar más de {0} registros a la vez, deberá paginarlos.", Quoted(CStr(nMaxRegs)))
        End If

        ' Actualizamos las claves de Régimen Especial o Trascendencia y la de Tipo de Factura
        ProcessServer.ExecuteTask(Of Integer())(AddressOf ActualizarClavesRegimenEspecial, data.IDFacturas, services)


        ' Obtenemos las facturas a enviar
        Filtro = New Filter(FilterUnionOperator.Or)
        ' ActualizarClavesRegimenEspecial has already run at this point, so the view read here
        ' sees the regime and invoice-type keys it filled in. The OR filter carries one item per
        ' requested ID, so the query returns the rows of exactly those invoices.
        For Each IDFactura As Integer In data.IDFacturas
            Filtro.Add(New FilterItem("IDFactura", IDFactura))
        Next

        ' The rows are stored on data because the validations, TratarTipoComunicacion and
        ' GetRegistrosFacturasEmitidas all read data.dtFacturas rather than taking the table as a
        ' parameter.
        data.dtFacturas = New BE.DataEngine().Filter(FRAS_EMITIDAS_VIEWS.RegistrosDeclarar, Filtro)


        If Not data.dtFacturas Is Nothing AndAlso data.dtFacturas.Rows.Count > 0 Then
            ' The checks are nested, so each one runs only if the previous one returned True. The
            ' first failure ends the method with Nothing.
            If (ProcessServer.ExecuteTask(Of DataSuministroFacturas, Boolean)(AddressOf ValidacionesGeneralesFacturasEmitidas, data, services)) Then
                If (ProcessServer.ExecuteTask(Of DataSuministroFacturas, Boolean)(AddressOf ValidarTipoComunicacion, data, services)) Then

                    ' Must come after ValidarTipoComunicacion, because it relies on the non-null
                    ' flags having already been checked to agree.
                    ProcessServer.ExecuteTask(Of DataSuministroFacturas)(AddressOf TratarTipoComunicacion, data, services)

                    If ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf SIIGeneral.ValidarFacturasContabilizadas, data.dtFacturas, services) Then
                        Suministro = New Cyrinex.Expertis.Business.SII.FacturasEmitidas.SuministroLRFacturasEmitidas

                        ' Can return Nothing when no header view matches TipoOperacion or when the
                        ' header data fails validation. The message is still built in that case,
                        ' with an empty Cabecera.
                        Suministro.Cabecera = ProcessServer.ExecuteTask(Of DataSuministroFacturas, CabeceraSii) _
                                                                          (AddressOf GetCabeceraFacturasEmitidas, data, services)

                        ' Rows that throw inside GetRegistrosFacturasEmitidas are left out of
                        ' FrasSII and logged, so the record array can be shorter than the number
                        ' of rows.
                        Registros = ProcessServer.ExecuteTask(Of DataSuministroFacturas, DataGetRegistrosFacturasEmitidasResult) _
                                                        (AddressOf GetRegistrosFacturasEmitidas, data, services)
                        If Not Registros Is Nothing Then
                            Suministro.RegistroLRFacturasEmitidas = Registros.FrasSII
                        End If

                        ' This is the same LogProcess that GetRegistrosFacturasEmitidas appended
                        ' row errors to, so the caller gets those errors back with the result.
                        log = services.GetService(Of LogProcess)()

                        ' Registros.FrasExpertis is the map from each record's key to its
                        ' IDFactura. It is passed on so that the response can later be matched to
                        ' local invoices.
                        Return New DataSuministroFacturasEmitidasResult(Suministro, If(Registros IsNot Nothing, Registros.FrasExpertis, Nothing)) With {.Log = log}
                    End If
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' Builds the message header from the first row of the view that matches the operation type. It
    ''' copies the helper types into the serialization types field by field and casts the version
    ''' and communication type through their integer values.
    ''' </summary>
    <Task()> Public Shared Function GetCabeceraFacturasEmitidas(ByVal data As DataSuministroFacturas, ByVal services As ServiceProvider) As CabeceraSii

        Dim dtCabeceraSii As DataTable
        Dim strSQL As String

        Dim auxCabeceraSii As SIIAuxTypes.CabeceraSii
        Dim Cabecera As CabeceraSii

        ' The four operation types handled here each have their own header view. Any other value
        ' leaves strSQL empty and the method returns Nothing.
        Select Case data.TipoOperacion
            Case enumSIITipoOperacion.Alta
                strSQL = FRAS_EMITIDAS_VIEWS.CabeceraAltas
            Case enumSIITipoOperacion.Modificacion
                strSQL = FRAS_EMITIDAS_VIEWS.CabeceraModif
            Case enumSIITipoOperacion.AltaIvaViajeros
                strSQL = FRAS_EMITIDAS_VIEWS.CabeceraAltasViajeros
            Case enumSIITipoOperacion.ModifIvaViajeros
                strSQL = FRAS_EMITIDAS_VIEWS.CabeceraModifViajeros
        End Select

        If Length(strSQL) > 0 Then

            ' The empty Filter reads the whole view, but only Rows(0) is used, so the view is
            ' expected to return the header data in its first row.
            dtCabeceraSii = New BE.DataEngine().Filter(strSQL, New Filter)

            ' When ValidarDatosCabecera returns False the method returns Nothing, and
            ' PrepararMensajeSuministroFacturasEmitidas then builds the message without a header.
            If ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf SIIGeneral.ValidarDatosCabecera, dtCabeceraSii, services) Then

                auxCabeceraSii = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.CabeceraSii) _
                                                (AddressOf SIIAuxTypes.GetCabeceraSii, dtCabeceraSii.Rows(0), services)



                Cabecera = New CabeceraSii
                ' The CType casts depend on the helper enums sharing numeric values with the
                ' serialization enums.
                Cabecera.IDVersionSii = CType(auxCabeceraSii.IDVersionSii, VersionSiiType)
                Cabecera.TipoComunicacion = CType(auxCabeceraSii.TipoComunicacion, ClaveTipoComunicacionType)

                Dim TitularSalida As New PersonaFisicaJuridicaESType
                TitularSalida.NIF = auxCabeceraSii.Titular.NIF
                TitularSalida.NIFRepresentante = auxCabeceraSii.Titular.NIFRepresentante
                TitularSalida.NombreRazon = auxCabeceraSii.Titular.NombreRazon

                Cabecera.Titular = TitularSalida

                Return Cabecera

            Else
                Exit Function
            End If
        Else
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' Builds one record per row in Ejercicio then Periodo order and returns the records together
    ''' with a Hashtable that maps each record's key to its IDFactura. A row that throws anywhere in
    ''' its block is logged and left out of both the array and the map; the other rows continue.
    ''' </summary>
    <Task()> Public Shared Function GetRegistrosFacturasEmitidas(ByVal data As DataSuministroFacturas, ByVal services As ServiceProvider) As DataGetRegistrosFacturasEmitidasResult

        Dim Registros As List(Of DataRow) = (From c In data.dtFacturas Order By c("Ejercicio"), c("Periodo") Select c).ToList

        ' Declared with upper bound -1, so the array starts empty and grows by one slot for each
        ' successful record.
        Dim arrRegistros(-1) As Cyrinex.Expertis.Business.SII.FacturasEmitidas.LRfacturasEmitidasType
        Dim dicIDsSii As New Hashtable
        Dim IDSiiKey As String

        For Each Row As DataRow In Registros

            Try
                Dim RowFraCab As Cyrinex.Expertis.Business.SII.FacturasEmitidas.LRfacturasEmitidasType


                RowFraCab = New LRfacturasEmitidasType

                ' Periodo Liquidación
                RowFraCab.PeriodoLiquidacion = ProcessServer.ExecuteTask(Of DataRow, RegistroSiiPeriodoLiquidacion) _
                                                                (AddressOf SII_FacturasEmitidasGeneral.GetRegistroPeriodoImpositivo, Row, services)

                ' ID Factura
                RowFraCab.IDFactura = ProcessServer.ExecuteTask(Of DataRow, IDFacturaExpedidaType) _
                                                        (AddressOf GetIDFactura, Row, services)

                RowFraCab.FacturaExpedida = ProcessServer.ExecuteTask(Of DataRow, FacturaExpedidaType) _
                                                                    (AddressOf GetFacturaExpedida, Row, services)

                ' The end-of-range number is cleared for every type except F4. This happens before
                ' the key is computed, so the key is built from the same IDFactura that goes into
                ' the message.
                If RowFraCab.FacturaExpedida.TipoFactura <> ClaveTipoFacturaType.F4 Then
                    RowFraCab.IDFactura.NumSerieFacturaEmisorResumenFin = Nothing
                End If

                ' Actualizamos la Clave de nuestros registros que envíamos
                IDSiiKey = ProcessServer.ExecuteTask(Of IDFacturaExpedidaType, String) _
                                            (AddressOf SII_FacturasEmitidasGeneral.GetIDSIIKey, RowFraCab.IDFactura, services)

                ' The Hashtable indexer adds or overwrites. If two rows produce the same key, the
                ' later row's IDFactura wins.
                dicIDsSii(IDSiiKey) = Row("IDFactura")

                ' Añadimos la factura al array
                ReDim Preserve arrRegistros(arrRegistros.Length)
                ' After the ReDim the array is one slot longer. For example, a length of 2 becomes
                ' 3, so the new record goes at index 2, which is Length - 1.
                arrRegistros(arrRegistros.Length - 1) = RowFraCab

            Catch ex As Exception

                ' Creamos la clase de errores
                Dim mcl As New ClassErrors
                ' The template text goes through AdminData.GetMessageText before being formatted
                ' with the quoted invoice number, a line break and the exception message.
                mcl.MessageError = ParseFormatString(AdminData.GetMessageText("Se ha producido un error al enviar la Factura {0}, no se enviará:{1}{2}"), _
                                                     Quoted(CStr(Row("NFactura"))), vbCrLf, ex.Message)

                ' Guardamos el error en la clase auxiliar
                Dim log As LogProcess = services.GetService(Of LogProcess)()
                ' Grows log.Errors by one and writes the error into the new last slot, the same
                ' append pattern used for the records.
                ReDim Preserve log.Errors(log.Errors.Count)
                log.Errors(log.Errors.Count - 1) = mcl

            End Try


        Next


        Return New DataGetRegistrosFacturasEmitidasResult(arrRegistros, dicIDsSii)

    End Function


    ''' <summary>
    ''' Copies the issuer NIF, the number, the end-of-range number and the issue date from the
    ''' helper type into the serialization type. GetRegistrosFacturasEmitidas later clears the
    ''' end-of-range number unless the invoice is F4.
    ''' </summary>
    <Task()> Public Shared Function GetIDFactura(ByVal data As DataRow, ByVal services As ServiceProvider) As IDFacturaExpedidaType

        Dim auxIDFacturaNIF As SIIAuxTypes.IDFacturaNIF

        auxIDFacturaNIF = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.IDFacturaNIF) _
                                                (AddressOf SIIAuxTypes.GetIDFacturaNIF, data, services)

        Dim IDFacturaSalida As New IDFacturaExpedidaType
        Dim EmisorFactura As New IDFacturaExpedidaTypeIDEmisorFactura
        EmisorFactura.NIF = auxIDFacturaNIF.IDEmisorFactura
        IDFacturaSalida.IDEmisorFactura = EmisorFactura
        IDFacturaSalida.NumSerieFacturaEmisor = auxIDFacturaNIF.NumSerieFacturaEmisor
        IDFacturaSalida.NumSerieFacturaEmisorResumenFin = auxIDFacturaNIF.NumSerieFacturaEmisorResumenFin
        IDFacturaSalida.FechaExpedicionFacturaEmisor = auxIDFacturaNIF.FechaExpedicionFacturaEmisor

        Return IDFacturaSalida

    End Function

    ''' <summary>
    ''' Builds one issued invoice from a view row. The order of steps matters: TipoFactura comes
    ''' first because it decides which later parts are filled, Contraparte and the regime keys must
    ''' be set before GetTipoDesglose reads them, and ConfigurarPrimerSemestre runs last because it
    ''' patches the breakdown already built.
    ''' </summary>
    <Task()> Public Shared Function GetFacturaExpedida(ByVal data As DataRow, ByVal services As ServiceProvider) As FacturaExpedidaType

        Dim FacturaSalida As New FacturaExpedidaType()
        Dim datosTipoDesglose As DataGetTipoDesglose

        ' If the column is empty, TipoFactura keeps the enum's default value and the type checks
        ' below compare against that default.
        If Length(data("TipoFactura")) > 0 Then

            Dim DataIDTiposFacturas As New SIIGeneral.DataGetEnumeradoSIILista(enumSIIListaCodigos.TipoFacturaEmitida, CStr(data("TipoFactura")))
            Dim IDTipoFactura As Integer = ProcessServer.ExecuteTask(Of SIIGeneral.DataGetEnumeradoSIILista, Integer) _
                                                                (AddressOf SIIGeneral.GetEnumeradoSIILista, DataIDTiposFacturas, services)
            ' A lookup result of -1 means the code is not in the list, and that raises an error
            ' instead of sending an unknown type.
            If IDTipoFactura <> -1 Then
                FacturaSalida.TipoFactura = CType(IDTipoFactura, ClaveTipoFacturaType)
            Else
                ApplicationService.GenerateError("Revise la Clave de Tipo de Factura. Debe llevar una valor válido.")
            End If
        End If

        ' The counterpart is omitted for F2, F4 and R5. For every other type GetContraparte is
        ' called, and it may still return Nothing when no counterpart ID is found.
        If FacturaSalida.TipoFactura <> ClaveTipoFacturaType.F2 AndAlso _
           FacturaSalida.TipoFactura <> ClaveTipoFacturaType.F4 AndAlso _
           FacturaSalida.TipoFactura <> ClaveTipoFacturaType.R5 Then
            FacturaSalida.Contraparte = ProcessServer.ExecuteTask(Of DataRow, PersonaFisicaJuridicaType) _
                                                            (AddressOf GetContraparte, data, services)
        End If

        ' For F3 both the rectified and the grouped invoice lists are left unset. For every other
        ' type they are filled from the row.
        If FacturaSalida.TipoFactura <> ClaveTipoFacturaType.F3 Then
            FacturaSalida.FacturasRectificadas = ProcessServer.ExecuteTask(Of DataRow, IDFacturaARType()) _
                                                                (AddressOf GetFacturasRectificadas, data, services)
            FacturaSalida.FacturasAgrupadas = ProcessServer.ExecuteTask(Of DataRow, IDFacturaARType()) _
                                                                (AddressOf GetFacturasAgrupadas, data, services)
        End If


        ' TipoRectificativa is sent only when the row has a rectification type. The Specified flag
        ' is set to False first so that an empty column leaves the element out of the
        ' XmlSerializer output.
        FacturaSalida.TipoRectificativaSpecified = False
        If Length(data("TipoFacturaRectificativa")) > 0 Then
            Dim DataIDTiposRectifactivas As New SIIGeneral.DataGetEnumeradoSIILista(enumSIIListaCodigos.TipoFacturaRectificativa, CStr(data("TipoFacturaRectificativa")))
            FacturaSalida.TipoRectificativa = CType(ProcessServer.ExecuteTask(Of SIIGeneral.DataGetEnumeradoSIILista, Integer) _
                                                                    (AddressOf SIIGeneral.GetEnumeradoSIILista, DataIDTiposRectifactivas, services), ClaveTipoRectificativaType)
            FacturaSalida.TipoRectificativaSpecified = True

            ' The amount block is built only for type S. GetImporteRectificacion returns Nothing
            ' unless both base and quota are present.
            If FacturaSalida.TipoRectificativa = ClaveTipoRectificativaType.S Then
                FacturaSalida.ImporteRectificacion = ProcessServer.ExecuteTask(Of DataRow, DesgloseRectificacionType) _
                                                                    (AddressOf GetImporteRectificacion, data, services)
            End If
        End If

        If Length(data("FechaOperacion")) > 0 Then
            FacturaSalida.FechaOperacion = CStr(data("FechaOperacion"))
        End If

        If Length(data("ImporteTotal")) > 0 Then
            ' AplicarFormatoImporte turns the number into the text form the message carries.
            FacturaSalida.ImporteTotal = ProcessServer.ExecuteTask(Of Double, String) _
                                                            (AddressOf SIIGeneral.AplicarFormatoImporte, CDbl(data("ImporteTotal")), services)

            ' Uses the absolute value, so large negative totals are flagged as well. Macrodato is
            ' sent only when it is S; otherwise MacrodatoSpecified stays False.
            If Math.Abs(data("ImporteTotal")) > SII_ETIQ_General.MACRODATO_IMPORTE Then
                FacturaSalida.Macrodato = MacrodatoType.S
                FacturaSalida.MacrodatoSpecified = True
            End If
        End If

        ' Each of the three key columns is looked up in the same code list. A code that is not in
        ' the list (-1) leaves its slot unset. The main key has no Specified flag, so it is always
        ' serialized with whatever value it holds.
        If Length(data("ClaveREoT")) > 0 Then
            Dim DataIDClaveTrascendencia As New SIIGeneral.DataGetEnumeradoSIILista(enumSIIListaCodigos.ClaveRegEspFacturasExpedidas, CStr(data("ClaveREoT")))
            Dim IDClaveTrascendencia As Integer = ProcessServer.ExecuteTask(Of SIIGeneral.DataGetEnumeradoSIILista, Integer) _
                                                                (AddressOf SIIGeneral.GetEnumeradoSIILista, DataIDClaveTrascendencia, services)
            If IDClaveTrascendencia <> -1 Then
                FacturaSalida.ClaveRegimenEspecialOTrascendencia = CType(IDClaveTrascendencia, IdOperacionesTrascendenciaTributariaType)
            End If
        End If

        If Length(data("ClaveREoT1")) > 0 Then
            Dim DataIDClaveTrascendencia As New SIIGeneral.DataGetEnumeradoSIILista(enumSIIListaCodigos.ClaveRegEspFacturasExpedidas, CStr(data("ClaveREoT1")))
            Dim IDClaveTrascendencia As Integer = ProcessServer.ExecuteTask(Of SIIGeneral.DataGetEnumeradoSIILista, Integer) _
                                                                (AddressOf SIIGeneral.GetEnumeradoSIILista, DataIDClaveTrascendencia, services)
            If IDClaveTrascendencia <> -1 Then
                FacturaSalida.ClaveRegimenEspecialOTrascendenciaAdicional1 = CType(IDClaveTrascendencia, IdOperacionesTrascendenciaTributariaType)
                ' Specified is set only when a valid code was found, so an empty or unknown
                ' Adicional1 is left out of the message.
                FacturaSalida.ClaveRegimenEspecialOTrascendenciaAdicional1Specified = True
            End If
        End If

        If Length(data("ClaveREoT2")) > 0 Then
            Dim DataIDClaveTrascendencia As New SIIGeneral.DataGetEnumeradoSIILista(enumSIIListaCodigos.ClaveRegEspFacturasExpedidas, CStr(data("ClaveREoT2")))
            Dim IDClaveTrascendencia As Integer = ProcessServer.ExecuteTask(Of SIIGeneral.DataGetEnumeradoSIILista, Integer) _
                                                                (AddressOf SIIGeneral.GetEnumeradoSIILista, DataIDClaveTrascendencia, services)
            If IDClaveTrascendencia <> -1 Then
                FacturaSalida.ClaveRegimenEspecialOTrascendenciaAdicional2 = CType(IDClaveTrascendencia, IdOperacionesTrascendenciaTributariaType)
                ' Adicional2 follows the same rule as Adicional1: it is emitted only when a valid
                ' code was found.
                FacturaSalida.ClaveRegimenEspecialOTrascendenciaAdicional2Specified = True
            End If
        End If


        If Length(data("NumRegistroAcuerdoFacturacion")) > 0 Then
            FacturaSalida.NumRegistroAcuerdoFacturacion = CStr(data("NumRegistroAcuerdoFacturacion"))
        End If

        If Length(data("BaseImponibleACoste")) > 0 Then
            FacturaSalida.BaseImponibleACoste = ProcessServer.ExecuteTask(Of Double, String) _
                                                            (AddressOf SIIGeneral.AplicarFormatoImporte, CDbl(data("BaseImponibleACoste")), services)
        End If

        If Length(data("DescripcionOperacion")) > 0 Then
            FacturaSalida.DescripcionOperacion = CStr(data("DescripcionOperacion"))
        End If

        ' Property data is requested when any of the three keys is Item12 or Item13. The
        ' additional keys count only when their Specified flag is set, while the main key is
        ' compared directly.
        If FacturaSalida.ClaveRegimenEspecialOTrascendencia = IdOperacionesTrascendenciaTributariaType.Item12 OrElse _
            FacturaSalida.ClaveRegimenEspecialOTrascendencia = IdOperacionesTrascendenciaTributariaType.Item13 OrElse _
            (FacturaSalida.ClaveRegimenEspecialOTrascendenciaAdicional1Specified AndAlso FacturaSalida.ClaveRegimenEspecialOTrascendenciaAdicional1 = IdOperacionesTrascendenciaTributariaType.Item12) OrElse _
            (FacturaSalida.ClaveRegimenEspecialOTrascendenciaAdicional1Specified AndAlso FacturaSalida.ClaveRegimenEspecialOTrascendenciaAdicional1 = IdOperacionesTrascendenciaTributariaType.Item13) OrElse _
            (FacturaSalida.ClaveRegimenEspecialOTrascendenciaAdicional2Specified AndAlso FacturaSalida.ClaveRegimenEspecialOTrascendenciaAdicional2 = IdOperacionesTrascendenciaTributariaType.Item12) OrElse _
            (FacturaSalida.ClaveRegimenEspecialOTrascendenciaAdicional2Specified AndAlso FacturaSalida.ClaveRegimenEspecialOTrascendenciaAdicional2 = IdOperacionesTrascendenciaTributariaType.Item13) Then
            FacturaSalida.DatosInmueble = ProcessServer.ExecuteTask(Of DataRow, DatosInmuebleType()) _
                                                      (AddressOf GetDatosInmueble, data, services)
        End If

        ' The wrapper passes the partly built invoice by reference, so GetTipoDesglose sees every
        ' field set above.
        datosTipoDesglose = New DataGetTipoDesglose(data, FacturaSalida)
        FacturaSalida.TipoDesglose = ProcessServer.ExecuteTask(Of DataGetTipoDesglose, FacturaExpedidaTypeTipoDesglose) _
                                                    (AddressOf GetTipoDesglose, datosTipoDesglose, services)

        ' The property-transfer amount is sent only for types other than F2, F3, F4 and R5.
        If FacturaSalida.TipoFactura <> ClaveTipoFacturaType.F2 AndAlso _
              FacturaSalida.TipoFactura <> ClaveTipoFacturaType.F3 AndAlso _
              FacturaSalida.TipoFactura <> ClaveTipoFacturaType.F4 AndAlso _
              FacturaSalida.TipoFactura <> ClaveTipoFacturaType.R5 Then
            If Length(data("ImporteTransmisionSujetoAIVA")) > 0 Then
                FacturaSalida.ImporteTransmisionInmueblesSujetoAIVA = ProcessServer.ExecuteTask(Of Double, String) _
                                                                (AddressOf SIIGeneral.AplicarFormatoImporte, CDbl(data("ImporteTransmisionSujetoAIVA")), services)
            End If
        End If

        If Length(data("EmitidaPorTerceros")) > 0 Then
            Dim DataIDEmitidaporTerceros As New SIIGeneral.DataGetEnumeradoSIILista(enumSIIListaCodigos.EmitidasPorTerceros, CStr(data("EmitidaPorTerceros")))
            Dim IDEmitidaporTerceros As Integer = ProcessServer.ExecuteTask(Of SIIGeneral.DataGetEnumeradoSIILista, Integer) _
                                                                (AddressOf SIIGeneral.GetEnumeradoSIILista, DataIDEmitidaporTerceros, services)
            If IDEmitidaporTerceros <> -1 Then
                FacturaSalida.EmitidaPorTercerosODestinatario = CType(IDEmitidaporTerceros, EmitidaPorTercerosType)
                ' Only S sets the Specified flag. Any other valid code is stored but never
                ' serialized, so the element appears in the message only for S.
                If FacturaSalida.EmitidaPorTercerosODestinatario = EmitidaPorTercerosType.S Then
                    FacturaSalida.EmitidaPorTercerosODestinatarioSpecified = True
                End If
            End If
        End If

        If Length(data("EmitidaPorTercerosDN")) > 0 Then
            Dim DataIDEmitidaporTerceros As New SIIGeneral.DataGetEnumeradoSIILista(enumSIIListaCodigos.EmitidasPorTerceros, CStr(data("EmitidaPorTercerosDN")))
            Dim IDEmitidaporTerceros As Integer = ProcessServer.ExecuteTask(Of SIIGeneral.DataGetEnumeradoSIILista, Integer) _
                                                                (AddressOf SIIGeneral.GetEnumeradoSIILista, DataIDEmitidaporTerceros, services)
            If IDEmitidaporTerceros <> -1 Then
                FacturaSalida.FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas = CType(IDEmitidaporTerceros, EmitidaPorTercerosType)
                ' The same S-only rule applies to this element, which reads its code from the
                ' EmitidaPorTercerosDN column.
                If FacturaSalida.FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas = EmitidaPorTercerosType.S Then
                    FacturaSalida.FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified = True
                End If
            End If
        End If

        If Length(data("VariosDestinatarios")) > 0 Then
            Dim DataIDVariosDestinatarios As New SIIGeneral.DataGetEnumeradoSIILista(enumSIIListaCodigos.VariosDestinatarios, CStr(data("VariosDestinatarios")))
            Dim IDVariosDestinatarios As Integer = ProcessServer.ExecuteTask(Of SIIGeneral.DataGetEnumeradoSIILista, Integer) _
                                                                (AddressOf SIIGeneral.GetEnumeradoSIILista, DataIDVariosDestinatarios, services)
            If IDVariosDestinatarios <> -1 Then
                FacturaSalida.VariosDestinatarios = CType(IDVariosDestinatarios, VariosDestinatariosType)
                ' Again, only S makes VariosDestinatarios part of the message.
                If FacturaSalida.VariosDestinatarios = VariosDestinatariosType.S Then
                    FacturaSalida.VariosDestinatariosSpecified = True
                End If
            End If
        End If


        If Length(data("Cupon")) > 0 Then
            Dim DataIDCupon As New SIIGeneral.DataGetEnumeradoSIILista(enumSIIListaCodigos.Cupones, CStr(data("Cupon")))
            Dim IDCupon As Integer = ProcessServer.ExecuteTask(Of SIIGeneral.DataGetEnumeradoSIILista, Integer) _
                                                                (AddressOf SIIGeneral.GetEnumeradoSIILista, DataIDCupon, services)
            If IDCupon <> -1 Then
                FacturaSalida.Cupon = CType(IDCupon, CuponType)
                ' Cupon follows the same rule: it is serialized only when the code resolves to S.
                If FacturaSalida.Cupon = CuponType.S Then
                    FacturaSalida.CuponSpecified = True
                End If
            End If
        End If

        If Length(data("NifEntidad")) > 0 Then
            ' The successor entity is built only when NifEntidad has a value. GetEntidadSucedida
            ' looks up the name from the NIF.
            FacturaSalida.EntidadSucedida = ProcessServer.ExecuteTask(Of String, PersonaFisicaJuridicaUnicaESType)(AddressOf GetEntidadSucedida, CStr(data("NifEntidad")), services)
        End If


        ' Must stay last, because it rewrites DescripcionOperacion and the breakdown already built
        ' above when any key is Item16.
        FacturaSalida = ProcessServer.ExecuteTask(Of FacturaExpedidaType, FacturaExpedidaType) _
                                                        (AddressOf ConfigurarPrimerSemestre, FacturaSalida, services)

        Return FacturaSalida

    End Function


    ''' <summary>
    ''' Pairs the given NIF with the name that SIIEntidadSucedida.GetNombreEntidad returns for it.
    ''' </summary>
    <Task()> Public Shared Function GetEntidadSucedida(ByVal NifEmpresa As String, ByVal services As ServiceProvider) As PersonaFisicaJuridicaUnicaESType

        Dim EntidadSucedida As New PersonaFisicaJuridicaUnicaESType

        EntidadSucedida.NIF = NifEmpresa
        EntidadSucedida.NombreRazon = ProcessServer.ExecuteTask(Of String, String) _
                                                        (AddressOf SIIEntidadSucedida.GetNombreEntidad, NifEmpresa, services)

        Return EntidadSucedida

    End Function

    ''' <summary>
    ''' When any of the three regime keys is Item16, it replaces DescripcionOperacion with fixed
    ''' text and forces TipoNoExenta to S1 in each breakdown branch that exists. It creates any
    ''' missing Sujeta and NoExenta levels, and when there are no IVA lines it adds a single line
    ''' with a base of "0". Invoices without Item16 are returned unchanged.
    ''' </summary>
    <Task()> Public Shared Function ConfigurarPrimerSemestre(ByVal Factura As FacturaExpedidaType, ByVal services As ServiceProvider) As FacturaExpedidaType

        If Factura.ClaveRegimenEspecialOTrascendencia = IdOperacionesTrascendenciaTributariaType.Item16 OrElse _
                    (Factura.ClaveRegimenEspecialOTrascendenciaAdicional1Specified AndAlso Factura.ClaveRegimenEspecialOTrascendenciaAdicional1 = IdOperacionesTrascendenciaTributariaType.Item16) OrElse _
                    (Factura.ClaveRegimenEspecialOTrascendenciaAdicional2Specified AndAlso Factura.ClaveRegimenEspecialOTrascendenciaAdicional2 = IdOperacionesTrascendenciaTributariaType.Item16) Then

            Factura.DescripcionOperacion = "Registro del primer semestre"

            ' With no breakdown at all, only the description is changed. Nothing is created from
            ' scratch at this level.
            If Not Factura.TipoDesglose Is Nothing Then

                If TypeOf Factura.TipoDesglose.Item Is TipoSinDesgloseType Then

                    Dim Desglose As TipoSinDesgloseType
                    Desglose = CType(Factura.TipoDesglose.Item, TipoSinDesgloseType)

                    If Desglose.Sujeta Is Nothing Then
                        Desglose.Sujeta = New SujetaType
                    End If

                    If Desglose.Sujeta.NoExenta Is Nothing Then
                        Desglose.Sujeta.NoExenta = New SujetaTypeNoExenta
                    End If

                    ' S1 overwrites any TipoNoExenta already present, not only one that was just
                    ' created.
                    Desglose.Sujeta.NoExenta.TipoNoExenta = TipoOperacionSujetaNoExentaType.S1

                    If Desglose.Sujeta.NoExenta.DesgloseIVA Is Nothing Then
                        Dim TipoIVA As New DetalleIVAEmitidaType()
                        TipoIVA.BaseImponible = CStr(0)
                        ' Together these steps leave DesgloseIVA as a one-element array: the empty
                        ' array has Length 0, ReDim to upper bound 0 gives one slot, and the
                        ' zero-base line goes into index 0.
                        Dim NuevoDesgloseBI(-1) As DetalleIVAEmitidaType
                        Desglose.Sujeta.NoExenta.DesgloseIVA = NuevoDesgloseBI
                        ReDim NuevoDesgloseBI(Desglose.Sujeta.NoExenta.DesgloseIVA.Length)
                        Desglose.Sujeta.NoExenta.DesgloseIVA = NuevoDesgloseBI
                        Desglose.Sujeta.NoExenta.DesgloseIVA(Desglose.Sujeta.NoExenta.DesgloseIVA.Length - 1) = TipoIVA
                    End If

                ElseIf TypeOf Factura.TipoDesglose.Item Is TipoConDesgloseType Then

                    Dim Desglose As TipoConDesgloseType
                    Desglose = CType(Factura.TipoDesglose.Item, TipoConDesgloseType)

                    ' Entrega
                    If Not Desglose.Entrega Is Nothing Then

                        If Desglose.Entrega.Sujeta Is Nothing Then
                            Desglose.Entrega.Sujeta = New SujetaType
                        End If

                        If Desglose.Entrega.Sujeta.NoExenta Is Nothing Then
                            Desglose.Entrega.Sujeta.NoExenta = New SujetaTypeNoExenta
                        End If

                        Desglose.Entrega.Sujeta.NoExenta.TipoNoExenta = TipoOperacionSujetaNoExentaType.S1

                        If Desglose.Entrega.Sujeta.NoExenta.DesgloseIVA Is Nothing Then
                            Dim TipoIVA As New DetalleIVAEmitidaType()
                            TipoIVA.BaseImponible = CStr(0)
                            Dim NuevoDesgloseBI(-1) As DetalleIVAEmitidaType
                            Desglose.Entrega.Sujeta.NoExenta.DesgloseIVA = NuevoDesgloseBI
                            ReDim NuevoDesgloseBI(Desglose.Entrega.Sujeta.NoExenta.DesgloseIVA.Length)
                            Desglose.Entrega.Sujeta.NoExenta.DesgloseIVA = NuevoDesgloseBI
                            Desglose.Entrega.Sujeta.NoExenta.DesgloseIVA(Desglose.Entrega.Sujeta.NoExenta.DesgloseIVA.Length - 1) = TipoIVA
                        End If

                    End If

                    ' Servicios
                    If Not Desglose.PrestacionServicios Is Nothing Then

                        If Desglose.PrestacionServicios.Sujeta Is Nothing Then
                            Desglose.PrestacionServicios.Sujeta = New SujetaPrestacionType
                        End If

                        If Desglose.PrestacionServicios.Sujeta.NoExenta Is Nothing Then
                            Desglose.PrestacionServicios.Sujeta.NoExenta = New SujetaPrestacionTypeNoExenta
                        End If

                        Desglose.PrestacionServicios.Sujeta.NoExenta.TipoNoExenta = TipoOperacionSujetaNoExentaType.S1

                        If Desglose.PrestacionServicios.Sujeta.NoExenta.DesgloseIVA Is Nothing Then
                            Dim TipoIVA As New DetalleIVAEmitidaPrestacionType()
                            TipoIVA.BaseImponible = CStr(0)
                            Dim NuevoDesgloseBI(-1) As DetalleIVAEmitidaPrestacionType
                            Desglose.PrestacionServicios.Sujeta.NoExenta.DesgloseIVA = NuevoDesgloseBI
                            ReDim NuevoDesgloseBI(Desglose.PrestacionServicios.Sujeta.NoExenta.DesgloseIVA.Length)
                            Desglose.PrestacionServicios.Sujeta.NoExenta.DesgloseIVA = NuevoDesgloseBI
                            Desglose.PrestacionServicios.Sujeta.NoExenta.DesgloseIVA(Desglose.PrestacionServicios.Sujeta.NoExenta.DesgloseIVA.Length - 1) = TipoIVA
                        End If

                    End If


                End If

            End If

        End If

        Return (Factura)

    End Function


    ''' <summary>
    ''' Builds the counterpart from the name and representative columns plus the ID that
    ''' SIIAuxTypes.GetContraparteID returns. A helper IDOtroType is converted to the serialization
    ''' type; any other object is stored as the Item unchanged. GetTipoDesglose later reads that
    ''' Item's type and first character.
    ''' </summary>
    <Task()> Public Shared Function GetContraparte(ByVal data As DataRow, ByVal services As ServiceProvider) As PersonaFisicaJuridicaType

        Dim contraparte As PersonaFisicaJuridicaType
        Dim contraparteSalida As PersonaFisicaJuridicaType
        Dim DatosContraparte As Object
        contraparte = New PersonaFisicaJuridicaType

        If Length(data("ContraparteNombreRazon")) > 0 Then
            contraparte.NombreRazon = CStr(data("ContraparteNombreRazon"))
        End If

        If Length(data("ContraparteNIFRepresentante")) > 0 Then
            contraparte.NIFRepresentante = CStr(data("ContraparteNIFRepresentante"))
        End If

        DatosContraparte = ProcessServer.ExecuteTask(Of DataRow, Object) _
                                                        (AddressOf SIIAuxTypes.GetContraparteID, data, services)

        If Not DatosContraparte Is Nothing Then
            If TypeOf DatosContraparte Is SIIAuxTypes.IDOtroType Then
                contraparte.Item = ProcessServer.ExecuteTask(Of SIIAuxTypes.IDOtroType, IDOtroType) _
                                                                (AddressOf SII_FacturasEmitidasGeneral.ConvertirOtroID, CType(DatosContraparte, SIIAuxTypes.IDOtroType), services)
            Else
                contraparte.Item = DatosContraparte
            End If

            contraparteSalida = contraparte
        Else
            ' Without an ID the whole counterpart is discarded, even if a name was read, and the
            ' method returns Nothing.
            Exit Function
        End If

        Return contraparteSalida

    End Function

    ''' <summary>
    ''' Yields at most one rectified invoice, taken from the row's two columns. The number is
    ''' uppercased. The entry is kept only when both number and date are present; otherwise the
    ''' method returns Nothing rather than an empty array.
    ''' </summary>
    <Task()> Public Shared Function GetFacturasRectificadas(ByVal data As DataRow, ByVal services As ServiceProvider) As IDFacturaARType()

        Dim Facturas(-1) As IDFacturaARType
        Dim Factura As IDFacturaARType

        Factura = New IDFacturaARType
        If Length(data("IDFacturaRectFENS")) > 0 Then
            Factura.NumSerieFacturaEmisor = UCase(data("IDFacturaRectFENS"))
        End If

        If Length(data("IDFacturaRectFEFE")) > 0 Then
            Factura.FechaExpedicionFacturaEmisor = CStr(data("IDFacturaRectFEFE"))
        End If

        If Length(Factura.NumSerieFacturaEmisor) > 0 AndAlso Length(Factura.FechaExpedicionFacturaEmisor) > 0 Then
            ReDim Preserve Facturas(Facturas.Count)
            Facturas(Facturas.Count - 1) = Factura
        End If

        If Facturas.Count > 0 Then
            Return Facturas
        Else
            Exit Function
        End If

    End Function

    <Task()> Public Shared Function GetFacturasAgrupadas(ByVal data As DataRow, ByVal services As ServiceProvider) As IDFacturaARType()
        Return Nothing
    End Function


    ''' <summary>
    ''' Formats base, quota and surcharge when each is present. It returns the block only when both
    ''' base and quota were filled; a surcharge alone gives Nothing.
    ''' </summary>
    <Task()> Public Shared Function GetImporteRectificacion(ByVal data As DataRow, ByVal services As ServiceProvider) As DesgloseRectificacionType

        Dim DesgloseRectificacion As New DesgloseRectificacionType

        If Length(data("BaseRectificada")) > 0 Then
            DesgloseRectificacion.BaseRectificada = ProcessServer.ExecuteTask(Of Double, String) _
                                                                    (AddressOf SIIGeneral.AplicarFormatoImporte, CDbl(data("BaseRectificada")), services)
        End If

        If Length(data("CuotaRectificada")) > 0 Then
            DesgloseRectificacion.CuotaRectificada = ProcessServer.ExecuteTask(Of Double, String) _
                                                                    (AddressOf SIIGeneral.AplicarFormatoImporte, CDbl(data("CuotaRectificada")), services)
        End If

        If Length(data("CuotaRecargoRectificado")) > 0 Then
            DesgloseRectificacion.CuotaRecargoRectificado = ProcessServer.ExecuteTask(Of Double, String) _
                                                                    (AddressOf SIIGeneral.AplicarFormatoImporte, CDbl(data("CuotaRecargoRectificado")), services)
        End If

        If Length(DesgloseRectificacion.BaseRectificada) > 0 AndAlso Length(DesgloseRectificacion.CuotaRectificada) > 0 Then
            Return DesgloseRectificacion
        Else
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' Reads the property rows for the invoice only when TieneInmuebles is true. Each row with a
    ''' situation or a cadastral reference becomes one entry. Nothing is returned when the flag is
    ''' off, no rows match, or every row is empty.
    ''' </summary>
    <Task()> Public Shared Function GetDatosInmueble(ByVal data As DataRow, ByVal services As ServiceProvider) As DatosInmuebleType()

        Dim dtDatosInmueble As DataTable
        Dim DatosInmueble(-1) As DatosInmuebleType
        Dim TipoInmueble As DatosInmuebleType

        If CBool(Nz(data("TieneInmuebles"), 0)) Then

            ' The query runs once per invoice that needs property data, filtered on that invoice's
            ' ID.
            dtDatosInmueble = New BE.DataEngine().Filter(FRAS_EMITIDAS_VIEWS.Inmuebles, New FilterItem("IDFactura", data("IDFactura")))

            If dtDatosInmueble.Rows.Count > 0 Then

                For Each rInmueble As DataRow In dtDatosInmueble.Rows

                    TipoInmueble = New DatosInmuebleType()

                    If Length(rInmueble("SituacionInmueble")) > 0 Then
                        Dim DataIDSituacionInmueble As New SIIGeneral.DataGetEnumeradoSIILista(enumSIIListaCodigos.SituacionInmueble, CStr(rInmueble("SituacionInmueble")))
                        TipoInmueble.SituacionInmueble = CType(ProcessServer.ExecuteTask(Of SIIGeneral.DataGetEnumeradoSIILista, Integer) _
                                                                                (AddressOf SIIGeneral.GetEnumeradoSIILista, DataIDSituacionInmueble, services), SituacionInmuebleType)
                    End If

                    If Length(rInmueble("ReferenciaCatastral")) > 0 Then
                        TipoInmueble.ReferenciaCatastral = CStr(rInmueble("ReferenciaCatastral"))
                    End If

                    If Length(TipoInmueble.SituacionInmueble) > 0 OrElse Length(TipoInmueble.ReferenciaCatastral) > 0 Then
                        ReDim Preserve DatosInmueble(DatosInmueble.Count)
                        DatosInmueble(DatosInmueble.Count - 1) = TipoInmueble
                    End If

                Next

                If DatosInmueble.Count > 0 Then
                    Return DatosInmueble
                Else
                    Exit Function
                End If

            Else
                Exit Function
            End If

        Else
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' Chooses between the invoice-level breakdown (TipoSinDesglose) and the per-operation
    ''' breakdown (TipoConDesglose). The invoice-level form applies only when the row has no
    ''' services not-subject amounts and either the type is F2, F4 or R5, or the counterpart has an
    ''' Item that is not an IDOtroType and does not start with "N" (or "n", under Option Compare
    ''' Text) and the main key is not Item02. Example: a type other than those three, with a string
    ''' counterpart ID starting with "B" and key Item01, goes invoice-level; an IDOtroType
    ''' counterpart goes per-operation.
    ''' </summary>
    <Task()> Public Shared Function GetTipoDesglose(ByVal data As DataGetTipoDesglose, ByVal services As ServiceProvider) As FacturaExpedidaTypeTipoDesglose

        Dim TipoDesglose As New FacturaExpedidaTypeTipoDesglose


        If (data.Factura.TipoFactura = ClaveTipoFacturaType.F2 OrElse _
            data.Factura.TipoFactura = ClaveTipoFacturaType.F4 OrElse _
            data.Factura.TipoFactura = ClaveTipoFacturaType.R5 OrElse _
            Not (data.Factura.Contraparte Is Nothing OrElse _
                 data.Factura.Contraparte.Item Is Nothing OrElse _
                 data.Factura.ClaveRegimenEspecialOTrascendencia = IdOperacionesTrascendenciaTributariaType.Item02 OrElse _
                 TypeOf data.Factura.Contraparte.Item Is IDOtroType OrElse _
                 Left(data.Factura.Contraparte.Item, 1) = "N")) AndAlso _
            (Length(data.Row("ServiciosImporteNoSujetaTAI")) = 0 AndAlso Length(data.Row("ServiciosImporteNoSujetaOtros")) = 0) Then

            Dim TipoSinDesglose As TipoSinDesgloseType
            TipoSinDesglose = ProcessServer.ExecuteTask(Of DataRow, TipoSinDesgloseType) _
                                                    (AddressOf GetDesgloseFactura, data.Row, services)

            ' A Nothing result leaves Item empty, and the method then returns Nothing instead of
            ' an empty wrapper.
            If Not TipoSinDesglose Is Nothing Then
                TipoDesglose.Item = TipoSinDesglose
            End If

        Else
            Dim TipoDesglosePorOperacion As TipoConDesgloseType

            TipoDesglosePorOperacion = ProcessServer.ExecuteTask(Of DataRow, TipoConDesgloseType) _
                                                (AddressOf GetDesgloseTipoOperacion, data.Row, services)

            If Not TipoDesglosePorOperacion Is Nothing Then
                TipoDesglose.Item = TipoDesglosePorOperacion
            End If
        End If

        ' Returning Nothing leaves FacturaSalida.TipoDesglose unset, and ConfigurarPrimerSemestre
        ' then skips the breakdown patching.
        If Not TipoDesglose.Item Is Nothing Then
            Return TipoDesglose
        Else
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' The entry point for the invoice-level breakdown. It sets PorTipoOperacion to False so that
    ''' the shared delivery helpers fall back to the services columns when the goods columns are
    ''' empty. It always returns an object, even when both parts come back Nothing.
    ''' </summary>
    <Task()> Public Shared Function GetDesgloseFactura(ByVal data As DataRow, ByVal services As ServiceProvider) As TipoSinDesgloseType

        Dim DesglosePorEntregaOSinDesglose As TipoSinDesgloseType
        Dim infoTipoDesglose As ProcInfoTipoDesglose = services.GetService(Of ProcInfoTipoDesglose)()
        infoTipoDesglose.PorTipoOperacion = False

        DesglosePorEntregaOSinDesglose = New TipoSinDesgloseType()
        DesglosePorEntregaOSinDesglose.Sujeta = ProcessServer.ExecuteTask(Of DataRow, SujetaType) _
                                                            (AddressOf GetSujetaEntregaDesgloseFactura, data, services)

        DesglosePorEntregaOSinDesglose.NoSujeta = ProcessServer.ExecuteTask(Of DataRow, NoSujetaType) _
                                                            (AddressOf GetNoSujetaEntregaDesgloseFactura, data, services)

        Return DesglosePorEntregaOSinDesglose

    End Function

    ''' <summary>
    ''' Reads the invoice-level not-subject columns and returns Nothing when neither amount is
    ''' present, so that no empty element is sent.
    ''' </summary>
    <Task()> Public Shared Function GetNoSujetaEntregaDesgloseFactura(ByVal data As DataRow, ByVal services As ServiceProvider) As NoSujetaType

        Dim NoSujeta As New NoSujetaType

        If Length(data("ImporteNoSujetaOtros")) > 0 Then
            NoSujeta.ImportePorArticulos7_14_Otros = ProcessServer.ExecuteTask(Of Double, String) _
                                                                (AddressOf SIIGeneral.AplicarFormatoImporte, CDbl(data("ImporteNoSujetaOtros")), services)
        End If
        If Length(data("ImporteNoSujetaTAI")) > 0 Then
            NoSujeta.ImporteTAIReglasLocalizacion = ProcessServer.ExecuteTask(Of Double, String) _
                                                                (AddressOf SIIGeneral.AplicarFormatoImporte, CDbl(data("ImporteNoSujetaTAI")), services)
        End If

        If Length(NoSujeta.ImportePorArticulos7_14_Otros) > 0 OrElse Length(NoSujeta.ImporteTAIReglasLocalizacion) > 0 Then
            Return NoSujeta
        Else
            Exit Function
        End If


    End Function

    ''' <summary>
    ''' Asks for the exempt and the non-exempt parts in turn and returns Nothing only when both are
    ''' missing. Both GetDesgloseFactura and GetEntrega reuse this method, under different values of
    ''' the shared flag.
    ''' </summary>
    <Task()> Public Shared Function GetSujetaEntregaDesgloseFactura(ByVal data As DataRow, ByVal services As ServiceProvider) As SujetaType

        Dim sujeta As New SujetaType

        sujeta.Exenta = ProcessServer.ExecuteTask(Of DataRow, DetalleExentaType()) _
                                    (AddressOf GetExentaEntregaDesgloseFactura, data, services)

        sujeta.NoExenta = ProcessServer.ExecuteTask(Of DataRow, SujetaTypeNoExenta) _
                                    (AddressOf GetNoExentaEntregaDesgloseFactura, data, services)

        If sujeta.Exenta Is Nothing AndAlso _
            sujeta.NoExenta Is Nothing Then
            Exit Function
        Else
            Return sujeta
        End If

    End Function


    ''' <summary>
    ''' Builds the non-exempt part from a qualification code and the IVA lines. It returns Nothing
    ''' when there is no code, or when there is a code but no IVA lines, because a non-exempt block
    ''' without lines is never sent.
    ''' </summary>
    <Task()> Public Shared Function GetNoExentaEntregaDesgloseFactura(ByVal data As DataRow, ByVal services As ServiceProvider) As SujetaTypeNoExenta

        Dim NoExentaSujeta As New SujetaTypeNoExenta
        Dim infoTipoDesglose As ProcInfoTipoDesglose = services.GetService(Of ProcInfoTipoDesglose)()
        Dim ClaveNoExenta As String

        ' In invoice-level mode an empty TipoNoExenta falls back to ServiciosTipoNoExenta. In
        ' per-operation mode only the goods column is used, because GetPrestacionServicios handles
        ' services separately. Appending String.Empty turns a DBNull value into an empty string
        ' before CStr.
        If Not infoTipoDesglose.PorTipoOperacion Then
            ClaveNoExenta = CStr(data("TipoNoExenta") & String.Empty)
            If Length(ClaveNoExenta) = 0 Then
                ClaveNoExenta = CStr(data("ServiciosTipoNoExenta") & String.Empty)
            End If
        Else
            ClaveNoExenta = CStr(data("TipoNoExenta") & String.Empty)
        End If

        If Length(ClaveNoExenta) > 0 Then
            Dim DatosNoExentaSujeta As New SIIGeneral.DataGetEnumeradoSIILista(enumSIIListaCodigos.CalificacionTipoOperacion, ClaveNoExenta)
            NoExentaSujeta.TipoNoExenta = CType(ProcessServer.ExecuteTask(Of SIIGeneral.DataGetEnumeradoSIILista, Integer) _
                                                                (AddressOf SIIGeneral.GetEnumeradoSIILista, DatosNoExentaSujeta, services), TipoOperacionSujetaNoExentaType)


            Dim DesgloseIVA() As DetalleIVAEmitidaType
            DesgloseIVA = ProcessServer.ExecuteTask(Of DataRow, DetalleIVAEmitidaType()) _
                                            (AddressOf GetDetalleIVAEntregaDesgloseFactura, data, services)
            If Not DesgloseIVA Is Nothing AndAlso DesgloseIVA.Count > 0 Then

                NoExentaSujeta.DesgloseIVA = DesgloseIVA

                Return NoExentaSujeta

            Else
                Exit Function
            End If

        Else
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' Loads the IVA rate rows for the invoice and turns each row into one detail line with its
    ''' fields formatted. It returns Nothing when the view has no rows.
    ''' </summary>
    <Task()> Public Shared Function GetDetalleIVAEntregaDesgloseFactura(ByVal data As DataRow, ByVal services As ServiceProvider) As DetalleIVAEmitidaType()

        Dim IDFactura As Integer
        Dim dtTiposImpositivos As DataTable
        Dim TipoIVA As DetalleIVAEmitidaType
        Dim Filtro As Filter
        Dim infoTipoDesglose As ProcInfoTipoDesglose = services.GetService(Of ProcInfoTipoDesglose)()
        Dim lstFilas As List(Of DataRow)


        IDFactura = CInt(data("IDFactura"))

        Filtro = New Filter()
        Filtro.Add(New FilterItem("IDFactura", IDFactura))

        ' In per-operation mode it reads the services view restricted to Servicios = False, so
        ' goods and services lines come from the same view split by that flag. In invoice-level
        ' mode it reads the combined DesgloseIVA view.
        If infoTipoDesglose.PorTipoOperacion Then
            Filtro.Add(New FilterItem("Servicios", False))
            dtTiposImpositivos = New BE.DataEngine().Filter(FRAS_EMITIDAS_VIEWS.DesgloseIVAServicios, Filtro)
        Else
            dtTiposImpositivos = New BE.DataEngine().Filter(FRAS_EMITIDAS_VIEWS.DesgloseIVA, Filtro)
        End If

        If dtTiposImpositivos.Rows.Count = 0 Then
            Exit Function
        End If

        lstFilas = (From c In dtTiposImpositivos Select c).ToList

        If Not lstFilas Is Nothing AndAlso lstFilas.Count > 0 Then

            Dim DesgloseIVA(-1) As DetalleIVAEmitidaType

            For Each rTipoImpositivo In lstFilas

                TipoIVA = New DetalleIVAEmitidaType()

                If Length(rTipoImpositivo("TipoImpositivo")) > 0 Then
                    TipoIVA.TipoImpositivo = ProcessServer.ExecuteTask(Of Double, String) _
                                                            (AddressOf SIIGeneral.AplicarFormatoImporte, CDbl(rTipoImpositivo("TipoImpositivo")), services)
                End If
                If Length(rTipoImpositivo("TipoRecargoEquivalencia")) > 0 Then
                    TipoIVA.TipoRecargoEquivalencia = ProcessServer.ExecuteTask(Of Double, String) _
                                                            (AddressOf SIIGeneral.AplicarFormatoImporte, CDbl(rTipoImpositivo("TipoRecargoEquivalencia")), services)
                End If
                If Length(rTipoImpositivo("BaseImponible")) > 0 Then
                    TipoIVA.BaseImponible = ProcessServer.ExecuteTask(Of Double, String) _
                                                            (AddressOf SIIGeneral.AplicarFormatoImporte, CDbl(rTipoImpositivo("BaseImponible")), services)
                End If
                If Length(rTipoImpositivo("CuotaRepercutida")) > 0 Then
                    TipoIVA.CuotaRepercutida = ProcessServer.ExecuteTask(Of Double, String) _
                                                            (AddressOf SIIGeneral.AplicarFormatoImporte, CDbl(rTipoImpositivo("CuotaRepercutida")), services)
                End If
                If Length(rTipoImpositivo("CuotaRecargoEquivalencia")) > 0 Then
                    TipoIVA.CuotaRecargoEquivalencia = ProcessServer.ExecuteTask(Of Double, String) _
                                                            (AddressOf SIIGeneral.AplicarFormatoImporte, CDbl(rTipoImpositivo("CuotaRecargoEquivalencia")), services)
                End If

                ' Grows the array by one per row, so every row becomes a line even if all of its
                ' columns are empty.
                ReDim Preserve DesgloseIVA(DesgloseIVA.Length)
                DesgloseIVA(DesgloseIVA.Length - 1) = TipoIVA
            Next

            If DesgloseIVA.Count > 0 Then
                Return DesgloseIVA
            Else
                Exit Function
            End If


        End If

    End Function

    ''' <summary>
    ''' Builds the exempt lines from InformacionExenta when TieneExento is true. A line is kept only
    ''' when it ends up with a formatted base; the cause is optional. Nothing is returned when the
    ''' flag is off, no rows match, or no row yields a base.
    ''' </summary>
    <Task()> Public Shared Function GetExentaEntregaDesgloseFactura(ByVal data As DataRow, ByVal services As ServiceProvider) As DetalleExentaType()

        Dim dtInfoExenta As DataTable
        Dim CausasExencion As String
        Dim BaseImponibleSujetaExenta As String
        Dim arrDetalleExenta() As DetalleExentaType
        Dim detalleExenta As DetalleExentaType
        Dim infoTipoDesglose As ProcInfoTipoDesglose

        If CBool(Nz(data("TieneExento"), 0)) Then

            dtInfoExenta = New BE.DataEngine().Filter(FRAS_EMITIDAS_VIEWS.InformacionExenta, New FilterItem("IDFactura", data("IDFactura")))

            If dtInfoExenta.Rows.Count > 0 Then

                ReDim arrDetalleExenta(-1)
                infoTipoDesglose = services.GetService(Of ProcInfoTipoDesglose)()

                For Each infoExenta As DataRow In dtInfoExenta.Rows

                    detalleExenta = New DetalleExentaType()

                    ' In invoice-level mode the cause falls back to the services cause, and the
                    ' base adds the goods and services bases whenever either one is present.
                    ' Example: 100 and 50 give "150", and 100 with a null services base gives
                    ' "100". In per-operation mode only the goods columns are read.
                    If Not infoTipoDesglose.PorTipoOperacion Then
                        CausasExencion = CStr(infoExenta("CausaExencion") & String.Empty)
                        If Length(CausasExencion) = 0 Then
                            CausasExencion = CStr(infoExenta("ServiciosCausaExencion") & String.Empty)
                        End If

                        If Length(infoExenta("BaseImponibleSujetaExenta")) > 0 OrElse Length(infoExenta("ServiciosBISujetaExenta")) > 0 Then
                            BaseImponibleSujetaExenta = CStr(Nz(infoExenta("BaseImponibleSujetaExenta"), 0) + Nz(infoExenta("ServiciosBISujetaExenta"), 0))
                        Else
                            BaseImponibleSujetaExenta = Nothing
                        End If
                    Else
                        CausasExencion = CStr(infoExenta("CausaExencion") & String.Empty)
                        BaseImponibleSujetaExenta = CStr(infoExenta("BaseImponibleSujetaExenta") & String.Empty)
                    End If

                    If Length(CausasExencion) > 0 Then
                        Dim DatosExenta As New SIIGeneral.DataGetEnumeradoSIILista(enumSIIListaCodigos.CausaExencion, CausasExencion)
                        Dim IDCausaExencion As Integer = ProcessServer.ExecuteTask(Of SIIGeneral.DataGetEnumeradoSIILista, Integer) _
                                                                            (AddressOf SIIGeneral.GetEnumeradoSIILista, DatosExenta, services)
                        ' An unknown cause (-1) leaves CausaExencionSpecified False, so the line
                        ' is sent with a base but no cause.
                        If IDCausaExencion <> -1 Then
                            detalleExenta.CausaExencion = CType(IDCausaExencion, CausaExencionType)
                            detalleExenta.CausaExencionSpecified = True
                        End If
                    End If

                    If Length(BaseImponibleSujetaExenta) > 0 Then
                        detalleExenta.BaseImponible = ProcessServer.ExecuteTask(Of Double, String) _
                                                                    (AddressOf SIIGeneral.AplicarFormatoImporte, CDbl(Nz(BaseImponibleSujetaExenta, 0)), services)
                    End If

                    If Length(detalleExenta.BaseImponible) > 0 Then

                        ReDim Preserve arrDetalleExenta(arrDetalleExenta.Count)

                        arrDetalleExenta(arrDetalleExenta.Count - 1) = detalleExenta

                    End If

                Next

                If arrDetalleExenta.Count > 0 Then
                    Return arrDetalleExenta
                Else
                    Exit Function
                End If

            Else
                Exit Function
            End If

        Else
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' The entry point for the per-operation breakdown. It sets PorTipoOperacion to True while
    ''' building the services and goods branches, chosen by the row's Servicios and Entrega flags,
    ''' and then resets it. Both entry points set the flag themselves, so a row that threw halfway
    ''' does not pass its value on to the next row.
    ''' </summary>
    <Task()> Public Shared Function GetDesgloseTipoOperacion(ByVal data As DataRow, ByVal services As ServiceProvider) As TipoConDesgloseType

        Dim DesglosePorTipoOperacion As New TipoConDesgloseType()
        Dim infoTipoDesglose As ProcInfoTipoDesglose = services.GetService(Of ProcInfoTipoDesglose)()
        infoTipoDesglose.PorTipoOperacion = True

        If CBool(Nz(data("Servicios"), False)) Then
            DesglosePorTipoOperacion.PrestacionServicios = ProcessServer.ExecuteTask(Of DataRow, TipoSinDesglosePrestacionType) _
                                                                   (AddressOf GetPrestacionServicios, data, services)
        End If

        ' GetEntrega reuses the invoice-level helpers. With the flag True they read only goods
        ' columns and the Servicios = False slice of the IVA view.
        If CBool(Nz(data("Entrega"), False)) Then
            DesglosePorTipoOperacion.Entrega = ProcessServer.ExecuteTask(Of DataRow, TipoSinDesgloseType) _
                                                                   (AddressOf GetEntrega, data, services)
        End If

        infoTipoDesglose.PorTipoOperacion = False

        ' Returns Nothing when neither flag produced a branch, so GetTipoDesglose leaves Item
        ' unset.
        If Not DesglosePorTipoOperacion.PrestacionServicios Is Nothing OrElse _
            Not DesglosePorTipoOperacion.Entrega Is Nothing Then
            Return DesglosePorTipoOperacion
        Else
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' Combines the services subject and not-subject parts. It always returns an object, even when
    ''' both parts are Nothing, as long as the row's Servicios flag led here.
    ''' </summary>
    <Task()> Public Shared Function GetPrestacionServicios(ByVal data As DataRow, ByVal services As ServiceProvider) As TipoSinDesglosePrestacionType

        Dim PrestacionDeServicios As New TipoSinDesglosePrestacionType

        PrestacionDeServicios.Sujeta = ProcessServer.ExecuteTask(Of DataRow, SujetaPrestacionType) _
                                                (AddressOf GetSujetaPrestacion, data, services)

        PrestacionDeServicios.NoSujeta = ProcessServer.ExecuteTask(Of DataRow, NoSujetaType) _
                                                (AddressOf GetNoSujetaPrestacion, data, services)

        Return PrestacionDeServicios

    End Function

    ''' <summary>
    ''' Builds the non-exempt part before the exempt part and returns Nothing only when both are
    ''' missing.
    ''' </summary>
    <Task()> Public Shared Function GetSujetaPrestacion(ByVal data As DataRow, ByVal services As ServiceProvider) As SujetaPrestacionType

        Dim SujetaPrestacion As New SujetaPrestacionType()

        SujetaPrestacion.NoExenta = ProcessServer.ExecuteTask(Of DataRow, SujetaPrestacionTypeNoExenta) _
                                                (AddressOf GetNoExentaPrestacion, data, services)

        SujetaPrestacion.Exenta = ProcessServer.ExecuteTask(Of DataRow, DetalleExentaType()) _
                                                    (AddressOf GetExentaPrestacion, data, services)

        If SujetaPrestacion.Exenta Is Nothing AndAlso _
            SujetaPrestacion.NoExenta Is Nothing Then
            Exit Function
        Else
            Return SujetaPrestacion
        End If

    End Function

    ''' <summary>
    ''' The services counterpart of GetNoSujetaEntregaDesgloseFactura. GetTipoDesglose also reads
    ''' these two columns, and either one having a value forces the per-operation breakdown.
    ''' </summary>
    <Task()> Public Shared Function GetNoSujetaPrestacion(ByVal data As DataRow, ByVal services As ServiceProvider) As NoSujetaType

        Dim NoSujeta As New NoSujetaType

        If Length(data("ServiciosImporteNoSujetaOtros")) > 0 Then
            NoSujeta.ImportePorArticulos7_14_Otros = ProcessServer.ExecuteTask(Of Double, String) _
                                                                (AddressOf SIIGeneral.AplicarFormatoImporte, CDbl(data("ServiciosImporteNoSujetaOtros")), services)
        End If

        If Length(data("ServiciosImporteNoSujetaTAI")) > 0 Then
            NoSujeta.ImporteTAIReglasLocalizacion = ProcessServer.ExecuteTask(Of Double, String) _
                                                                (AddressOf SIIGeneral.AplicarFormatoImporte, CDbl(data("ServiciosImporteNoSujetaTAI")), services)
        End If

        If Length(NoSujeta.ImportePorArticulos7_14_Otros) > 0 OrElse Length(NoSujeta.ImporteTAIReglasLocalizacion) > 0 Then
            Return NoSujeta
        Else
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' Requires both ServiciosTipoNoExenta and at least one services IVA line. Otherwise it returns
    ''' Nothing and the services branch carries no non-exempt block.
    ''' </summary>
    <Task()> Public Shared Function GetNoExentaPrestacion(ByVal data As DataRow, ByVal services As ServiceProvider) As SujetaPrestacionTypeNoExenta

        Dim NoExentaPresacion As New SujetaPrestacionTypeNoExenta

        If Length(data("ServiciosTipoNoExenta")) > 0 Then
            Dim DatosNoExentaSujeta As New SIIGeneral.DataGetEnumeradoSIILista(enumSIIListaCodigos.CalificacionTipoOperacion, CStr(data("ServiciosTipoNoExenta")))
            NoExentaPresacion.TipoNoExenta = CType(ProcessServer.ExecuteTask(Of SIIGeneral.DataGetEnumeradoSIILista, Integer) _
                                                                (AddressOf SIIGeneral.GetEnumeradoSIILista, DatosNoExentaSujeta, services), TipoOperacionSujetaNoExentaType)


            Dim DesgloseIVA() As DetalleIVAEmitidaPrestacionType
            DesgloseIVA = ProcessServer.ExecuteTask(Of DataRow, DetalleIVAEmitidaPrestacionType()) _
                                            (AddressOf GetDetalleIVAPrestacion, data, services)
            If Not DesgloseIVA Is Nothing AndAlso DesgloseIVA.Count > 0 Then

                NoExentaPresacion.DesgloseIVA = DesgloseIVA

                Return NoExentaPresacion

            Else
                Exit Function
            End If

        Else
            Exit Function
        End If

    End Function

    <Task()> Public Shared Function GetDetalleIVAPrestacion(ByVal data As DataRow, ByVal services As ServiceProvider) As DetalleIVAEmitidaPrestacionType()

        Dim IDFactura As Integer
        Dim dtTiposImpositivos As DataTable
        Dim TipoIVA As DetalleIVAEmitidaPrestacionType
        Dim Filtro As Filter
        Dim lstFilas As List(Of DataRow)

        IDFactura = CInt(data("IDFactura"))

        Filtro = New Filter()
        ' Servicios = True picks out the services rows of the same view that the goods side reads
        ' with Servicios = False.
        Filtro.Add(New FilterItem("IDFactura", data("IDFactura")))

        Filtro.Add(New FilterItem("Servicios", True))

        dtTiposImpositivos = New BE.DataEngine().Filter(FRAS_EMITIDAS_VIEWS.DesgloseIVAServicios, Filtro)
        If dtTiposImpositivos.Rows.Count = 0 Then
            Exit Function
        End If

        lstFilas = (From c In dtTiposImpositivos Select c).ToList

        If Not lstFilas Is Nothing AndAlso lstFilas.Count > 0 Then

            Dim DesgloseIVA(-1) As DetalleIVAEmitidaPrestacionType

            ' Services lines carry only rate, base and quota. The surcharge fields that the goods
            ' lines format are not read here.
            For Each rTipoImpositivo In lstFilas

                TipoIVA = New DetalleIVAEmitidaPrestacionType()

                If Length(rTipoImpositivo("TipoImpositivo")) > 0 Then
                    TipoIVA.TipoImpositivo = ProcessServer.ExecuteTask(Of Double, String) _
                                                            (AddressOf SIIGeneral.AplicarFormatoImporte, CDbl(rTipoImpositivo("TipoImpositivo")), services)
                End If
                If Length(rTipoImpositivo("BaseImponible")) > 0 Then
                    TipoIVA.BaseImponible = ProcessServer.ExecuteTask(Of Double, String) _
                                                            (AddressOf SIIGeneral.AplicarFormatoImporte, CDbl(rTipoImpositivo("BaseImponible")), services)
                End If
                If Length(rTipoImpositivo("CuotaRepercutida")) > 0 Then
                    TipoIVA.CuotaRepercutida = ProcessServer.ExecuteTask(Of Double, String) _
                                                            (AddressOf SIIGeneral.AplicarFormatoImporte, CDbl(rTipoImpositivo("CuotaRepercutida")), services)
                End If

                ReDim Preserve DesgloseIVA(DesgloseIVA.Length)
                DesgloseIVA(DesgloseIVA.Length - 1) = TipoIVA
            Next

            If DesgloseIVA.Count > 0 Then
                Return DesgloseIVA
            Else
                Exit Function
            End If

        Else
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' Gated by TieneExentoServicios, it reads the same InformacionExenta rows as the goods side
    ''' but uses only the services cause and base. As on the goods side, a row is kept only when its
    ''' base is present.
    ''' </summary>
    <Task()> Public Shared Function GetExentaPrestacion(ByVal data As DataRow, ByVal services As ServiceProvider) As DetalleExentaType()

        Dim dtInfoExenta As DataTable
        Dim arrDetalleExenta() As DetalleExentaType
        Dim detalleExenta As DetalleExentaType

        If CBool(Nz(data("TieneExentoServicios"), 0)) Then

            dtInfoExenta = New BE.DataEngine().Filter(FRAS_EMITIDAS_VIEWS.InformacionExenta, _
                                                      New FilterItem("IDFactura", data("IDFactura")))

            If dtInfoExenta.Rows.Count > 0 Then

                ReDim arrDetalleExenta(-1)

                For Each infoExenta As DataRow In dtInfoExenta.Rows

                    detalleExenta = New DetalleExentaType()

                    If Length(infoExenta("ServiciosCausaExencion")) > 0 Then
                        Dim DatosExenta As New SIIGeneral.DataGetEnumeradoSIILista(enumSIIListaCodigos.CausaExencion, CStr(infoExenta("ServiciosCausaExencion")))
                        Dim IDCausaExencion As Integer = ProcessServer.ExecuteTask(Of SIIGeneral.DataGetEnumeradoSIILista, Integer) _
                                                                            (AddressOf SIIGeneral.GetEnumeradoSIILista, DatosExenta, services)
                        If IDCausaExencion <> -1 Then
                            detalleExenta.CausaExencion = CType(IDCausaExencion, CausaExencionType)
                            detalleExenta.CausaExencionSpecified = True
                        End If
                    End If

                    If Length(infoExenta("ServiciosBISujetaExenta")) > 0 Then
                        detalleExenta.BaseImponible = ProcessServer.ExecuteTask(Of Double, String) _
                                                                (AddressOf SIIGeneral.AplicarFormatoImporte, CDbl(infoExenta("ServiciosBISujetaExenta")), services)
                    End If

                    If Length(detalleExenta.BaseImponible) > 0 Then

                        ReDim Preserve arrDetalleExenta(arrDetalleExenta.Count)

                        arrDetalleExenta(arrDetalleExenta.Count - 1) = detalleExenta

                    End If

                Next

                If arrDetalleExenta.Count > 0 Then
                    Return arrDetalleExenta
                Else
                    Exit Function
                End If

            Else
                Exit Function
            End If

        Else
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' The goods branch of the per-operation breakdown. It always returns an object, even when both
    ''' parts are Nothing, so an Entrega flag on the row always yields an Entrega element.
    ''' </summary>
    <Task()> Public Shared Function GetEntrega(ByVal data As DataRow, ByVal services As ServiceProvider) As TipoSinDesgloseType

        Dim Entrega As New TipoSinDesgloseType

        Entrega.Sujeta = ProcessServer.ExecuteTask(Of DataRow, SujetaType) _
                                    (AddressOf GetSujetaEntregaDesgloseFactura, data, services)

        Entrega.NoSujeta = ProcessServer.ExecuteTask(Of DataRow, NoSujetaType) _
                                    (AddressOf GetNoSujetaEntregaDesgloseFactura, data, services)


        Return Entrega

    End Function

    ''' <summary>
    ''' Stores a reply in the database. It updates the control header with the reply file name,
    ''' overall state and CSV, adds one detail line per reply line, and logs errors or accepted
    ''' invoices. It clears EnviarSII on invoices accepted as Correcto, and saves all three tables
    ''' in a single transaction at the end. Returns Nothing when there is no reply.
    ''' </summary>
    <Task()> Public Shared Function TratarRespuestaSuministroFEmitidas(ByVal data As DataTratarRespuestaSuministroFEmitidas, ByVal services As ServiceProvider) As LogProcess

        If Not data.Result Is Nothing Then

            Dim Respuesta As RespuestaLRFEmitidasType

            Respuesta = data.Result

            Dim CabeceraResp As New SIIControlEnvio
            ' If the control header is not found, the header table stays empty and is saved with
            ' no changes, while the detail lines are still written.
            Dim dtCabeceraResp As DataTable = CabeceraResp.SelOnPrimaryKey(data.IDSIIControlEnvio)

            If dtCabeceraResp.Rows.Count > 0 Then
                Dim row As DataRow = dtCabeceraResp.Rows(0)

                row("FicheroRecibido") = data.NombreFicheroRespuesta
                row("EstadoEnvio") = CInt(Respuesta.EstadoEnvio)

                If Length(Respuesta.CSV) > 0 Then
                    row("CSV") = Respuesta.CSV
                End If
            End If

            ' Existing lines of this submission are loaded so that new rows can be added to a
            ' table with the right schema. Only the new rows count as changes when the table is
            ' saved.
            Dim dtDetalleRespuesta As DataTable = New SIIControlEnvioLinea().Filter(New FilterItem("IDSIIControlEnvio", data.IDSIIControlEnvio))

            Dim log As LogProcess = services.GetService(Of LogProcess)()

            Dim de As New DataEngine
            ' The table name and the two columns match the invoice header rows imported below.
            ' ImportRow keeps their Modified state, so the update writes only the EnviarSII
            ' change.
            Dim dtFrasExpertis As New DataTable
            dtFrasExpertis.TableName = "FacturaVentaCabecera"
            dtFrasExpertis.Columns.Add("IDFactura", GetType(Integer))
            dtFrasExpertis.Columns.Add("EnviarSII", GetType(Boolean))

            Dim EstadoReg As Hashtable

            ' The code list maps state names (keys) to integer values. The loop below searches it
            ' in reverse to turn a numeric state into its name.
            EstadoReg = ProcessServer.ExecuteTask(Of enumSIIListaCodigos, Hashtable) _
                                        (AddressOf SIIGeneral.GetLista, enumSIIListaCodigos.EstadoFacturaRegistrada, services)

            For Each regresp As RespuestaExpedidaType In Respuesta.RespuestaLinea

                Dim IDSIIFactura As IDFacturaExpedidaType = regresp.IDFactura
                Dim keySII As String = ProcessServer.ExecuteTask(Of IDFacturaExpedidaType, String) _
                                                                (AddressOf SII_FacturasEmitidasGeneral.GetIDSIIKey, IDSIIFactura, services)

                Dim RowLineaRespuesta As DataRow = dtDetalleRespuesta.NewRow
                ' Each detail line gets a new Guid key, because the reply carries no line
                ' identifier of its own.
                RowLineaRespuesta("IDSIIControlEnvioLinea") = Guid.NewGuid()
                RowLineaRespuesta("IDSIIControlEnvio") = data.IDSIIControlEnvio
                RowLineaRespuesta("IDEmisor") = IDSIIFactura.IDEmisorFactura.NIF
                RowLineaRespuesta("NumSerieFacturaEmisor") = IDSIIFactura.NumSerieFacturaEmisor
                RowLineaRespuesta("NumSerieFacturaEmisorResuFin") = IDSIIFactura.NumSerieFacturaEmisorResumenFin

                Dim fechaFacturaExpEmisor As Date = ProcessServer.ExecuteTask(Of String, Date) _
                                                                (AddressOf SIIGeneral.AplicarFormatoFechaOrigenSII, IDSIIFactura.FechaExpedicionFacturaEmisor, services)
                ' A Date.MinValue result is treated as no date, and the column then stays DBNull.
                If Nz(fechaFacturaExpEmisor, Date.MinValue) <> Date.MinValue Then
                    RowLineaRespuesta("FechaFacturaExpedicionEmisor") = fechaFacturaExpEmisor
                End If

                RowLineaRespuesta("EstadoRegistro") = regresp.EstadoRegistro

                If Length(regresp.CSV) > 0 Then
                    RowLineaRespuesta("CSV") = regresp.CSV
                End If

                Select Case regresp.EstadoRegistro
                    ' Both accepted-with-errors and incorrect lines go to log.Errors. When the
                    ' reply reports a duplicate, the name of the recorded state is appended to the
                    ' description first, so the stored description and the logged error include
                    ' it.
                    Case EstadoRegistroType.AceptadoConErrores, EstadoRegistroType.Incorrecto
                        If Not regresp.RegistroDuplicado Is Nothing Then
                            Dim enumEstados As IDictionaryEnumerator = EstadoReg.GetEnumerator()
                            While enumEstados.MoveNext()
                                If enumEstados.Value.Equals(CInt(regresp.RegistroDuplicado.EstadoRegistro)) Then
                                    'Ampliamos la descrición con el estadoRegistro real para poder verlo desde la pantalla de SII
                                    regresp.DescripcionErrorRegistro &= ". El estado de la Factura en Hacienda es: " & enumEstados.Key.ToString
                                    Exit While
                                End If
                            End While
                        End If

                        ' The error is keyed by the invoice number echoed in the reply, not by the
                        ' local IDFactura.
                        Dim ce As New ClassErrors(IDSIIFactura.NumSerieFacturaEmisor, regresp.DescripcionErrorRegistro)
                        ReDim Preserve log.Errors(log.Errors.Count)
                        log.Errors(log.Errors.Count - 1) = ce
                    ' Lines accepted without errors are reported back as created elements, by
                    ' invoice number.
                    Case EstadoRegistroType.Correcto
                        Dim cel As New CreateElement
                        cel.NElement = IDSIIFactura.NumSerieFacturaEmisor
                        ReDim Preserve log.CreatedElements(log.CreatedElements.Count)
                        log.CreatedElements(log.CreatedElements.Count - 1) = cel
                End Select

                If Length(regresp.CodigoErrorRegistro) > 0 Then
                    RowLineaRespuesta("CodigoError") = regresp.CodigoErrorRegistro
                End If
                If Length(regresp.DescripcionErrorRegistro) > 0 Then
                    RowLineaRespuesta("DescripcionError") = regresp.DescripcionErrorRegistro
                End If
                ' The key is built with the same GetIDSIIKey call used when the message was built,
                ' so a line maps back to a local invoice only when the reply echoes identical ID
                ' fields.
                If data.FrasEnviadas.ContainsKey(keySII) Then
                    RowLineaRespuesta("IDFacturaVenta") = data.FrasEnviadas(keySII)
                End If

                ' The column of a new row starts as DBNull, so a line that could not be mapped is
                ' skipped here.
                If regresp.EstadoRegistro = EstadoRegistroType.Correcto AndAlso Not IsDBNull(RowLineaRespuesta("IDFacturaVenta")) Then
                    Dim dt As DataTable = de.Filter("tbFacturaVentaCabecera", New FilterItem("IDFactura", RowLineaRespuesta("IDFacturaVenta")), "IDFactura, EnviarSII")
                    If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                        ' Cleared on the copy read from the table, and then carried into
                        ' dtFrasExpertis by ImportRow together with its Modified state.
                        dt.Rows(0)("EnviarSII") = False
                        dtFrasExpertis.ImportRow(dt.Rows(0))
                    End If
                End If

                dtDetalleRespuesta.Rows.Add(RowLineaRespuesta)
            Next

            ' The control header, its lines and the invoice flags are saved together, so a failure
            ' part-way leaves none of them half-written.
            AdminData.BeginTx()
            BusinessHelper.UpdateTable(dtCabeceraResp)
            BusinessHelper.UpdateTable(dtDetalleRespuesta)
            BusinessHelper.UpdateTable(dtFrasExpertis)
            AdminData.CommitTx(True)

            Return log
        End If
    End Function

    ''' <summary>
    ''' Fills in missing regime keys, invoice-type keys and identity-document types on the invoices
    ''' about to be sent. It reads only rows of the given IDs in which at least one of the three
    ''' columns is null. The rows are sorted by IDFactura so that duplicates of one invoice sit
    ''' together, and only the first row of each invoice is processed. It then saves only the
    ''' changed rows.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarClavesRegimenEspecial(ByVal IDFacturas As Integer(), ByVal services As ServiceProvider)

        Dim de As New DataEngine
        Dim dtFras As DataTable
        Dim strSQL As String
        Dim strFiltro As String
        Dim filtroMasivo As Filter
        Dim filterSql As Filter
        Dim IDFactura As Integer
        Dim rowFac As DataRow
        Dim factura As Integer

        Dim filtNulosOtros As New Filter(FilterUnionOperator.Or)
        filtNulosOtros.Add(New IsNullFilterItem("IDClaveRegimenEspecial", True))
        filtNulosOtros.Add(New IsNullFilterItem("IDClaveTipoFactura", True))
        filtNulosOtros.Add(New IsNullFilterItem("TipoDocIdentidad", True))

        Dim filtFacturas As New Filter(FilterUnionOperator.Or)
        For Each IDFactura In IDFacturas
            filtFacturas.Add(New FilterItem("IDFactura", IDFactura))
        Next

        strSQL = ProcessServer.ExecuteTask(Of Object, String)(AddressOf SIIGeneral.GetSQLActualizacionesMasivasVenta, Nothing, services)

        ' The two OR groups are combined in a plain Filter, so a row must match one of the
        ' requested IDs and also have at least one of the three columns null.
        filterSql = New Filter
        filterSql.Add(filtNulosOtros)
        filterSql.Add(filtFacturas)

        dtFras = de.Filter(strSQL, filterSql, , "IDFactura")
        dtFras.TableName = "FacturaVentaCabecera"

        ' An optional extra condition is turned into a DataTable.Select expression. Without one,
        ' strFiltro stays Nothing and Select returns every loaded row.
        filtroMasivo = ProcessServer.ExecuteTask(Of Object, Filter)(AddressOf SIIGeneral.GetFiltroActualizacionesMasivas, Nothing, services)

        If Not filtroMasivo Is Nothing AndAlso filtroMasivo.Count > 0 Then
            strFiltro = filtroMasivo.Compose(New AdoFilterComposer)
        End If

        For Each rowFac In dtFras.Select(strFiltro)
            IDFactura = CType(rowFac("IDFactura"), Integer)

            ' factura holds the previous row's ID, so the repeated rows that follow the first one
            ' for an invoice are skipped.
            If factura <> IDFactura Then
                ' A missing document type is copied from the customer's, with -1 standing for null
                ' through Nz.
                If Nz(rowFac("TipoDocIdentidad"), -1) = -1 Then
                    rowFac("TipoDocIdentidad") = rowFac("TipoDocIdentidadCliente")
                End If

                'Claves de régimen especial
                If Length(rowFac("IDClaveRegimenEspecial")) = 0 Then
                    ' ClaveOperacion and ImpRetencionA are passed as -1 when null.
                    ' GetClavesRegimenEspecial then puts the keys it derives into the main and
                    ' additional slots.
                    Dim DatosClaveRegimen As New DataGetClavesRegimenEspecial(IDFactura, Nz(rowFac("ClaveOperacion"), -1), Nz(rowFac("ImpRetencionA"), -1))
                    Dim resultClaveRegimen As DataGetClavesRegimenEspecialResult = ProcessServer.ExecuteTask(Of DataGetClavesRegimenEspecial, DataGetClavesRegimenEspecialResult) _
                                                                                                    (AddressOf GetClavesRegimenEspecial, DatosClaveRegimen, services)

                    If Length(rowFac("IDClaveRegimenEspecial")) = 0 AndAlso Length(resultClaveRegimen.ClaveRegimenEspecialOTrascendencia) > 0 Then
                        rowFac("IDClaveRegimenEspecial") = resultClaveRegimen.ClaveRegimenEspecialOTrascendencia
                    End If
                    ' The additional slots are written only when GetClavesRegimenEspecial filled
                    ' them. Because regime keys are computed only when the main column is empty,
                    ' the additional columns are also filled only in that case.
                    If Length(resultClaveRegimen.ClaveRegimenEspecialOTrascendenciaAdicional1) > 0 Then
                        rowFac("IDClaveRegimenEspecial1") = resultClaveRegimen.ClaveRegimenEspecialOTrascendenciaAdicional1
                    End If
                    If Length(resultClaveRegimen.ClaveRegimenEspecialOTrascendenciaAdicional2) > 0 Then
                        rowFac("IDClaveRegimenEspecial2") = resultClaveRegimen.ClaveRegimenEspecialOTrascendenciaAdicional2
                    End If
                End If

                'Tipo de Factura
                If Length(rowFac("IDClaveTipoFactura")) = 0 Then
                    ' The invoice type is derived only when its column is empty. Rectified
                    ' invoices pass their IDFacturaRectificada, and 0 is used when it is null.
                    Dim DatosClaveTipoFactura As New SIIGeneral.DataGetClaveTipoFactura(0, IDFactura, Nz(rowFac("ClaveOperacion"), -1), Nz(rowFac("IDFacturaRectificada"), 0), False, False)
                    Dim resultClaveTipo As String = ProcessServer.ExecuteTask(Of SIIGeneral.DataGetClaveTipoFactura, String) _
                                                                                (AddressOf SIIGeneral.GetClaveTipoFactura, DatosClaveTipoFactura, services)

                    If Length(resultClaveTipo) > 0 Then
                        rowFac("IDClaveTipoFactura") = resultClaveTipo
                    End If
                End If

            End If

            factura = IDFactura
        Next

        ' GetChanges limits the update to rows this loop actually modified.
        BusinessHelper.UpdateTable(dtFras.GetChanges)

    End Sub

    ''' <summary>
    ''' Derives up to three regime keys from the invoice's flags. Exportacion returns at once with
    ''' only that key. Grupo and then IGIC set the main key, with IGIC overwriting Grupo, and
    ''' IVACaja sets strOtros only if the main key is still empty. A lease flag, or ClaveOperacion
    ''' 17 with a non-zero retention, then adds its key to the first free slot. A main key of
    ''' strOtros pulls strIVACaja into Adicional1, and an empty main key finally becomes strIVACaja.
    ''' </summary>
    <Task()> Public Shared Function GetClavesRegimenEspecial(ByVal data As DataGetClavesRegimenEspecial, ByVal services As ServiceProvider) As DataGetClavesRegimenEspecialResult

        ' Returns Nothing for an ID of zero or below, without querying.
        If data.IDFactura <= 0 Then
            Exit Function
        End If

        Dim result As New DataGetClavesRegimenEspecialResult
        result.IDFactura = data.IDFactura

        ' The codes are fixed strings. Since they are compared with = under Option Compare Text,
        ' the comparison is case-insensitive.
        Dim strIVACaja, strExportacion, strGrupo, strOtrosConRetencion, strOtros, strRetencion, strIGIC, strSinRetencion As String
        strIVACaja = "01"
        strExportacion = "02"
        strGrupo = "06"
        strIGIC = "08"
        strOtros = "07"
        strRetencion = "13"
        strOtrosConRetencion = "11"
        strSinRetencion = "12"

        Dim dtRegEspecial As DataTable = New DataEngine().Filter(FRAS_EMITIDAS_VIEWS.ClavesRegimenEspecial, New FilterItem("IDFactura", result.IDFactura))

        ' With no row in the view, every flag is skipped and the result holds only the strIVACaja
        ' default.
        If dtRegEspecial.Rows.Count > 0 Then

            If CBool(Nz(dtRegEspecial.Rows(0)("Exportacion"), False)) Then
                result.ClaveRegimenEspecialOTrascendencia = strExportacion
                Return result
            End If
            If CBool(Nz(dtRegEspecial.Rows(0)("Grupo"), False)) Then
                result.ClaveRegimenEspecialOTrascendencia = strGrupo
            End If
            ' IGIC is checked after Grupo and overwrites it. Example: both flags true give "08",
            ' not "06".
            If CBool(Nz(dtRegEspecial.Rows(0)("IGIC"), False)) Then
                result.ClaveRegimenEspecialOTrascendencia = strIGIC
            End If

            ' IVACaja only fills an empty main key, so Grupo or IGIC take priority over it.
            If CBool(Nz(dtRegEspecial.Rows(0)("IVACaja"), False)) Then
                If Length(result.ClaveRegimenEspecialOTrascendencia) = 0 Then
                    result.ClaveRegimenEspecialOTrascendencia = strOtros
                End If
            End If

            ' An Arrendamiento value above 1 adds strRetencion; a value of exactly 1 adds
            ' strOtrosConRetencion or strSinRetencion depending on ArrendamientoRetencion. Each
            ' adds to the first free slot. Example: IVACaja with Arrendamiento 1 and no retention
            ' gives main "07" and Adicional1 "12".
            If Nz(dtRegEspecial.Rows(0)("Arrendamiento"), 0) > 1 Then

                If Length(result.ClaveRegimenEspecialOTrascendencia) = 0 Then
                    result.ClaveRegimenEspecialOTrascendencia = strRetencion
                ElseIf Length(result.ClaveRegimenEspecialOTrascendenciaAdicional1) = 0 Then
                    result.ClaveRegimenEspecialOTrascendenciaAdicional1 = strRetencion
                ElseIf Length(result.ClaveRegimenEspecialOTrascendenciaAdicional2) = 0 Then
                    result.ClaveRegimenEspecialOTrascendenciaAdicional2 = strRetencion
                End If

            ElseIf Nz(dtRegEspecial.Rows(0)("Arrendamiento"), 0) = 1 Then

                If (Nz(dtRegEspecial.Rows(0)("ArrendamientoRetencion"), 0) > 0) Then
                    If Length(result.ClaveRegimenEspecialOTrascendencia) = 0 Then
                        result.ClaveRegimenEspecialOTrascendencia = strOtrosConRetencion
                    ElseIf Length(result.ClaveRegimenEspecialOTrascendenciaAdicional1) = 0 Then
                        result.ClaveRegimenEspecialOTrascendenciaAdicional1 = strOtrosConRetencion
                    ElseIf Length(result.ClaveRegimenEspecialOTrascendenciaAdicional2) = 0 Then
                        result.ClaveRegimenEspecialOTrascendenciaAdicional2 = strOtrosConRetencion
                    End If
                Else
                    If Length(result.ClaveRegimenEspecialOTrascendencia) = 0 Then
                        result.ClaveRegimenEspecialOTrascendencia = strSinRetencion
                    ElseIf Length(result.ClaveRegimenEspecialOTrascendenciaAdicional1) = 0 Then
                        result.ClaveRegimenEspecialOTrascendenciaAdicional1 = strSinRetencion
                    ElseIf Length(result.ClaveRegimenEspecialOTrascendenciaAdicional2) = 0 Then
                        result.ClaveRegimenEspecialOTrascendenciaAdicional2 = strSinRetencion
                    End If
                End If
            ElseIf data.ClaveOperacion = 17 AndAlso data.ImpRetencionA <> 0 Then
                If Length(result.ClaveRegimenEspecialOTrascendencia) = 0 Then
                    result.ClaveRegimenEspecialOTrascendencia = strOtrosConRetencion
                ElseIf Length(result.ClaveRegimenEspecialOTrascendenciaAdicional1) = 0 Then
                    result.ClaveRegimenEspecialOTrascendenciaAdicional1 = strOtrosConRetencion
                ElseIf Length(result.ClaveRegimenEspecialOTrascendenciaAdicional2) = 0 Then
                    result.ClaveRegimenEspecialOTrascendenciaAdicional2 = strOtrosConRetencion
                End If
            End If

            ' Runs only while Adicional1 is still free. Example: IVACaja alone gives main "07" and
            ' Adicional1 "01", but when a lease key has already taken Adicional1 this step does
            ' nothing.
            If Length(result.ClaveRegimenEspecialOTrascendencia) <> 0 AndAlso _
               result.ClaveRegimenEspecialOTrascendencia = strOtros AndAlso Length(result.ClaveRegimenEspecialOTrascendenciaAdicional1) = 0 Then
                result.ClaveRegimenEspecialOTrascendenciaAdicional1 = strIVACaja
            End If

        End If
        ' The default also covers the case where no flag matched, so the caller always gets a main
        ' key from a valid ID.
        If Length(result.ClaveRegimenEspecialOTrascendencia) = 0 Then
            result.ClaveRegimenEspecialOTrascendencia = strIVACaja
        End If

        Return result

    End Function


End Class
