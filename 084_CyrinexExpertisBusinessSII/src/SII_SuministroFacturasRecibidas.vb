Option Compare Text

#Region "Imports"

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.SII.FacturasRecibidas

Imports System.Web.Services

#End Region

''' <summary>
''' Holds only shared Task functions run through ProcessServer.ExecuteTask plus two serializable
''' argument classes; apart from their arguments, the only shared object the functions read is the
''' LogProcess service.
''' </summary>
Public Class SII_SuministroFacturasRecibidas

#Region "Obtención de los datos"

#Region "Validaciones Generales de Facturas Recibidas"

    ''' <summary>
    ''' Returns True for a null or empty dtFacturas, and also when every IDFactDUA value in the
    ''' table is distinct; otherwise it builds a list of repeated invoices and reports it through
    ''' GenerateError.
    ''' </summary>
    <Task()> Public Shared Function ValidacionesGeneralesFacturasRecibidas(ByVal data As DataSuministroFacturas, ByVal services As ServiceProvider) As Boolean

        Dim Resultado As Boolean = True

        If Not data.dtFacturas Is Nothing AndAlso data.dtFacturas.Rows.Count > 0 Then
            'Comprobar que no esta intentando enviar documentos duplicados
            Dim Lista As List(Of Object) = (From f As DataRow In data.dtFacturas Select f("IDFactDUA")).Distinct().ToList
            ' The row list for the message is built only once the IDFactDUA check has already
            ' found a repeat; a batch without repeats skips all of this.
            If Lista.Count < data.dtFacturas.Rows.Count Then
                Dim IDFac As String

                ' The message groups rows by the IDFactura and NFactura pair, so only rows
                ' repeating that pair appear in the list of registers passed to the error.
                Dim DuplicadosConsulta = From p In data.dtFacturas _
                                         Group By grp = New With {Key .IDFactura = p("IDFactura"), Key .NFactura = p("NFactura")} _
                                         Into Group _
                                         Where Group.Count > 1

                If Not DuplicadosConsulta Is Nothing AndAlso DuplicadosConsulta.Count > 0 Then
                    For Each d In DuplicadosConsulta
                        ' Joins the NFactura of each duplicated group with commas: groups with
                        ' NFactura A1 and B2 give "A1,B2", with no comma before the first entry.
                        If Length(IDFac) > 0 Then
                            IDFac &= ","
                        End If

                        IDFac &= d.grp.NFactura

                    Next
                End If

                ' Resultado is set to False before GenerateError is called, so the caller gets
                ' False even if that call returns control.
                Resultado = False
                ApplicationService.GenerateError("Algún Registro se intenta enviar por duplicado, revise los datos del mismo. Registros: {0}", Quoted(IDFac))
            End If
        End If

        Return Resultado

    End Function
#End Region

#Region "Preparar Mensaje Suministro de Facturas Recibidas"

    ''' <summary>
    ''' Returns Nothing when data or IDFacturas is null or empty, when the view returns no rows, or
    ''' when either validation fails. The key update runs before the view is read so that keys
    ''' filled in at that stage already appear in the rows to declare.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeSuministroFacturasRecibidas(ByVal data As DataSuministroFacturas, ByVal services As ServiceProvider) As DataSuministroFacturasRecibidasResult

        ' Exit Function here returns Nothing, and callers must handle that result.
        If data Is Nothing OrElse data.IDFacturas Is Nothing OrElse data.IDFacturas.Count = 0 Then Exit Function

        'Obtención Max de registros admitidos
        Dim NumMaxRegistros As Integer = New SIIParametro().SIINumMaxRegistros
        ' With a parameter value of N, passing N+1 IDs raises the error; callers must split larger
        ' selections into pages of at most N IDs.
        If data.IDFacturas.Count > NumMaxRegistros Then
            ApplicationService.GenerateError("No se pueden enviar más de {0} registros a la vez, deberá paginarlos.", Quoted(NumMaxRegistros))
        End If

        'Actualizar Claves Regimenes Especiales
        ProcessServer.ExecuteTask(Of Integer())(AddressOf ActualizarClavesRegimenEspecial, data.IDFacturas, services)

        ''''''''''''''''''''''''''' FILTRO FACTURAS '''''''''''''''''''''''''''
        'Hay que filtrar sobre el IDFactura y IDFacturaAduana
        Dim filtro As New Filter(FilterUnionOperator.Or)
        ' Each ID is added twice under an Or union, once as IDFactura and once as IDFacturaAduana,
        ' so customs rows linked to a requested invoice are loaded along with it; n IDs give 2n
        ' filter items.
        For Each i As Integer In data.IDFacturas
            filtro.Add(New FilterItem("IDFactura", i))
            filtro.Add(New FilterItem("IDFacturaAduana", i))
        Next

        'Obtener Facturas
        data.dtFacturas = New DataEngine().Filter(FRAS_RECIBIDAS_VIEWS.RegistrosDeclarar, filtro)

        ' Only a non-empty result from RegistrosDeclarar proceeds to validation and message
        ' building.
        If Not data.dtFacturas Is Nothing AndAlso data.dtFacturas.Rows.Count > 0 Then
            Dim Resultado As Boolean = ProcessServer.ExecuteTask(Of DataSuministroFacturas, Boolean)(AddressOf ValidacionesGeneralesFacturasRecibidas, data, services)

            If Resultado Then
                Resultado = ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf SIIGeneral.ValidarFacturasContabilizadas, data.dtFacturas, services)

                If Resultado Then
                    Dim FacturasRecibidas As New SuministroLRFacturasRecibidas
                    ' The header is built from its own view, independent of which invoices were
                    ' selected, and may be Nothing when the operation type has no header view.
                    FacturasRecibidas.Cabecera = ProcessServer.ExecuteTask(Of DataSuministroFacturas, CabeceraSii)(AddressOf GetCabeceraFacturasRecibidas, data, services)

                    ' Builds one register per qualifying row and the key-to-IDFactura map; rows
                    ' that fail are logged and left out rather than aborting the batch.
                    Dim DatosRegistroLRFacturasRecibidas As DataGetRegistrosFacturasRecibidasResult = ProcessServer.ExecuteTask(Of DataSuministroFacturas, DataGetRegistrosFacturasRecibidasResult)(AddressOf GetRegistrosFacturasRecibidas, data, services)

                    ' FrasExpertis stays Nothing if GetRegistrosFacturasRecibidas returns Nothing,
                    ' and it is passed on that way to the result.
                    Dim FrasExpertis As Hashtable
                    If Not DatosRegistroLRFacturasRecibidas Is Nothing Then
                        FacturasRecibidas.RegistroLRFacturasRecibidas = DatosRegistroLRFacturasRecibidas.FrasSII
                        FrasExpertis = DatosRegistroLRFacturasRecibidas.FrasExpertis
                    End If

                    ' This is the same LogProcess instance that GetRegistrosFacturasRecibidas
                    ' appended row errors to, so those errors reach the caller through
                    ' Resultado_Facturas.Log.
                    Dim logSII As LogProcess = services.GetService(Of LogProcess)()
                    Dim Resultado_Facturas As New DataSuministroFacturasRecibidasResult(FacturasRecibidas, FrasExpertis)

                    Resultado_Facturas.Log = logSII
                    Return Resultado_Facturas
                End If
            End If

        End If

    End Function

#Region "Cabecera"

    'Datos cabecera Modificación/Alta
    <Task()> Public Shared Function GetCabeceraFacturasRecibidas(ByVal data As DataSuministroFacturas, ByVal services As ServiceProvider) As CabeceraSii

        ' Stays empty for any TipoOperacion other than Alta or Modificacion, and the function then
        ' returns Nothing.
        Dim Filtro As String = String.Empty

        'Obtener los registros para la tabla de cabeceras según el tipo de operación
        Select Case data.TipoOperacion
            Case enumSIITipoOperacion.Alta
                Filtro = FRAS_RECIBIDAS_VIEWS.CabeceraAltas
            Case enumSIITipoOperacion.Modificacion
                Filtro = FRAS_RECIBIDAS_VIEWS.CabeceraModif
        End Select

        If Length(Filtro) > 0 Then
            ' The whole header view is read with an empty filter; only its first row is used.
            Dim dtCabecera As DataTable = New DataEngine().Filter(Filtro, New Filter)

            ' Rows(0) is read only after ValidarDatosCabecera returns True for the table.
            If ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf SIIGeneral.ValidarDatosCabecera, dtCabecera, services) Then
                Dim fila As DataRow = dtCabecera.Rows(0)
                ' The shared SIIAuxTypes header is copied field by field into the received-invoice
                ' schema type, because the two CabeceraSii types are distinct classes.
                Dim datCabecera As SIIAuxTypes.CabeceraSii = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.CabeceraSii)(AddressOf SIIAuxTypes.GetCabeceraSii, fila, services)

                'Asignación Datos 
                Dim Cabecera As New Cyrinex.Expertis.Business.SII.FacturasRecibidas.CabeceraSii
                Cabecera.IDVersionSii = datCabecera.IDVersionSii
                Cabecera.TipoComunicacion = datCabecera.TipoComunicacion

                ' The holder is rebuilt as the received-invoice PersonaFisicaJuridicaESType,
                ' copying NIF, representative NIF and name.
                Dim Titular As New PersonaFisicaJuridicaESType
                Titular.NIF = datCabecera.Titular.NIF
                Titular.NIFRepresentante = datCabecera.Titular.NIFRepresentante
                Titular.NombreRazon = datCabecera.Titular.NombreRazon

                Cabecera.Titular = Titular

                Return Cabecera
            End If

        End If

    End Function

#End Region

#Region "Datos Registro de Facturas Recibidas"

    ''' <summary>
    ''' Walks dtFacturas in Ejercicio/Periodo order. Each row either becomes an
    ''' LRFacturasRecibidasType register or, when it is an advance credit note awaiting its final
    ''' invoice, is marked EnviarSII = False. Every row that gets through without an exception, sent
    ''' or not, has its SII key recorded in FrasExpertis. A row that throws is logged and skipped.
    ''' </summary>
    <Task()> Public Shared Function GetRegistrosFacturasRecibidas(ByVal data As DataSuministroFacturas, ByVal services As ServiceProvider) As DataGetRegistrosFacturasRecibidasResult

        ' Declared outside the loop and reset to Nothing at the end of every iteration, so a row
        ' that takes the Else branch cannot re-add the previous row's register.
        Dim DatosRegistro As LRFacturasRecibidasType

        ' Registers are emitted sorted by Ejercicio and then Periodo, whatever the order of the
        ' view.
        Dim DatosFacturasRecibidas As List(Of DataRow) = (From p In data.dtFacturas Order By p("Ejercicio"), p("Periodo") Select p).ToList

        ' Starts as a zero-length array that grows by one per register: after three registers,
        ' Length is 3 and the last one sits at index 2.
        Dim FacturasRecibidas(-1) As LRFacturasRecibidasType
        Dim FrasExpertis As New Hashtable

        Dim engine As New DataEngine
        ' A detached table with only IDFactura and EnviarSII collects the headers whose flag is
        ' cleared, so they can be written in one UpdateTable call after the loop.
        Dim dtFras As DataTable = New DataTable
        dtFras.TableName = "FacturaCompraCabecera"
        dtFras.Columns.Add("IDFactura", GetType(Integer))
        dtFras.Columns.Add("EnviarSII", GetType(Boolean))

        For Each facturaRecibo As DataRow In DatosFacturasRecibidas
            Try

                'Obtención Tipo Documento Identificativo (S,C....)
                Dim IDFactura As IDFacturaRecibidaType = ProcessServer.ExecuteTask(Of DataRow, IDFacturaRecibidaType)(AddressOf GetIDFactura, facturaRecibo, services)
                ' Marks the F6 invoice whose ClaveREot compares equal to 13; such rows are never
                ' sent and always go to the Else branch.
                Dim FacturaRectFENS As Boolean = False
                ' Under Option Compare Text an "f6" value also matches.
                If facturaRecibo("TipoFactura") = "F6" AndAlso Nz(facturaRecibo("ClaveREot"), 0) = 13 Then FacturaRectFENS = True

                ' A register is built when the row is not the F6/13 case and either BaseImponibleA
                ' is non-zero, or it is zero with no NReferencia, or it is zero with an
                ' NReferencia and TipoFactura is F5 or LC. For example, a zero base with an
                ' NReferencia and any other type is not sent.
                If Not FacturaRectFENS AndAlso _
                    (Nz(facturaRecibo("BaseImponibleA"), 0) <> 0 OrElse (Nz(facturaRecibo("BaseImponibleA"), 0) = 0 AndAlso Length(facturaRecibo("NReferencia")) = 0) OrElse _
                    (Nz(facturaRecibo("BaseImponibleA"), 0) = 0 AndAlso Length(facturaRecibo("NReferencia")) > 0 _
                        AndAlso (facturaRecibo("TipoFactura") = "F5" OrElse facturaRecibo("TipoFactura") = "LC"))) Then

                    ' A new register is created per qualifying row; its period, ID and invoice
                    ' data all come from the same row.
                    DatosRegistro = New LRFacturasRecibidasType
                    ' The liquidation period is derived from the same row through
                    ' SII_FacturasRecibidasGeneral.
                    DatosRegistro.PeriodoLiquidacion = ProcessServer.ExecuteTask(Of DataRow, RegistroSiiPeriodoLiquidacion)(AddressOf SII_FacturasRecibidasGeneral.GetRegistroPeriodoImpositivo, facturaRecibo, services)
                    DatosRegistro.IDFactura = IDFactura

                    'Obtención Datos Facturas Recibidas
                    DatosRegistro.FacturaRecibida = ProcessServer.ExecuteTask(Of DataRow, FacturaRecibidaType)(AddressOf GetFacturaRecibida, facturaRecibo, services)

                    'Regularizamos el Registro Nº Serie de Factura Emisor (IDFactura.NumSerieFacturaEmisorResumenFin)
                    If DatosRegistro.FacturaRecibida.TipoFactura <> ClaveTipoFacturaType.F4 Then
                        ' The end-of-summary serial number is kept only for F4 invoices; for any
                        ' other type it is cleared so the element is not sent.
                        DatosRegistro.IDFactura.NumSerieFacturaEmisorResumenFin = Nothing
                    End If
                Else
                    ' Checked case by case, every row reaching this Else meets this test: either
                    ' FacturaRectFENS is True, or BaseImponibleA is zero with an NReferencia and
                    ' the type is neither F5 nor LC.
                    If FacturaRectFENS OrElse (Nz(facturaRecibo("BaseImponibleA"), 0) = 0 AndAlso Length(facturaRecibo("NReferencia")) > 0) Then
                        'Desmarcamos las facturas que no se envían por ser abono de anticipo sin sujeción, ya las enviaremos en el momento
                        'que tengamos asigna la factura definitiva (NReferencia)
                        Dim dtAbonos As DataTable = engine.Filter("tbFacturaCompraCabecera", New FilterItem("IDFactura", facturaRecibo("IDFactura")), "IDFactura, EnviarSII")
                        ' The header is read fresh from tbFacturaCompraCabecera and the flag
                        ' changed on it. ImportRow keeps the row's Modified state, so the later
                        ' UpdateTable call writes EnviarSII = False back to the database.
                        If Not dtAbonos Is Nothing AndAlso dtAbonos.Rows.Count > 0 Then
                            dtAbonos.Rows(0)!EnviarSII = False
                            dtFras.ImportRow(dtAbonos.Rows(0))
                        End If
                    End If
                End If

                ' The key is built for every row, sent or not, using the same GetIDSIIKey that the
                ' response handler uses, so the map lookups in TratarRespuestaSuministroFRecibidas
                ' match.
                Dim IDFra As String = ProcessServer.ExecuteTask(Of IDFacturaRecibidaType, String)(AddressOf SII_FacturasRecibidasGeneral.GetIDSIIKey, IDFactura, services)
                ' If two rows give the same SII key, the later row's IDFactura overwrites the
                ' earlier one in the map.
                FrasExpertis(IDFra) = facturaRecibo("IDFactura")

                ' DatosRegistro is Nothing here for Else-branch rows, so only built registers are
                ' appended.
                If Not DatosRegistro Is Nothing Then
                    ReDim Preserve FacturasRecibidas(FacturasRecibidas.Length)
                    FacturasRecibidas(FacturasRecibidas.Length - 1) = DatosRegistro
                End If

                DatosRegistro = Nothing

            Catch ex As Exception
                'Las facturas que den error al obtener los datos no se envían y pasamos a la siguiente
                'Almacena los errores en el objeto Log para que se informe en la devolución al usuario
                Dim ErrorLog As New ClassErrors()
                ' The message names the invoice by NFactura and puts the exception text after a
                ' CR/LF pair.
                ErrorLog.MessageError = ParseFormatString(AdminData.GetMessageText("Se ha producido un error al enviar la Factura {0}, no se enviará:{1}{2}"), Quoted(facturaRecibo!NFactura), Chr(13) & Chr(10), ex.Message)

                ' The error is appended to the shared LogProcess by growing its Errors array by
                ' one slot and filling the last index.
                Dim proc As LogProcess = services.GetService(Of LogProcess)()
                ReDim Preserve proc.Errors(proc.Errors.Count)
                proc.Errors(proc.Errors.Count - 1) = ErrorLog

                ' Reset here as well, so a half-built register from the failed row never reaches
                ' the array in a later iteration.
                DatosRegistro = Nothing

                Continue For
            End Try
        Next

        BusinessHelper.UpdateTable(dtFras)

        ' The returned map includes keys of rows that were not sent, because it is filled before
        ' the DatosRegistro check.
        Dim Resultado As New DataGetRegistrosFacturasRecibidasResult(FacturasRecibidas, FrasExpertis)
        Return Resultado

    End Function

#Region "Datos Registro de Factura Recibida: Datos Factura"

    'ID Factura
    <Task()> Public Shared Function GetIDFactura(ByVal data As DataRow, ByVal services As ServiceProvider) As IDFacturaRecibidaType

        ' The issuer identity is read by the shared SIIAuxTypes helper and then mapped to the
        ' received-invoice schema types.
        Dim IDFacturaOtroID As SIIAuxTypes.IDFacturaOtroID = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.IDFacturaOtroID)(AddressOf SIIAuxTypes.GetIDFacturaOtroID, data, services)

        Dim IDFactura As New IDFacturaRecibidaType
        Dim IDEmisor As New IDFacturaRecibidaTypeIDEmisorFactura

        ' A foreign ID of the shared IDOtroType is converted to this schema's IDOtroType; any
        ' other issuer value is assigned to Item unchanged.
        If TypeOf (IDFacturaOtroID.IDEmisorFactura) Is SIIAuxTypes.IDOtroType Then
            IDEmisor.Item = ProcessServer.ExecuteTask(Of SIIAuxTypes.IDOtroType, IDOtroType)(AddressOf SII_FacturasRecibidasGeneral.ConvertirOtroID, CType(IDFacturaOtroID.IDEmisorFactura, SIIAuxTypes.IDOtroType), services)
        Else
            IDEmisor.Item = IDFacturaOtroID.IDEmisorFactura
        End If

        ' NumSerieFacturaEmisorResumenFin is copied as is here; GetRegistrosFacturasRecibidas
        ' clears it later for non-F4 invoices.
        IDFactura.IDEmisorFactura = IDEmisor
        IDFactura.NumSerieFacturaEmisor = IDFacturaOtroID.NumSerieFacturaEmisor
        IDFactura.NumSerieFacturaEmisorResumenFin = IDFacturaOtroID.NumSerieFacturaEmisorResumenFin
        IDFactura.FechaExpedicionFacturaEmisor = IDFacturaOtroID.FechaExpedicionFacturaEmisor

        Return IDFactura

    End Function

    'Factura Recibida
    <Task()> Public Shared Function GetFacturaRecibida(ByVal data As DataRow, ByVal services As ServiceProvider) As FacturaRecibidaType

        ' Fills the FacturaRecibidaType from the row, then adjusts F6 breakdowns and finally runs
        ' ConfigurarREAGYP and ConfigurarPrimerSemestre. Because those two run last, their values
        ' override anything set earlier in this function.
        Dim Resultado As New FacturaRecibidaType
        ' The invoice type code from the row is translated through the TipoFacturaRecibida list; a
        ' lookup that fails yields -1.
        Dim Codigo As SIIGeneral.DataGetEnumeradoSIILista = New SIIGeneral.DataGetEnumeradoSIILista(enumSIIListaCodigos.TipoFacturaRecibida, CStr(data!TipoFactura))

        'Obtención Clave Tipo Factura
        Dim EnumTipoFactura As Integer = ProcessServer.ExecuteTask(Of SIIGeneral.DataGetEnumeradoSIILista, Integer)(AddressOf SIIGeneral.GetEnumeradoSIILista, Codigo, services)
        ' A -1 result raises an error instead of leaving a default TipoFactura.
        If EnumTipoFactura <> -1 Then
            Resultado.TipoFactura = EnumTipoFactura
        Else
            ApplicationService.GenerateError("Revise la Clave de Tipo de Factura. Debe llevar una valor válido.")
        End If

        'Obtención Datos del Emisor Factura
        Resultado.Contraparte = ProcessServer.ExecuteTask(Of DataRow, PersonaFisicaJuridicaType)(AddressOf GetContraparte, data, services)

        'Obtener Facturas Rectificadas/Sustituidas -------------------
        Resultado.FacturasRectificadas = ProcessServer.ExecuteTask(Of DataRow, IDFacturaARType())(AddressOf GetFacturasRectificadas, data, services)

        'Obtener Facturas Agrupadas/Sustituidas ----------------------
        Resultado.FacturasAgrupadas = ProcessServer.ExecuteTask(Of DataRow, IDFacturaARType())(AddressOf GetFacturasAgrupadas, data, services)

        'Obtener Desglose Rectificación
        Resultado.TipoRectificativaSpecified = False
        ' TipoRectificativaSpecified follows the XmlSerializer Specified convention: it stays
        ' False, and the element is left out, unless the row carries a rectifying type.
        If Length(data("TipoFacturaRectificativa")) > 0 Then
            Dim CodigoTFR As SIIGeneral.DataGetEnumeradoSIILista = New SIIGeneral.DataGetEnumeradoSIILista(enumSIIListaCodigos.TipoFacturaRectificativa, CStr(data!TipoFacturaRectificativa))
            Resultado.TipoRectificativa = ProcessServer.ExecuteTask(Of SIIGeneral.DataGetEnumeradoSIILista, Integer)(AddressOf SIIGeneral.GetEnumeradoSIILista, CodigoTFR, services)
            Resultado.TipoRectificativaSpecified = True

            ' The rectification amounts are attached only for type S; for other types
            ' ImporteRectificacion stays unset.
            If Resultado.TipoRectificativa = ClaveTipoRectificativaType.S Then
                Resultado.ImporteRectificacion = ProcessServer.ExecuteTask(Of DataRow, DesgloseRectificacionType)(AddressOf GetImporteRectificacion, data, services)
            End If
        End If

        'Obtener Importe Total
        If Length(data("ImporteTotal")) > 0 Then
            ' The amount is sent as the formatted string returned by AplicarFormatoImporte, not as
            ' a number.
            Resultado.ImporteTotal = ProcessServer.ExecuteTask(Of Double, String)(AddressOf SIIGeneral.AplicarFormatoImporte, data!ImporteTotal, services)

            'Aplicar macrodato si es necesario
            If Math.Abs(data!ImporteTotal) > SII_ETIQ_General.MACRODATO_IMPORTE Then
                ' Macrodato is flagged when the absolute total exceeds MACRODATO_IMPORTE, so large
                ' credit notes with negative totals are flagged too.
                Resultado.Macrodato = MacrodatoType.S
                Resultado.MacrodatoSpecified = True
            End If
        End If


        'Obtención Clave de Régimen de Especial o Trascendencia
        If Length(data("ClaveREoT")) > 0 Then
            ' The main key has no Specified flag; it is assigned only when the lookup returns a
            ' value other than -1.
            Dim CodigoREoT As SIIGeneral.DataGetEnumeradoSIILista = New SIIGeneral.DataGetEnumeradoSIILista(enumSIIListaCodigos.ClaveRegEspFacturasExpedidas, CStr(data!ClaveREoT))
            Dim ClaveRegimenEspecial As Integer = ProcessServer.ExecuteTask(Of SIIGeneral.DataGetEnumeradoSIILista, Integer)(AddressOf SIIGeneral.GetEnumeradoSIILista, CodigoREoT, services)

            ' A failed lookup leaves the property at its default rather than raising an error,
            ' unlike the invoice type check above.
            If ClaveRegimenEspecial <> -1 Then Resultado.ClaveRegimenEspecialOTrascendencia = ClaveRegimenEspecial
        End If

        ' The additional keys are independent of each other: ClaveREoT2 is looked up even when
        ' ClaveREoT1 is empty.
        If Length(data("ClaveREoT1")) > 0 Then
            Dim CodigoREoT As SIIGeneral.DataGetEnumeradoSIILista = New SIIGeneral.DataGetEnumeradoSIILista(enumSIIListaCodigos.ClaveRegEspFacturasExpedidas, CStr(data!ClaveREoT1))
            Dim ClaveRegimenEspecial As Integer = ProcessServer.ExecuteTask(Of SIIGeneral.DataGetEnumeradoSIILista, Integer)(AddressOf SIIGeneral.GetEnumeradoSIILista, CodigoREoT, services)

            ' The Specified flag is set only together with a valid value, so an unknown code
            ' leaves the additional key out of the message.
            If ClaveRegimenEspecial <> -1 Then
                Resultado.ClaveRegimenEspecialOTrascendenciaAdicional1 = ClaveRegimenEspecial
                Resultado.ClaveRegimenEspecialOTrascendenciaAdicional1Specified = True
            End If
        End If

        If Length(data("ClaveREoT2")) > 0 Then
            Dim CodigoREoT As SIIGeneral.DataGetEnumeradoSIILista = New SIIGeneral.DataGetEnumeradoSIILista(enumSIIListaCodigos.ClaveRegEspFacturasExpedidas, CStr(data!ClaveREoT2))
            Dim ClaveRegimenEspecial As Integer = ProcessServer.ExecuteTask(Of SIIGeneral.DataGetEnumeradoSIILista, Integer)(AddressOf SIIGeneral.GetEnumeradoSIILista, CodigoREoT, services)

            If ClaveRegimenEspecial <> -1 Then
                Resultado.ClaveRegimenEspecialOTrascendenciaAdicional2 = ClaveRegimenEspecial
                Resultado.ClaveRegimenEspecialOTrascendenciaAdicional2Specified = True
            End If
        End If

        'Resto de Datos de Cabecera
        If Length(data("NumRegistroAcuerdoFacturacion")) > 0 Then Resultado.NumRegistroAcuerdoFacturacion = CStr(data("NumRegistroAcuerdoFacturacion"))

        ' Like the other amounts, BaseImponibleACoste is formatted through AplicarFormatoImporte;
        ' text fields and dates are copied with CStr.
        If Length(data("BaseImponibleACoste")) > 0 Then Resultado.BaseImponibleACoste = ProcessServer.ExecuteTask(Of Double, String)(AddressOf SIIGeneral.AplicarFormatoImporte, data!BaseImponibleACoste, services)

        If Length(data("DescripcionOperacion")) > 0 Then Resultado.DescripcionOperacion = CStr(data("DescripcionOperacion"))

        ' FechaOperacion and FechaRegContable are copied as text, so their format must already
        ' match what the message expects.
        If Length(data("FechaOperacion")) > 0 Then Resultado.FechaOperacion = CStr(data("FechaOperacion"))

        If Length(data("FechaRegContable")) > 0 Then Resultado.FechaRegContable = CStr(data("FechaRegContable"))

        If Length(data("CuotaDeducible")) > 0 Then Resultado.CuotaDeducible = ProcessServer.ExecuteTask(Of Double, String)(AddressOf SIIGeneral.AplicarFormatoImporte, data!CuotaDeducible, services)

        'Desglose Facturas Recibidas. 
        Resultado.DesgloseFactura = ProcessServer.ExecuteTask(Of DataRow, DesgloseFacturaRecibidasType)(AddressOf GetDesgloseFactura, data, services)

        ' For F6 invoices the per-rate type and quota are removed. Recargo values are cleared when
        ' present. The REAGYP compensation is also removed unless the main key is Item02.
        If Resultado.TipoFactura = ClaveTipoFacturaType.F6 AndAlso Not Resultado.DesgloseFactura Is Nothing Then
            ' Only one breakdown is cleaned: when DesgloseIVA exists, InversionSujetoPasivo is not
            ' visited even if GetDesgloseFactura filled both.
            If Not Resultado.DesgloseFactura.DesgloseIVA Is Nothing Then
                For Each tempIVARecibida As DetalleIVARecibidaType In Resultado.DesgloseFactura.DesgloseIVA
                    tempIVARecibida.TipoImpositivo = Nothing
                    tempIVARecibida.CuotaSoportada = Nothing
                    If Length(tempIVARecibida.TipoRecargoEquivalencia) > 0 Then tempIVARecibida.TipoRecargoEquivalencia = Nothing
                    If Length(tempIVARecibida.CuotaRecargoEquivalencia) > 0 Then tempIVARecibida.CuotaRecargoEquivalencia = Nothing
                    ' Only the main key is checked here; ConfigurarREAGYP later also looks at the
                    ' additional keys.
                    If Not Resultado.ClaveRegimenEspecialOTrascendencia = IdOperacionesTrascendenciaTributariaType.Item02 Then
                        tempIVARecibida.PorcentCompensacionREAGYP = Nothing
                        tempIVARecibida.ImporteCompensacionREAGYP = Nothing
                    End If
                Next
            ElseIf Not Resultado.DesgloseFactura.InversionSujetoPasivo Is Nothing Then
                ' The ISP lines carry no REAGYP fields, so only the rate, quota and recargo values
                ' are cleared.
                For Each tempIVARecibidaISP As DetalleIVARecibida2Type In Resultado.DesgloseFactura.InversionSujetoPasivo
                    tempIVARecibidaISP.TipoImpositivo = Nothing
                    tempIVARecibidaISP.CuotaSoportada = Nothing
                    If Length(tempIVARecibidaISP.TipoRecargoEquivalencia) > 0 Then tempIVARecibidaISP.TipoRecargoEquivalencia = Nothing
                    If Length(tempIVARecibidaISP.CuotaRecargoEquivalencia) > 0 Then tempIVARecibidaISP.CuotaRecargoEquivalencia = Nothing
                Next
            End If

            ' For F6 invoices outside Item02, a present CuotaDeducible is forced to 0.
            If Length(Resultado.CuotaDeducible) > 0 AndAlso Not Resultado.ClaveRegimenEspecialOTrascendencia = IdOperacionesTrascendenciaTributariaType.Item02 Then
                Resultado.CuotaDeducible = 0
            End If
        End If

        'Obtener la Entidad Sucedida en caso de tratarse de una Operación de Reestructuración
        If Length(data("NifEntidad")) > 0 Then Resultado.EntidadSucedida = ProcessServer.ExecuteTask(Of String, PersonaFisicaJuridicaUnicaESType)(AddressOf GetEntidadSucedida, CStr(data!NifEntidad), services)

        ' Configuracion Renegadores Agrícola Ganadero y Pesquero (REAGYP)
        Resultado = ProcessServer.ExecuteTask(Of FacturaRecibidaType, FacturaRecibidaType)(AddressOf ConfigurarREAGYP, Resultado, services)

        ' Configuración Primer Semestre
        Resultado = ProcessServer.ExecuteTask(Of FacturaRecibidaType, FacturaRecibidaType)(AddressOf ConfigurarPrimerSemestre, Resultado, services)

        ' Returned after ConfigurarREAGYP and ConfigurarPrimerSemestre have run, in that order.
        Return Resultado
    End Function


    ''' <summary>
    ''' The NIF is used as given, and the name is taken from SIIEntidadSucedida.GetNombreEntidad for
    ''' that NIF.
    ''' </summary>
    <Task()> Public Shared Function GetEntidadSucedida(ByVal NifEmpresa As String, ByVal services As ServiceProvider) As PersonaFisicaJuridicaUnicaESType
        Dim Resultado As New PersonaFisicaJuridicaUnicaESType
        Resultado.NIF = NifEmpresa
        Resultado.NombreRazon = ProcessServer.ExecuteTask(Of String, String)(AddressOf SIIEntidadSucedida.GetNombreEntidad, NifEmpresa, services)

        Return Resultado
    End Function

    ' Configuracion Renegadores Agrícola Ganadero y Pesquero (REAGYP)
    <Task()> Public Shared Function ConfigurarREAGYP(ByVal Factura As FacturaRecibidaType, ByVal services As ServiceProvider) As FacturaRecibidaType

        ' An additional key counts only when its Specified flag is set, because an unset key still
        ' holds its default enum value. If any of the three keys is Item02, recargo, rate and
        ' quota are cleared; otherwise the REAGYP compensation fields are cleared.
        If Factura.ClaveRegimenEspecialOTrascendencia = IdOperacionesTrascendenciaTributariaType.Item02 OrElse _
            (Factura.ClaveRegimenEspecialOTrascendenciaAdicional1Specified AndAlso _
             Factura.ClaveRegimenEspecialOTrascendenciaAdicional1 = IdOperacionesTrascendenciaTributariaType.Item02) OrElse _
            (Factura.ClaveRegimenEspecialOTrascendenciaAdicional2Specified AndAlso _
            Factura.ClaveRegimenEspecialOTrascendenciaAdicional2 = IdOperacionesTrascendenciaTributariaType.Item02) Then

            ' Both DesgloseFactura and DesgloseIVA are checked before the loop in this branch.
            If Not Factura.DesgloseFactura Is Nothing AndAlso Not Factura.DesgloseFactura.DesgloseIVA Is Nothing Then
                For Each IVARecibida As DetalleIVARecibidaType In Factura.DesgloseFactura.DesgloseIVA
                    IVARecibida.TipoRecargoEquivalencia = Nothing
                    IVARecibida.CuotaRecargoEquivalencia = Nothing
                    IVARecibida.TipoImpositivo = Nothing
                    IVARecibida.CuotaSoportada = Nothing
                Next
            End If
        Else
            ' In this branch only DesgloseIVA is tested before the loop; ISP lines have no
            ' compensation fields to clear.
            If Not Factura.DesgloseFactura.DesgloseIVA Is Nothing Then
                For Each IVARecibida As DetalleIVARecibidaType In Factura.DesgloseFactura.DesgloseIVA
                    IVARecibida.PorcentCompensacionREAGYP = Nothing
                    IVARecibida.ImporteCompensacionREAGYP = Nothing
                Next
            End If
        End If

        Return Factura
    End Function

    ' Configuración Primer Semestre
    ' Para las facnturas recibidas del primer semestre debe rellenarse los siguientes campos
    ' -Descripción de la operación: Registro del primer semestre
    ' -Fecha Registro Contable: Se debe indicar la fecha en la que se realiza la inclusión de la factura.
    ' -Cuota Deducible: 0
    <Task()> Public Shared Function ConfigurarPrimerSemestre(ByVal Factura As FacturaRecibidaType, ByVal services As ServiceProvider) As FacturaRecibidaType

        ' Applies when any of the three keys is Item14, with additional keys counted only when
        ' marked Specified.
        If Factura.ClaveRegimenEspecialOTrascendencia = IdOperacionesTrascendenciaTributariaType.Item14 OrElse _
          (Factura.ClaveRegimenEspecialOTrascendenciaAdicional1Specified AndAlso _
           Factura.ClaveRegimenEspecialOTrascendenciaAdicional1 = IdOperacionesTrascendenciaTributariaType.Item14) OrElse _
          (Factura.ClaveRegimenEspecialOTrascendenciaAdicional2Specified AndAlso _
           Factura.ClaveRegimenEspecialOTrascendenciaAdicional2 = IdOperacionesTrascendenciaTributariaType.Item14) Then

            ' These values replace whatever GetFacturaRecibida copied from the row, including a
            ' CuotaDeducible already set.
            Factura.DescripcionOperacion = "Registro del primer semestre"
            ' Uses the current date when the message is built, so building the same invoice on a
            ' later day gives a different FechaRegContable.
            Factura.FechaRegContable = Format(Today, SII_ETIQ_General.FORMATO_FECHAS)
            Factura.CuotaDeducible = 0

        End If

        Return Factura

    End Function

#End Region

#Region "Datos Registro de Factura Recibida: Datos Factura: Contraparte"

    'Contraparte
    <Task()> Public Shared Function GetContraparte(ByVal data As DataRow, ByVal services As ServiceProvider) As PersonaFisicaJuridicaType

        ' Name and representative NIF are set first, but the object is returned only when an
        ' identifier is found; otherwise the function returns Nothing and those values are lost.
        Dim Resultado As New PersonaFisicaJuridicaType

        'Nombre Contraparte
        If Length(data("ContraparteNombreRazon")) > 0 Then Resultado.NombreRazon = CStr(data("ContraparteNombreRazon"))

        'NIF Representante
        If Length(data("ContraparteNIFRepresentante")) > 0 Then Resultado.NIFRepresentante = CStr(data("ContraparteNIFRepresentante"))

        'Obtención de Datos
        Dim ContraparteID As Object = ProcessServer.ExecuteTask(Of DataRow, Object)(AddressOf SIIAuxTypes.GetContraparteID, data, services)

        ' The shared helper may return a shared IDOtroType, which must be converted to this
        ' schema's type, or another identifier that is assigned to Item directly.
        If Not ContraparteID Is Nothing Then
            If TypeOf ContraparteID Is SIIAuxTypes.IDOtroType Then
                Resultado.Item = ProcessServer.ExecuteTask(Of SIIAuxTypes.IDOtroType, IDOtroType)(AddressOf SII_FacturasRecibidasGeneral.ConvertirOtroID, CType(ContraparteID, SIIAuxTypes.IDOtroType), services)
            Else
                Resultado.Item = ContraparteID
            End If

            Return Resultado
        End If
    End Function

#End Region

#Region "Datos Registro de Factura Recibida: Bienes – Servicios Rectificada/Sustituida"

    'Facturas Rectificadas/Sustituidas
    <Task()> Public Shared Function GetFacturasRectificadas(ByVal data As DataRow, ByVal services As ServiceProvider) As IDFacturaARType()
        ' Produces at most one rectified invoice, and only when both the serial number and the
        ' issue date are present; otherwise it returns Nothing rather than an empty array.
        Dim Resultado(-1) As IDFacturaARType
        Dim tempFacturaER As New IDFacturaARType

        'Si viene informado actualizamos el Número de Serie y la Fecha 
        If Length(data("IDFacturaRectFENS")) > 0 Then _
            tempFacturaER.NumSerieFacturaEmisor = UCase(data!IDFacturaRectFENS)
        If Length(data("IDFacturaRectFEFE")) > 0 Then tempFacturaER.FechaExpedicionFacturaEmisor = CStr(data!IDFacturaRectFEFE)

        ' A serial number without a date, or a date without a serial number, gives no entry.
        If Length(tempFacturaER.NumSerieFacturaEmisor) > 0 AndAlso Length(tempFacturaER.FechaExpedicionFacturaEmisor) > 0 Then
            ReDim Preserve Resultado(Resultado.Count)
            Resultado(Resultado.Count - 1) = tempFacturaER
        End If

        Dim DatosFact As IDFacturaARType() = Nothing
        ' Returning Nothing instead of a zero-length array means XmlSerializer leaves the
        ' FacturasRectificadas element out.
        If Resultado.Count > 0 Then
            DatosFact = Resultado
        End If

        Return DatosFact
    End Function


    'Facturas Agrupadas/Sustituidas del Punto de Vista Emisor
    'Facturas Agrupadas/Sustituidas del Punto de Vista Receptor
    <Task()> Public Shared Function GetFacturasAgrupadas(ByVal data As DataRow, ByVal services As ServiceProvider) As IDFacturaARType()
        Dim Resultado As IDFacturaARType()
        Return Resultado
    End Function


    'Tratamiento de Bienes/Servicios Rectificados/Sustituidos
    <Task()> Public Shared Function GetImporteRectificacion(ByVal data As DataRow, ByVal services As ServiceProvider) As DesgloseRectificacionType

        ' Returns the breakdown only when both base and quota are present; CuotaRecargoRectificado
        ' is optional and never decides on its own whether the object is returned.
        Dim Resultado As New DesgloseRectificacionType

        If Length(data("BaseRectificada")) > 0 Then Resultado.BaseRectificada = ProcessServer.ExecuteTask(Of Double, String)(AddressOf SIIGeneral.AplicarFormatoImporte, data!BaseRectificada, services)
        If Length(data("CuotaRectificada")) > 0 Then Resultado.CuotaRectificada = ProcessServer.ExecuteTask(Of Double, String)(AddressOf SIIGeneral.AplicarFormatoImporte, data!CuotaRectificada, services)
        If Length(data("CuotaRecargoRectificado")) > 0 Then Resultado.CuotaRecargoRectificado = ProcessServer.ExecuteTask(Of Double, String)(AddressOf SIIGeneral.AplicarFormatoImporte, data!CuotaRecargoRectificado, services)

        ' With BaseRectificada present but CuotaRectificada missing, the function returns Nothing
        ' and ImporteRectificacion stays unset.
        If Length(Resultado.BaseRectificada) > 0 AndAlso Length(Resultado.CuotaRectificada) > 0 Then
            'Sólo retornamos el objeto si esta informado los campos
            Return Resultado
        End If
    End Function

    'Generacion y carga en el esquema de los documentos de LR de facturas recibidas
    <Task()> Public Shared Function GetDesgloseFactura(ByVal data As DataRow, ByVal services As ServiceProvider) As DesgloseFacturaRecibidasType

        ' NoISP and ISP are read independently, so a row may carry a VAT breakdown, an ISP
        ' breakdown, both, or neither; with neither, an empty DesgloseFacturaRecibidasType is
        ' returned.
        Dim Resultado As New DesgloseFacturaRecibidasType

        'Tratamiento del Desglose IVA Recibidas
        Dim NoISP As Boolean = Nz(data("NoISP"), False)
        If NoISP Then Resultado.DesgloseIVA = ProcessServer.ExecuteTask(Of DataRow, DetalleIVARecibidaType())(AddressOf GetDesgloseIVA, data, services)

        'Tratamiento Inversión del Sujeto Pasivo Recibida
        Dim ISP As Boolean = Nz(data("ISP"), False)
        If ISP Then Resultado.InversionSujetoPasivo = ProcessServer.ExecuteTask(Of DataRow, DetalleIVARecibida2Type())(AddressOf GetDesgloseISP, data, services)

        Return Resultado
    End Function

#Region "Datos Registro de Facturas Recibidas: Desglose IVA"

    'DESGLOSE IVA
    <Task()> Public Shared Function GetDesgloseIVA(ByVal data As DataRow, ByVal services As ServiceProvider) As DetalleIVARecibidaType()

        ' Reads breakdown lines from the DUA view when the row has a NumeroDUA, or else from the
        ' normal DesgloseIVA view. It returns Nothing when the chosen view has no lines.
        Dim Resultado(-1) As DetalleIVARecibidaType

        ' Rows with a NumeroDUA take their lines from the customs view, matched on both
        ' IDFacturaImportacion and IDFacturaAduana of the current row.
        If Length(data("NumeroDUA")) > 0 Then

            Dim IDFacturaImportacion As Integer = CInt(data!IDFactura)
            Dim Filtro As New Filter
            Filtro.Add(New FilterItem("IDFacturaImportacion", data!IDFactura))
            Filtro.Add(New FilterItem("IDFacturaAduana", data!IDFacturaAduana))

            ''''''''''''''''''''''''''''' Validar datos DUA '''''''''''''''''''''''''''''
            Dim dtDesgloseIVADUA As DataTable = New DataEngine().Filter(FRAS_RECIBIDAS_VIEWS.DesgloseIVADUA, Filtro)
            ' Exit Function here returns Nothing, so DesgloseIVA stays unset for this invoice.
            If dtDesgloseIVADUA.Rows.Count = 0 Then Exit Function

            Dim DesgloseIVAList As List(Of DataRow) = (From p In dtDesgloseIVADUA Select p).ToList

            If Not DesgloseIVAList Is Nothing AndAlso DesgloseIVAList.Count > 0 Then
                Dim tempFacturaRecibida As DetalleIVARecibidaType
                For Each DesIVA As DataRow In DesgloseIVAList
                    tempFacturaRecibida = New DetalleIVARecibidaType

                    ' The DUA view uses its own column names (TipoImpositivoDUA, ImpIVADUA,
                    ' ImpREDUA and so on), mapped onto the same DetalleIVARecibidaType fields as
                    ' the non-DUA lines.
                    If Length(DesIVA!TipoImpositivoDUA) > 0 Then tempFacturaRecibida.TipoImpositivo = ProcessServer.ExecuteTask(Of Double, String)(AddressOf SIIGeneral.AplicarFormatoImporte, DesIVA!TipoImpositivoDUA, services)
                    If Length(DesIVA!TipoRecargoEquivalenciaDUA) > 0 Then tempFacturaRecibida.TipoRecargoEquivalencia = ProcessServer.ExecuteTask(Of Double, String)(AddressOf SIIGeneral.AplicarFormatoImporte, DesIVA!TipoRecargoEquivalenciaDUA, services)
                    If Length(DesIVA!BaseImponibleDUA) > 0 Then tempFacturaRecibida.BaseImponible = ProcessServer.ExecuteTask(Of Double, String)(AddressOf SIIGeneral.AplicarFormatoImporte, DesIVA!BaseImponibleDUA, services)
                    If Length(DesIVA!ImpIVADUA) > 0 Then tempFacturaRecibida.CuotaSoportada = ProcessServer.ExecuteTask(Of Double, String)(AddressOf SIIGeneral.AplicarFormatoImporte, DesIVA!ImpIVADUA, services)
                    If Length(DesIVA!ImpREDUA) > 0 Then tempFacturaRecibida.CuotaRecargoEquivalencia = ProcessServer.ExecuteTask(Of Double, String)(AddressOf SIIGeneral.AplicarFormatoImporte, DesIVA!ImpREDUA, services)

                    ' Grows the array by one slot per line and fills the new last slot, keeping
                    ' the view's row order.
                    ReDim Preserve Resultado(Resultado.Length)
                    Resultado(Resultado.Length - 1) = tempFacturaRecibida
                Next
            End If
        Else
            'Datos normales sin DUA
            Dim IDFactura As Integer = CInt(data!IDFactura)
            Dim filtro As New Filter
            filtro.Add(New FilterItem("IDFactura", data!IDFactura))
            ' Lines are selected by IDFactura alone here, unlike the DUA branch.
            Dim dtDesglose As DataTable = New DataEngine().Filter(FRAS_RECIBIDAS_VIEWS.DesgloseIVA, filtro)

            'Controlamos que haya datos o no (Si no hay nada se formateará el mensaje de salida)
            If dtDesglose.Rows.Count = 0 Then Exit Function
            Dim DesgloseIVAList_SinDUA As List(Of DataRow) = (From p In dtDesglose Select p).ToList

            'Carga de los datos
            If Not DesgloseIVAList_SinDUA Is Nothing AndAlso DesgloseIVAList_SinDUA.Count > 0 Then
                Dim tempFacturaRecibida As DetalleIVARecibidaType
                For Each DesIVA As DataRow In DesgloseIVAList_SinDUA
                    tempFacturaRecibida = New DetalleIVARecibidaType


                    ' Each column is formatted only when non-empty, so a missing rate or quota
                    ' leaves that field unset on the line.
                    If Length(DesIVA!TipoImpositivo) > 0 Then tempFacturaRecibida.TipoImpositivo = ProcessServer.ExecuteTask(Of Double, String)(AddressOf SIIGeneral.AplicarFormatoImporte, DesIVA!TipoImpositivo, services)
                    If Length(DesIVA!TipoRecargoEquivalencia) > 0 Then tempFacturaRecibida.TipoRecargoEquivalencia = ProcessServer.ExecuteTask(Of Double, String)(AddressOf SIIGeneral.AplicarFormatoImporte, DesIVA!TipoRecargoEquivalencia, services)
                    If Length(DesIVA!BaseImponible) > 0 Then tempFacturaRecibida.BaseImponible = ProcessServer.ExecuteTask(Of Double, String)(AddressOf SIIGeneral.AplicarFormatoImporte, DesIVA!BaseImponible, services)
                    If Length(DesIVA!CuotaSoportada) > 0 Then tempFacturaRecibida.CuotaSoportada = ProcessServer.ExecuteTask(Of Double, String)(AddressOf SIIGeneral.AplicarFormatoImporte, DesIVA!CuotaSoportada, services)
                    If Length(DesIVA!CuotaRecargoEquivalencia) > 0 Then tempFacturaRecibida.CuotaRecargoEquivalencia = ProcessServer.ExecuteTask(Of Double, String)(AddressOf SIIGeneral.AplicarFormatoImporte, DesIVA!CuotaRecargoEquivalencia, services)

                    'Agrupación REAGYP
                    If Length(DesIVA!ImporteCompensacionREAGYP) > 0 Then tempFacturaRecibida.ImporteCompensacionREAGYP = ProcessServer.ExecuteTask(Of Double, String)(AddressOf SIIGeneral.AplicarFormatoImporte, DesIVA!ImporteCompensacionREAGYP, services)
                    ' REAGYP compensation is loaded only for non-DUA lines; ConfigurarREAGYP later
                    ' keeps or clears it depending on the regime keys.
                    If Length(DesIVA!PorcentCompensacionREAGYP) > 0 Then tempFacturaRecibida.PorcentCompensacionREAGYP = ProcessServer.ExecuteTask(Of Double, String)(AddressOf SIIGeneral.AplicarFormatoImporte, DesIVA!PorcentCompensacionREAGYP, services)

                    ReDim Preserve Resultado(Resultado.Length)
                    Resultado(Resultado.Length - 1) = tempFacturaRecibida
                Next
            End If
        End If

        ' Guards the return so an empty array is never handed back; the caller receives Nothing
        ' instead.
        If Resultado.Count > 0 Then
            Return Resultado
        End If
    End Function

#End Region

#Region "Datos Registro de Factura Recibida: Desglose ISP"

    'Facturas Recibidas: Inversión del Sujeto Pasivo
    <Task()> Public Shared Function GetDesgloseISP(ByVal data As DataRow, ByVal services As ServiceProvider) As DetalleIVARecibida2Type()
        ' Checks ISP again on its own, so a direct call for a row without ISP returns Nothing
        ' without querying the view.
        Dim ISP As Boolean = Nz(data("ISP"), False)
        Dim Resultado() As DetalleIVARecibida2Type

        If ISP Then
            Dim IDFacturaImportacion As Integer = CInt(data!IDFactura)
            Dim Filtro As New Filter
            Filtro.Add(New FilterItem("IDFactura", data!IDFactura))
            ' ISP lines come from their own view, filtered by IDFactura.
            Dim dtDesgloseISP As DataTable = New DataEngine().Filter(FRAS_RECIBIDAS_VIEWS.ISP, Filtro)

            'Controlamos que haya datos o no (Si no hay nada se formateará el mensaje de salida)
            If dtDesgloseISP.Rows.Count = 0 Then Exit Function

            Dim DesgloseISPList As List(Of DataRow) = (From p In dtDesgloseISP Select p).ToList

            If Not DesgloseISPList Is Nothing AndAlso DesgloseISPList.Count > 0 Then

                Dim tempISP As DetalleIVARecibida2Type
                ' The array is created empty only once lines exist, so every Exit before this
                ' point returns Nothing.
                ReDim Resultado(-1)
                For Each DesISP As DataRow In DesgloseISPList
                    tempISP = New DetalleIVARecibida2Type


                    If Length(DesISP!TipoImpositivo) > 0 Then _
                        tempISP.TipoImpositivo = ProcessServer.ExecuteTask(Of Double, String)(AddressOf SIIGeneral.AplicarFormatoImporte, DesISP!TipoImpositivo, services)
                    If Length(DesISP!TipoRecargoEquivalencia) > 0 Then _
                        tempISP.TipoRecargoEquivalencia = ProcessServer.ExecuteTask(Of Double, String)(AddressOf SIIGeneral.AplicarFormatoImporte, DesISP!TipoRecargoEquivalencia, services)
                    If Length(DesISP!BaseImponible) > 0 Then _
                        tempISP.BaseImponible = ProcessServer.ExecuteTask(Of Double, String)(AddressOf SIIGeneral.AplicarFormatoImporte, DesISP!BaseImponible, services)
                    If Length(DesISP!CuotaSoportada) > 0 Then _
                        tempISP.CuotaSoportada = ProcessServer.ExecuteTask(Of Double, String)(AddressOf SIIGeneral.AplicarFormatoImporte, DesISP!CuotaSoportada, services)
                    If Length(DesISP!CuotaRecargoEquivalencia) > 0 Then _
                        tempISP.CuotaRecargoEquivalencia = ProcessServer.ExecuteTask(Of Double, String)(AddressOf SIIGeneral.AplicarFormatoImporte, DesISP!CuotaRecargoEquivalencia, services)

                    ' Same growth pattern as the VAT breakdown: one slot per view row, in view
                    ' order.
                    ReDim Preserve Resultado(Resultado.Length)
                    Resultado(Resultado.Length - 1) = tempISP

                Next

                If Resultado.Count > 0 Then
                    Return Resultado

                End If
            End If
        End If
    End Function

#End Region

#End Region

#End Region

#End Region

#End Region

#Region "Tratar Respuesta Suministro Facturas Recibidas"

    ''' <summary>
    ''' Returns Nothing when data.Result is Nothing. Otherwise it updates the control header,
    ''' appends one control line per response line and clears EnviarSII on accepted invoices. The
    ''' three tables are written inside a single transaction, and the shared LogProcess is returned
    ''' with errors and created elements added.
    ''' </summary>
    <Task()> Public Shared Function TratarRespuestaSuministroFRecibidas(ByVal data As DataTratarRespuestaSuministroFRecibidas, ByVal services As ServiceProvider) As LogProcess
        If Not data.Result Is Nothing Then
            Dim RespErrores As RespuestaLRFRecibidasType = data.Result

            ' The control header is looked up by primary key; if it is missing, no header fields
            ' change, but the line and invoice tables are still written.
            Dim SIIControlEnvioRegs As DataTable = (New SIIControlEnvio).SelOnPrimaryKey(data.IDSIIControlEnvio)
            If SIIControlEnvioRegs.Rows.Count > 0 Then
                'Actualizar SIIControlEnvio
                Dim SIIControlEnvioReg As DataRow = SIIControlEnvioRegs.Rows(0)
                SIIControlEnvioReg("FicheroRecibido") = data.NombreFicheroRespuesta
                ' EstadoEnvio is stored as the integer value of the response enum.
                SIIControlEnvioReg("EstadoEnvio") = CInt(RespErrores.EstadoEnvio)
                If Length(RespErrores.CSV) > 0 Then SIIControlEnvioReg("CSV") = RespErrores.CSV
            End If

            ' Existing lines of this submission are loaded so that new rows are added to a table
            ' shaped like the stored one.
            Dim SIIControlEnvioLinRegs As DataTable = New SIIControlEnvioLinea().Filter(New FilterItem("IDSIIControlEnvio", data.IDSIIControlEnvio))
            Dim logSII As LogProcess = services.GetService(Of LogProcess)()

            Dim engine As New DataEngine
            Dim dtFras As DataTable = New DataTable
            dtFras.TableName = "FacturaCompraCabecera"
            dtFras.Columns.Add("IDFactura", GetType(Integer))
            dtFras.Columns.Add("EnviarSII", GetType(Boolean))


            Dim EstadosFactura As Hashtable = ProcessServer.ExecuteTask(Of enumSIIListaCodigos, Hashtable)(AddressOf SIIGeneral.GetLista, enumSIIListaCodigos.EstadoFacturaRegistrada, services)

            For Each RespuestaFra As RespuestaRecibidaType In RespErrores.RespuestaLinea
                'Obtener Factura/Cliente y NumSerieFactura de la línea de respuesta
                Dim IDFacturaRec As IDFacturaRecibidaType = RespuestaFra.IDFactura
                ' Rebuilds the key with the same GetIDSIIKey used when the batch was built, so it
                ' can be matched against data.FrasRecibidas.
                Dim IDFactClident As String = ProcessServer.ExecuteTask(Of IDFacturaRecibidaType, String)(AddressOf SII_FacturasRecibidasGeneral.GetIDSIIKey, IDFacturaRec, services)

                'Marcar línea de control
                Dim Registros As DataRow = SIIControlEnvioLinRegs.NewRow
                ' Each control line gets a new GUID as its key.
                Registros!IDSIIControlEnvioLinea = System.Guid.NewGuid
                Registros!IDSIIControlEnvio = data.IDSIIControlEnvio

                ' A foreign issuer ID stores only its ID field; any other issuer value is stored
                ' as it is.
                If TypeOf (IDFacturaRec.IDEmisorFactura.Item) Is IDOtroType Then
                    Registros!IDEmisor = CType(IDFacturaRec.IDEmisorFactura.Item, IDOtroType).ID
                Else
                    Registros!IDEmisor = IDFacturaRec.IDEmisorFactura.Item
                End If
                Registros!NumSerieFacturaEmisor = IDFacturaRec.NumSerieFacturaEmisor
                Registros!NumSerieFacturaEmisorResuFin = IDFacturaRec.NumSerieFacturaEmisorResumenFin

                Dim FechaFacturaExpedicionEmisor As Date = ProcessServer.ExecuteTask(Of String, Date)(AddressOf SIIGeneral.AplicarFormatoFechaOrigenSII, IDFacturaRec.FechaExpedicionFacturaEmisor, services)
                ' A conversion result equal to Date.MinValue is treated as no date, and the column
                ' is left unset.
                If Nz(FechaFacturaExpedicionEmisor, Date.MinValue) <> Date.MinValue Then
                    Registros!FechaFacturaExpedicionEmisor = FechaFacturaExpedicionEmisor
                End If

                Registros!EstadoRegistro = RespuestaFra.EstadoRegistro
                If Length(RespuestaFra.CSV) > 0 Then Registros!CSV = RespuestaFra.CSV

                'Marcar información error en LogProcess pasado por parámetros
                Select Case RespuestaFra.EstadoRegistro
                    ' Rejected lines and lines accepted with errors are both logged as errors,
                    ' keyed by the invoice serial number.
                    Case EstadoRegistroType.Incorrecto, EstadoRegistroType.AceptadoConErrores
                        ' When the tax authority reports an existing registration, its state label
                        ' is appended to the error text; the loop stops at the first matching
                        ' value, and nothing is appended if no value matches.
                        If Not RespuestaFra.RegistroDuplicado Is Nothing Then
                            'Obtener el literal correspondiente al estado en la factura registrada
                            Dim EnumEnumerator As System.Collections.IDictionaryEnumerator = EstadosFactura.GetEnumerator
                            'Buscar en la tabla el estado de la factura ya registrada
                            Do While EnumEnumerator.MoveNext
                                If (EnumEnumerator.Value.Equals(CInt(RespuestaFra.RegistroDuplicado.EstadoRegistro))) Then
                                    RespuestaFra.DescripcionErrorRegistro &= ". El estado de la Factura en Hacienda es: " & EnumEnumerator.Key.ToString
                                    Exit Do
                                End If
                            Loop
                        End If

                        Dim Error1 As New ClassErrors(IDFacturaRec.NumSerieFacturaEmisor, RespuestaFra.DescripcionErrorRegistro)

                        ' The error is appended to logSII.Errors by growing the array by one slot.
                        ReDim Preserve logSII.Errors(logSII.Errors.Count)
                        logSII.Errors(logSII.Errors.Count - 1) = Error1

                    ' Accepted lines are recorded as created elements named by their serial
                    ' number; AceptadoConErrores lines are not added here.
                    Case EstadoRegistroType.Correcto
                        Dim element As New CreateElement()
                        element.NElement = IDFacturaRec.NumSerieFacturaEmisor

                        ReDim Preserve logSII.CreatedElements(logSII.CreatedElements.Count)
                        logSII.CreatedElements(logSII.CreatedElements.Count - 1) = element

                End Select

                If Length(RespuestaFra.CodigoErrorRegistro) > 0 Then Registros!CodigoError = RespuestaFra.CodigoErrorRegistro
                If Length(RespuestaFra.DescripcionErrorRegistro) > 0 Then Registros!DescripcionError = RespuestaFra.DescripcionErrorRegistro
                ' IDFacturaCompra is filled only when the response key is found in the map built
                ' with the batch; unmatched lines keep it null and skip the EnviarSII update.
                If data.FrasRecibidas.ContainsKey(IDFactClident) Then Registros!IDFacturaCompra = data.FrasRecibidas(IDFactClident)

                If RespuestaFra.EstadoRegistro = EstadoRegistroType.Correcto AndAlso Not IsDBNull(Registros!IDFacturaCompra) Then
                    ' FirstOrDefault returns 0 when the invoice is not yet in dtFras, so an
                    ' invoice reached by several accepted response lines is imported only once.
                    Dim FrasDUA As Integer = (From p In dtFras Where Not p.IsNull("IDFactura") AndAlso p("IDFactura") = Registros("IDFacturaCompra") Select p("IDFactura")).FirstOrDefault
                    If FrasDUA = 0 Then
                        ' The header is read fresh and its flag set to False; ImportRow keeps the
                        ' Modified state for the later write.
                        Dim dtAbonos As DataTable = engine.Filter("tbFacturaCompraCabecera", New FilterItem("IDFactura", Registros!IDFacturaCompra), "IDFactura, EnviarSII")
                        If Not dtAbonos Is Nothing AndAlso dtAbonos.Rows.Count > 0 Then
                            dtAbonos.Rows(0)!EnviarSII = False
                            dtFras.ImportRow(dtAbonos.Rows(0))
                        End If
                    End If
                End If

                SIIControlEnvioLinRegs.Rows.Add(Registros)
            Next

            ' Header, lines and invoice flags are written within one transaction, so the control
            ' record and the cleared EnviarSII flags are committed together.
            AdminData.BeginTx()
            BusinessHelper.UpdateTable(SIIControlEnvioRegs)
            BusinessHelper.UpdateTable(SIIControlEnvioLinRegs)
            BusinessHelper.UpdateTable(dtFras)
            AdminData.CommitTx(True)

            Return logSII
        End If
    End Function

#End Region

#Region "Funciones Para Configurar Datos de Claves REAyOT"

    ''' <summary>
    ''' Fills IDClaveRegimenEspecial (and the additional keys), IDClaveTipoFactura and
    ''' TipoDocIdentidad on purchase headers of the given IDs where any of them is null. It then
    ''' writes back only the changed rows.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarClavesRegimenEspecial(ByVal IDFacturas() As Integer, ByVal services As ServiceProvider)
        Dim engine As New DataEngine
        Dim dt As DataTable

        ' Starts at 0, so the first row is always processed; afterwards, consecutive rows with the
        ' same IDFactura are processed only once, e.g. IDs 5, 5, 7 process 5 and 7.
        Dim IDFacturaAnt As Integer

        '''''''''''''''''''''''''''' FILTRO FACTURAS '''''''''''''''''''''''''''
        Dim filtroClaves As New Filter(FilterUnionOperator.Or)
        ' Matches rows where any of the three key columns is null; this group is later nested with
        ' the ID group into filtroFacturas, which is built without the Or operator used here.
        filtroClaves.Add(New IsNullFilterItem("IDClaveRegimenEspecial", True))
        filtroClaves.Add(New IsNullFilterItem("IDClaveTipoFactura", True))
        filtroClaves.Add(New IsNullFilterItem("TipoDocIdentidad", True))

        ' The query text comes from SIIGeneral, and the filter built below is applied to it.
        Dim sql As String = ProcessServer.ExecuteTask(Of Object, String)(AddressOf SIIGeneral.GetSQLActualizacionesMasivasCompra, Nothing, services)

        ''''''''''''''''''''''''''''' FILTRO FACTURAS '''''''''''''''''''''''''''''
        'Hay que filtrar sobre el IDFactura y IDFacturaAduana
        Dim FiltroIDFactura As New Filter(FilterUnionOperator.Or)
        ' Like the main filter, each ID is matched as IDFactura or IDFacturaAduana, giving two
        ' items per ID.
        For Each i As Integer In IDFacturas
            FiltroIDFactura.Add(New FilterItem("IDFactura", i))
            FiltroIDFactura.Add(New FilterItem("IDFacturaAduana", i))
        Next

        'Obtener Facturas
        Dim filtroFacturas As New Filter()
        filtroFacturas.Add(filtroClaves)
        filtroFacturas.Add(FiltroIDFactura)

        dt = engine.Filter(sql, filtroFacturas)
        ' The table is renamed FacturaCompraCabecera, the same name given to the detached tables
        ' elsewhere, before its changes are passed to UpdateTable.
        dt.TableName = "FacturaCompraCabecera"
        Dim filtroAux As Filter = ProcessServer.ExecuteTask(Of Object, Filter)(AddressOf SIIGeneral.GetFiltroActualizacionesMasivas, Nothing, services)

        Dim filtroSelect As String
        ' When there is no extra filter, filtroSelect stays Nothing and DataTable.Select returns
        ' every row.
        If Not filtroAux Is Nothing AndAlso filtroAux.Count > 0 Then filtroSelect = filtroAux.Compose(New AdoFilterComposer)
        For Each row As DataRow In dt.Select(filtroSelect)
            Dim IDFactura As Integer = CInt(row!IDFactura)

            If IDFacturaAnt <> IDFactura Then

                ' A missing identity document type is taken from the supplier's
                ' TipoDocIdentidadProveedor column.
                If Nz(row!TipoDocIdentidad, -1) = -1 Then row!TipoDocIdentidad = row!TipoDocIdentidadProveedor

                ' Keys are derived only when the main key is empty; an existing main key leaves
                ' all three key columns untouched.
                If Length(row!IDClaveRegimenEspecial) = 0 Then

                    ' Null import flags count as False and a null ClaveOperacion as -1 when
                    ' building the request.
                    Dim ClaveREAYOT As DataGetClavesRegimenEspecial = New DataGetClavesRegimenEspecial(IDFactura, CBool(Nz(row!Importacion, False)), CBool(Nz(row!DUARecibido, False)), CInt(Nz(row!ClaveOperacion, -1)))
                    Dim ClaveREAYOTCompras As DataGetClavesRegimenEspecialResult = ProcessServer.ExecuteTask(Of DataGetClavesRegimenEspecial, DataGetClavesRegimenEspecialResult)(AddressOf GetClavesRegimenEspecial, ClaveREAYOT, services)
                    ' The main key and each additional key returned with it are stored.
                    If Length(row!IDClaveRegimenEspecial) = 0 AndAlso Length(ClaveREAYOTCompras.ClaveRegimenEspecialOTrascendencia) > 0 Then
                        row!IDClaveRegimenEspecial = ClaveREAYOTCompras.ClaveRegimenEspecialOTrascendencia
                    End If
                    If Length(ClaveREAYOTCompras.ClaveRegimenEspecialOTrascendenciaAdicional1) > 0 Then
                        row!IDClaveRegimenEspecial1 = ClaveREAYOTCompras.ClaveRegimenEspecialOTrascendenciaAdicional1
                    End If
                    If Length(ClaveREAYOTCompras.ClaveRegimenEspecialOTrascendenciaAdicional2) > 0 Then row!IDClaveRegimenEspecial2 = ClaveREAYOTCompras.ClaveRegimenEspecialOTrascendenciaAdicional2
                End If

                ' Runs after the regime keys are filled, so the REAGYP test below sees a main key
                ' set earlier in this same pass.
                If Length(row!IDClaveTipoFactura) = 0 Then
                    Dim tf As SIIGeneral.DataGetClaveTipoFactura = New SIIGeneral.DataGetClaveTipoFactura(Circuito.Compras, IDFactura, CInt(Nz(row!ClaveOperacion, -1)), CInt(Nz(row!IDFacturaRectificada, 0)), CBool(Nz(row!Importacion, False)), CBool(Nz(row!DUARecibido, False)))
                    ' SoloDUA overrides the row's flags and makes the invoice-type lookup treat it
                    ' as an import with DUA received.
                    If CBool(Nz(row!SoloDUA, False)) Then
                        tf.Importacion = True
                        tf.DUARecibido = True
                    End If

                    Dim IDClaveREoTBusqueda As String = "02"
                    ' REAGYP is True when the main key equals "02", for example just after
                    ' GetClavesRegimenEspecial returned "02" for an AGP invoice.
                    tf.REAGYP = (row!IDClaveRegimenEspecial = IDClaveREoTBusqueda)

                    Dim TipoFactura As String = ProcessServer.ExecuteTask(Of SIIGeneral.DataGetClaveTipoFactura, String)(AddressOf SIIGeneral.GetClaveTipoFactura, tf, services)

                    ' An empty result from GetClaveTipoFactura leaves IDClaveTipoFactura null, so
                    ' the row is picked up again on the next run.
                    If Length(TipoFactura) > 0 Then row!IDClaveTipoFactura = TipoFactura
                End If
            End If

            ' Updated for every row, including rows skipped as repeats, so only adjacent repeats
            ' are skipped.
            IDFacturaAnt = IDFactura
        Next

        ' GetChanges passes only the rows modified in the loop to UpdateTable.
        BusinessHelper.UpdateTable(dt.GetChanges)
    End Sub

    ''' <summary>
    ''' Returns Nothing for IDFactura &lt;= 0. Otherwise it picks keys in priority order: import
    ''' without DUA "13"; AGP or ClaveOperacion 23 "02"; IGIC "08"; Intracomunitaria "09"; otherwise
    ''' Grupo "06" or IVACaja "07", then "12" for leases in the first free slot. When no key has
    ''' been set, the result is "01". IVACaja alone gives "07" plus additional "01"; IVACaja with a
    ''' lease gives "07" plus "12".
    ''' </summary>
    <Task()> Public Shared Function GetClavesRegimenEspecial(ByVal data As DataGetClavesRegimenEspecial, ByVal services As ServiceProvider) As DataGetClavesRegimenEspecialResult
        If data.IDFactura <= 0 Then Exit Function
        Dim Result As New DataGetClavesRegimenEspecialResult

        Result.IDFactura = data.IDFactura

        Dim Tipo01 As String = "01"
        Dim Tipo02 As String = "02"

        Dim Tipo06 As String = "06"
        Dim Tipo07 As String = "07"
        Dim Tipo08 As String = "08"
        Dim Tipo09 As String = "09"

        Dim Tipo12 As String = "12"
        Dim Tipo13 As String = "13"

        ' Obtener las claves REAyOT en las cabeceras de las facturas
        Dim dt As DataTable = New DataEngine().Filter(FRAS_RECIBIDAS_VIEWS.ClavesRegimenEspecial, New FilterItem("IDFactura", Result.IDFactura))
        If dt.Rows.Count > 0 Then
            ' Comprobar la clave en el siguiente orden

            ' Nota: Si entra por DUA (Importación) no tendremos desglose
            If data.Importacion AndAlso Not data.DUARecibido Then
                ' An import whose DUA is not yet received returns "13" at once; no other rule is
                ' evaluated.
                If Length(Result.ClaveRegimenEspecialOTrascendencia) = 0 Then Result.ClaveRegimenEspecialOTrascendencia = Tipo13
                Return Result
            End If

            ' Buscar el 02 (AGP)
            If Nz(dt.Rows(0)("AGP"), 0) = 1 OrElse data.ClaveOperacion = 23 Then
                If Length(Result.ClaveRegimenEspecialOTrascendencia) = 0 Then Result.ClaveRegimenEspecialOTrascendencia = Tipo02
                Return Result
            End If

            ' IGIC and Intracomunitaria each return immediately, so a lease on such an invoice
            ' gets no "12".
            If CBool(Nz(dt.Rows(0)("IGIC"), False)) Then
                Result.ClaveRegimenEspecialOTrascendencia = Tipo08
                Return Result
            End If

            If Nz(dt.Rows(0)("Intracomunitaria"), 0) = 1 Then
                Result.ClaveRegimenEspecialOTrascendencia = Tipo09
                Return Result
            End If

            ' Grupo is assigned unconditionally, while IVACaja only fills an empty key, so an
            ' invoice with both gets "06".
            If CBool(Nz(dt.Rows(0)("Grupo"), False)) Then Result.ClaveRegimenEspecialOTrascendencia = Tipo06

            If CBool(Nz(dt.Rows(0)("IVACaja"), False)) Then
                If Length(Result.ClaveRegimenEspecialOTrascendencia) = 0 Then Result.ClaveRegimenEspecialOTrascendencia = Tipo07
            End If

            ' Facturas con objeto de arrendamiento
            If Nz(dt.Rows(0)("Arrendamiento"), 0) >= 1 OrElse data.ClaveOperacion = 17 Then
                If Length(Result.ClaveRegimenEspecialOTrascendencia) = 0 Then
                    Result.ClaveRegimenEspecialOTrascendencia = Tipo12
                ElseIf Length(Result.ClaveRegimenEspecialOTrascendenciaAdicional1) = 0 Then
                    Result.ClaveRegimenEspecialOTrascendenciaAdicional1 = Tipo12
                ElseIf Length(Result.ClaveRegimenEspecialOTrascendenciaAdicional2) = 0 Then
                    Result.ClaveRegimenEspecialOTrascendenciaAdicional2 = Tipo12
                End If
            End If

            ' Runs after the lease rule, so "07" gets "01" as Adicional1 only when no lease took
            ' that slot.
            If Length(Result.ClaveRegimenEspecialOTrascendencia) > 0 AndAlso _
                Result.ClaveRegimenEspecialOTrascendencia = Tipo07 AndAlso _
                Length(Result.ClaveRegimenEspecialOTrascendenciaAdicional1) = 0 Then
                Result.ClaveRegimenEspecialOTrascendenciaAdicional1 = Tipo01
            End If

        End If

        ' The fallback also covers invoices whose only flags were unset, e.g. no AGP, IGIC, Grupo,
        ' IVACaja or lease: the main key becomes "01".
        If Length(Result.ClaveRegimenEspecialOTrascendencia) = 0 Then Result.ClaveRegimenEspecialOTrascendencia = Tipo01

        Return Result

    End Function

    ''' <summary>
    ''' Carries the header values GetClavesRegimenEspecial needs; ActualizarClavesRegimenEspecial
    ''' builds it from a purchase header row.
    ''' </summary>
    <Serializable()> _
    Public Class DataGetClavesRegimenEspecial
        Public IDFactura As Integer

        Public Importacion As Boolean
        Public DUARecibido As Boolean
        ''' <summary>
        ''' ActualizarClavesRegimenEspecial passes -1 when the header has no ClaveOperacion, which
        ''' matches neither 17 nor 23.
        ''' </summary>
        Public ClaveOperacion As Integer

        Public Sub New(ByVal IDFactura As Integer, _
                       ByVal Importacion As Boolean, _
                       ByVal DUARecibido As Boolean, _
                       ByVal ClaveOperacion As Integer)
            Me.IDFactura = IDFactura
            Me.Importacion = Importacion
            Me.DUARecibido = DUARecibido
            Me.ClaveOperacion = ClaveOperacion
        End Sub
    End Class

    ''' <summary>
    ''' Holds the chosen keys as text codes such as "01" or "12"; an additional key that is empty is
    ''' not written to the header.
    ''' </summary>
    <Serializable()> _
    Public Class DataGetClavesRegimenEspecialResult
        Public IDFactura As Integer

        Public ClaveRegimenEspecialOTrascendencia As String
        Public ClaveRegimenEspecialOTrascendenciaAdicional1 As String
        Public ClaveRegimenEspecialOTrascendenciaAdicional2 As String
    End Class

#End Region

End Class
