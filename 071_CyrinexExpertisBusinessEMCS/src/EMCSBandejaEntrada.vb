' Manages rows of the tbEMCSBandejaEntrada entity, each tracking one request sent to an EMCS web
' service and the answer file that comes back. New rows get a Guid key and, when saved, a Tipo
' taken from the file name in TipoRespuesta. The Preparar* tasks select rows by ID list, state and
' Tipo, write an outgoing request file through EMCSGeneral.GrabarFichero, mark each row as sent
' and return what the caller needs to contact the matching service. The TratarResultado* tasks and
' ProcesarFicheroXML pass an answer on to the per-message class for its type, and
' CerrarSolicitudes finally marks rows as Cerrado. Option Compare Text makes the string
' comparisons in this file case-insensitive, including the file-name Select Case blocks.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.EMCS.ListaDec
Imports Cyrinex.Expertis.Business.EMCS.IE103Rc_CambioDest_Inter
Imports Cyrinex.Expertis.Business.EMCS.IE101Rc_DAA_Inter
Imports Cyrinex.Expertis.Business.EMCS.IE118Rc_CertRecep_Inter
Imports Cyrinex.Expertis.Business.EMCS.IE110Rc_Cancel_Inter
Imports Cyrinex.Expertis.Business.EMCS.IE801Rc_DAA_Intra
Imports Cyrinex.Expertis.Business.EMCS.IE818Rc_CertRecep_Intra
Imports Cyrinex.Expertis.Business.EMCS.IE810Rc_Cancel_Intra
Imports Cyrinex.Expertis.Business.EMCS.IE803Rc_CambioDestinatario_Intra
Imports Cyrinex.Expertis.Business.EMCS.IE813Rc_CambioLugarEntrega_Intra
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio

Public Class EMCSBandejaEntrada
	Inherits BusinessHelper

    ''' <summary>
    ''' Entity name given to the BusinessHelper base constructor, so every instance of this class is
    ''' bound to tbEMCSBandejaEntrada.
    ''' </summary>
    Const cnEntidad As String = "tbEMCSBandejaEntrada"

    ''' <summary>
    ''' The Shared tasks below create instances this way only to call Filter and Update on this
    ''' entity.
    ''' </summary>
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
#Region " addnew "
    ''' <summary>
    ''' The key task is added after the base tasks, so it runs on each row when a new record is
    ''' started.
    ''' </summary>
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        'Add your own tasks
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    ''' <summary>
    ''' Gives a new row its Guid key. Only rows in Added state are touched, and only when
    ''' IDEMCSBandejaEntrada is DBNull or Guid.Empty, so a key the caller already set is kept. The
    ''' task is registered for both addnew and update, so rows inserted straight through Update also
    ''' get a key.
    ''' </summary>
    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            ' Both empty forms count as missing: a DBNull column and a column holding Guid.Empty
            ' both get a fresh Guid.NewGuid value.
            If IsDBNull(data("IDEMCSBandejaEntrada")) OrElse data("IDEMCSBandejaEntrada").Equals(Guid.Empty) Then
                data("IDEMCSBandejaEntrada") = Guid.NewGuid
            End If
        End If
    End Sub
#End Region

#Region " update "

    ''' <summary>
    ''' AsignarClavePrimaria is registered again here because Update can receive Added rows that
    ''' never went through the addnew process.
    ''' </summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        'Add your own tasks
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
        ' Runs after the key task. It only classifies Added rows, so rows that are only edited
        ' keep the Tipo they already have.
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarTipoServicio)
    End Sub

    ''' <summary>
    ''' Sets Tipo on a new row from the name of the answer file in TipoRespuesta. Nothing happens
    ''' unless the row is Added and both Clave and TipoRespuesta are non-empty. Without Clave a row
    ''' could not be selected by the Preparar* filters anyway, since they require a non-null Clave.
    ''' </summary>
    <Task()> Public Shared Sub AsignarTipoServicio(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("Clave")) > 0 AndAlso Length(data("TipoRespuesta")) > 0 Then
                ' GetFileName drops any directory part. For example, a TipoRespuesta of
                ' C:\Resp\abcdefghXYZ.xml gives abcdefghXYZ.xml, whose first 8 characters,
                ' abcdefgh, are then compared.
                Dim strFile As String = IO.Path.GetFileName(data("TipoRespuesta"))
                ' Only the first 8 characters of the file name and of each configured name are
                ' compared. Any file that shares that prefix with a configured name is classified
                ' as that type, even if the rest differs. The whole-name match is made later, in
                ' ProcesarFicheroXMLAEAT.
                Dim intLength As Integer = 8
                ' Cases are tested from top to bottom and the first match wins. If two configured
                ' names shared the same 8-character prefix, the earlier case would decide Tipo.
                ' With Option Compare Text, upper and lower case are treated alike.
                Select Case Left(strFile, intLength)
                    Case Left(EMCSSettings.Ie118RcVX_WSDL(), intLength)
                        data("Tipo") = enumEMCSTipoMensajeBandejaEntrada.RecogidaCertificadoRecepcionInterno
                    Case Left(EMCSSettings.Ie818RcVX_WSDL(), intLength)
                        data("Tipo") = enumEMCSTipoMensajeBandejaEntrada.RecogidaCertificadoRecepcionIntracomunitario

                    Case Left(EMCSSettings.Ie101RcVX_WSDL(), intLength)
                        data("Tipo") = enumEMCSTipoMensajeBandejaEntrada.RecogidaDAAInterno
                    Case Left(EMCSSettings.Ie801RcVX_WSDL(), intLength)
                        data("Tipo") = enumEMCSTipoMensajeBandejaEntrada.RecogidaDAAIntracomunitario

                    Case Left(EMCSSettings.Ie110RcVX_WSDL(), intLength)
                        data("Tipo") = enumEMCSTipoMensajeBandejaEntrada.RecogidaCancelacionDAAInterno
                    Case Left(EMCSSettings.Ie810RcVX_WSDL(), intLength)
                        data("Tipo") = enumEMCSTipoMensajeBandejaEntrada.RecogidaCancelacionDAAIntracomunitario

                    Case Left(EMCSSettings.Ie103RcVX_WSDL(), intLength)
                        data("Tipo") = enumEMCSTipoMensajeBandejaEntrada.RecogidaCambioDestinoDAAInterno
                    Case Left(EMCSSettings.Ie803RcVX_WSDL(), intLength)
                        data("Tipo") = enumEMCSTipoMensajeBandejaEntrada.RecogidaCambioDestinatarioDAAIntracomunitario
                    Case Left(EMCSSettings.Ie813RcVX_WSDL(), intLength)
                        data("Tipo") = enumEMCSTipoMensajeBandejaEntrada.RecogidaCambioLugarEntregaDAAIntracomunitario

                End Select

                ' Fallback when no prefix matched and Tipo was still empty: the row is marked
                ' Indefinido. No Preparar* filter asks for that type, so such a row is never sent
                ' from those tasks.
                If Length(data("Tipo")) = 0 Then data("Tipo") = enumEMCSTipoMensajeBandejaEntrada.Indefinido

            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Reprocesses received answer files for a list of row IDs. Only rows in state RecibidoDeAEAT
    ''' are loaded. Each distinct ID and TipoRespuesta pair is passed to ProcesarFicheroXMLAEAT,
    ''' which appends failures to the LogProcess it gets from services. Returns Nothing when data or
    ''' its ID list is Nothing or empty; otherwise returns the LogProcess from services, even if the
    ''' filter matched no row.
    ''' </summary>
    <Task()> Public Shared Function ProcesarFicheroXML(ByVal data As DataProcesarFicheroXML, ByVal services As ServiceProvider) As LogProcess
        If Not data Is Nothing AndAlso Not data.IDEMCSBandejaEntrada Is Nothing AndAlso data.IDEMCSBandejaEntrada.Count > 0 Then
            ' The array's upper bound is Count - 1, so it holds exactly Count items: three IDs
            ' give indices 0 to 2. The Guids are copied into an Object array so the list can be
            ' handed to InListFilterItem as its values.
            Dim vInParams(data.IDEMCSBandejaEntrada.Count - 1) As Object
            data.IDEMCSBandejaEntrada.ToArray.CopyTo(vInParams, 0)
            Dim fBandejaEntrada As New Filter
            fBandejaEntrada.Add(New InListFilterItem("IDEMCSBandejaEntrada", vInParams, FilterType.List))
            fBandejaEntrada.Add(New FilterItem("EstadoSolicitud ", enumEMCSEstadoSolicitud.RecibidoDeAEAT))
            ' The method is Shared, so a throwaway instance is created just to run the filter
            ' against this entity.
            Dim dtBandejaEntrada As DataTable = New EMCSBandejaEntrada().Filter(fBandejaEntrada)
            If Not dtBandejaEntrada Is Nothing AndAlso dtBandejaEntrada.Rows.Count() > 0 Then
                ' The grouping key is an anonymous type whose fields are both Key, so two rows
                ' fall into the same group only when the ID and TipoRespuesta are both equal. Each
                ' group leads to a single processing call, so duplicated pairs are handled once.
                ' Field(Of Guid) throws on a null ID, while Field(Of String) yields Nothing for a
                ' null TipoRespuesta, which ProcesarFicheroXMLAEAT then skips.
                Dim lstBandejaEntrada = From entRow In dtBandejaEntrada _
                                        Group entRow By G = New With {Key .IDEMCSBandejaEntrada = entRow.Field(Of Guid)("IDEMCSBandejaEntrada"), _
                                                                      Key .TipoRespuesta = entRow.Field(Of String)("TipoRespuesta")} _
                                        Into Group
                For Each GrupoPrincipal In lstBandejaEntrada
                    ' Every group runs through ProcessServer with the same services, so all of
                    ' them log into whatever LogProcess that provider returns.
                    Dim data2 As New DataProcesarFicheroXMLAEAT(GrupoPrincipal.G.IDEMCSBandejaEntrada, GrupoPrincipal.G.TipoRespuesta)
                    ProcessServer.ExecuteTask(Of DataProcesarFicheroXMLAEAT)(AddressOf ProcesarFicheroXMLAEAT, data2, services)
                Next
            End If
            ' Reached whenever the ID list was non-empty, so the caller gets a log object whether
            ' or not any row matched.
            Return services.GetService(Of LogProcess)()
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Sends one received file to the processor for its message type. Unlike AsignarTipoServicio,
    ''' the whole file name must equal a configured name, ignoring case. A name that matches no case
    ''' is ignored and nothing is logged. Any exception from the processing task is caught and added
    ''' to the log's Errors array, so one bad file does not stop the loop in ProcesarFicheroXML.
    ''' </summary>
    <Task()> Public Shared Sub ProcesarFicheroXMLAEAT(ByVal data As DataProcesarFicheroXMLAEAT, ByVal services As ServiceProvider)
        ' An empty TipoRespuesta leaves no file name to match, so the row is skipped without an
        ' error entry.
        If Length(data.TipoRespuesta) > 0 Then
            Dim strFile As String
            Try
                ' The directory part is dropped here too, so TipoRespuesta may hold either a full
                ' path or a bare file name.
                strFile = IO.Path.GetFileName(data.TipoRespuesta)
                Select Case strFile
                    Case EMCSSettings.Ie118RcVX_WSDL()
                        ProcessServer.ExecuteTask(Of System.Guid)(AddressOf EMCSIE118RcVX_CertRecep_Inter.ProcesarXMLFicheroAEAT_IE118Rc, data.IDEMCSBandejaEntrada, services)

                    Case EMCSSettings.Ie818RcVX_WSDL()
                        ProcessServer.ExecuteTask(Of System.Guid)(AddressOf EMCSIE818RcVX_CertRecep_Intra.ProcesarXMLFicheroAEAT_IE818Rc, data.IDEMCSBandejaEntrada, services)

                    Case EMCSSettings.Ie101RcVX_WSDL()
                        ProcessServer.ExecuteTask(Of System.Guid)(AddressOf EMCSIE101RcVX_DAA_Inter.ProcesarXMLFicheroAEAT_IE101Rc, data.IDEMCSBandejaEntrada, services)

                    Case EMCSSettings.Ie801RcVX_WSDL()
                        ProcessServer.ExecuteTask(Of System.Guid)(AddressOf EMCSIE801RcVX_DAA_Intra.ProcesarXMLFicheroAEAT_IE801Rc, data.IDEMCSBandejaEntrada, services)

                    Case EMCSSettings.Ie110RcVX_WSDL()
                        ProcessServer.ExecuteTask(Of System.Guid)(AddressOf EMCSIE110RcVX_Cancel_Inter.ProcesarXMLFicheroAEAT_IE110Rc, data.IDEMCSBandejaEntrada, services)

                    Case EMCSSettings.Ie810RcVX_WSDL()
                        ProcessServer.ExecuteTask(Of System.Guid)(AddressOf EMCSIE810RcVX_Cancel_Intra.ProcesarXMLFicheroAEAT_IE810Rc, data.IDEMCSBandejaEntrada, services)

                    Case EMCSSettings.Ie103RcVX_WSDL()
                        ProcessServer.ExecuteTask(Of System.Guid)(AddressOf EMCSIE103RcVX_CambioDest_Inter.ProcesarXMLFicheroAEAT_IE103Rc, data.IDEMCSBandejaEntrada, services)

                    Case EMCSSettings.Ie803RcVX_WSDL()
                        ProcessServer.ExecuteTask(Of System.Guid)(AddressOf EMCSIE803RcVX_CambioDestinatario_Intra.ProcesarXMLFicheroAEAT_IE803Rc, data.IDEMCSBandejaEntrada, services)

                    Case EMCSSettings.Ie813RcVX_WSDL()
                        ProcessServer.ExecuteTask(Of System.Guid)(AddressOf EMCSIE813RcVX_CambioLugarEntrega_Intra.ProcesarXMLFicheroAEAT_IE813Rc, data.IDEMCSBandejaEntrada, services)

                End Select
            Catch ex As Exception
                ' Each error entry carries the exception message. When the file name was already
                ' worked out, it also carries that name as Elements, so the log shows which file
                ' failed.
                Dim log As LogProcess = services.GetService(Of LogProcess)()
                Dim [class] As New ClassErrors
                [class].MessageError = ex.Message
                If Length(strFile) > 0 Then [class].Elements = strFile
                ' Grows Errors by one and keeps the existing entries. With 2 errors, ReDim
                ' Preserve to upper bound 2 gives 3 slots, and the new entry goes at index 2,
                ' which is Count - 1 after the resize.
                ReDim Preserve log.Errors(log.Errors.Count)
                log.Errors(log.Errors.Count - 1) = [class]
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Builds the request for the list of pending messages. Company data is loaded without logos
    ''' and checked by EMCSGeneral.ValidarDatosEmpresa. If the check fails, the function reaches its
    ''' end without a Return and so yields Nothing. Otherwise the request is written to file and
    ''' returned together with the service URL, the path of the written file and the message
    ''' identifier.
    ''' </summary>
    <Task()> Public Shared Function GetDataPeticionListaMensajes(ByVal data As Object, ByVal services As ServiceProvider) As DataGetDataPeticionListaMensajesResult
        'Obtenemos los datos de la empresa
        Dim dtDatosEmpresa As DataTable = ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf DatosEmpresa.FilterSinLogos, Nothing, services)
        ' Rows(0) is read only after ValidarDatosEmpresa accepts the table. A rejected table
        ' leaves no file written and nothing built.
        If ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf EMCSGeneral.ValidarDatosEmpresa, dtDatosEmpresa, services) Then
            'Obtenemos el objeto de petición de lista
            Dim datEnt As New ListaDecV4Ent
            datEnt.declarante = New declaranteType
            ' Cif and DescEmpresa from the first company row become the declarant's NIF and name
            ' in the request.
            datEnt.declarante.NifDeclarante = dtDatosEmpresa.Rows(0)("Cif")
            datEnt.declarante.NombreDeclarante = dtDatosEmpresa.Rows(0)("DescEmpresa")
            ' The file is written with type PeticionLista. GrabarFichero returns the processed
            ' file path and message identifier that go into the result below.
            Dim dataGrabarFichero As New EMCSGeneral.DataGrabarFichero(datEnt, enumEMCSGrabarAduanetTipoFichero.PeticionLista, False, "", False)
            Dim grabarFichero As EMCSGeneral.DataGrabarFicheroResult = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, dataGrabarFichero, services)
            ' The URL comes from EMCSListaDevVX.GetUrlService and is not part of the written file;
            ' it is only passed back to the caller in the result.
            Dim strUrlService As String = ProcessServer.ExecuteTask(Of Object, String)(AddressOf EMCSListaDevVX.GetUrlService, Nothing, services)
            Dim obre As New DataGetDataPeticionListaMensajesResult(datEnt, strUrlService, grabarFichero.RutaFicheroProcesado, grabarFichero.MessageIdentifier)
            Return obre
        End If
    End Function

    ''' <summary>
    ''' Wraps the declarations, the origin row ID and the sent-file path, unchanged, into
    ''' EMCSListaDevVX's own data class. It then runs EMCSListaDevVX.TratarListaPendientes and
    ''' returns the LogProcess that services supplied before the call.
    ''' </summary>
    <Task()> Public Shared Function TratarListaPendientes(ByVal data As DataTratarListaPendientes, ByVal services As ServiceProvider) As LogProcess
        Dim log As LogProcess = services.GetService(Of LogProcess)()
        ' The field order of the two data classes differs only in type: declarations, origin ID,
        ' path. Each field is copied one to one.
        Dim datTratarListaPendientes As New EMCSListaDevVX.DataTratarListaPendientes(data.Declaraciones, data.IDEMCSBandejaEntradaOrigen, data.RutaFicheroEnvio)
        ProcessServer.ExecuteTask(Of EMCSListaDevVX.DataTratarListaPendientes)(AddressOf EMCSListaDevVX.TratarListaPendientes, datTratarListaPendientes, services)
        Return log
    End Function

    ''' <summary>
    ''' Prepares requests to collect DAAs. It selects rows whose ID is in the list, whose Clave is
    ''' not null, whose state is PendienteEnviarExpertis or EnviadaPeticionExpertis, and whose Tipo
    ''' is internal or intracommunity DAA. For each row it builds a request holding only the Clave,
    ''' writes it to file and marks the row as sent. All rows are saved with one Update after the
    ''' loop. Returns Nothing for a Nothing or empty list, or when no row matches.
    ''' </summary>
    <Task()> Public Shared Function PrepararRecogidaDAAs(ByVal IDEMCSBandejaEntrada As List(Of Guid), ByVal services As ServiceProvider) As List(Of DataRecogidaDAAsResult)
        If Not IDEMCSBandejaEntrada Is Nothing AndAlso IDEMCSBandejaEntrada.Count <> 0 Then
            'Obtenemos las solicitudes de DAAs pendientes de envio
            Dim vInParams(IDEMCSBandejaEntrada.Count - 1) As Object
            ' Same Guid-to-Object copy as in ProcesarFicheroXML: the array holds exactly Count
            ' items for InListFilterItem.
            IDEMCSBandejaEntrada.ToArray.CopyTo(vInParams, 0)
            Dim objBandeja As New EMCSBandejaEntrada
            Dim fBandejaEntrada As New Filter
            fBandejaEntrada.Add(New InListFilterItem("IDEMCSBandejaEntrada", vInParams, FilterType.List))
            ' Passing False makes the item require a non-null Clave, since that value is copied
            ' into every request built below.
            fBandejaEntrada.Add(New IsNullFilterItem("Clave", False))
            Dim fEstado As New Filter(FilterUnionOperator.Or)
            fEstado.Add("EstadoSolicitud", enumEMCSEstadoSolicitud.PendienteEnviarExpertis)
            ' The two state items sit in their own Or group, which is added to the outer filter as
            ' one condition. A row therefore passes with either state, and rows already marked as
            ' sent can be prepared again, with a new file written.
            fEstado.Add("EstadoSolicitud", enumEMCSEstadoSolicitud.EnviadaPeticionExpertis)
            fBandejaEntrada.Add(fEstado)

            ' Same pattern for Tipo: any one of the listed types is enough, but it must hold
            ' together with the ID, Clave and state conditions.
            Dim fTipo As New Filter(FilterUnionOperator.Or)
            fTipo.Add("Tipo", enumEMCSTipoMensajeBandejaEntrada.RecogidaDAAInterno)
            fTipo.Add("Tipo", enumEMCSTipoMensajeBandejaEntrada.RecogidaDAAIntracomunitario)
            fBandejaEntrada.Add(fTipo)

            Dim dtBandejaEntrada As DataTable
            dtBandejaEntrada = objBandeja.Filter(fBandejaEntrada)

            ' The code reads Rows.Count directly, so it relies on Filter returning a table, even
            ' an empty one.
            If dtBandejaEntrada.Rows.Count > 0 Then
                ' result stays Nothing until the first row is handled. This block only runs when
                ' there is at least one row, so from here a filled list is returned.
                Dim result As List(Of DataRecogidaDAAsResult) = Nothing
                'Obtenemos la información a enviar para cada solicitud
                For Each foundRow As DataRow In dtBandejaEntrada.Rows
                    Dim obre As New DataRecogidaDAAsResult
                    obre.IDBandejaEntrada = foundRow("IDEMCSBandejaEntrada")
                    Dim grabarFichero As EMCSGeneral.DataGrabarFicheroResult = Nothing
                    ' Tipo decides the service URL, the request type and the file type. The filter
                    ' admits only these two types, so one case matches, and exactly one of
                    ' EntradaInterno or EntradaIntraComunitario is filled for each row.
                    Select Case foundRow("Tipo")
                        Case enumEMCSTipoMensajeBandejaEntrada.RecogidaDAAInterno
                            obre.UrlService = ProcessServer.ExecuteTask(Of Object, String)(AddressOf EMCSIE101RcVX_DAA_Inter.GetUrlService, Nothing, services)
                            Dim entRecogidaDAAInterno As New IE101Rc_DAA_Inter.DetalleV4Ent
                            entRecogidaDAAInterno.clave = foundRow("Clave")
                            Dim dataGrabarFichero As New EMCSGeneral.DataGrabarFichero(entRecogidaDAAInterno, enumEMCSGrabarAduanetTipoFichero.RecogidaDAAInterno, False, "", False)
                            grabarFichero = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, dataGrabarFichero, services)
                            obre.EntradaInterno = entRecogidaDAAInterno
                        Case enumEMCSTipoMensajeBandejaEntrada.RecogidaDAAIntracomunitario
                            obre.UrlService = ProcessServer.ExecuteTask(Of Object, String)(AddressOf EMCSIE801RcVX_DAA_Intra.GetUrlService, Nothing, services)
                            Dim entRecogidaDAAIntra As New IE801Rc_DAA_Intra.DetalleV4Ent
                            entRecogidaDAAIntra.clave = foundRow("Clave")
                            Dim dataGrabarFichero As New EMCSGeneral.DataGrabarFichero(entRecogidaDAAIntra, enumEMCSGrabarAduanetTipoFichero.RecogidaDAAIntra, False, "", False)
                            grabarFichero = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, dataGrabarFichero, services)
                            obre.EntradaIntraComunitario = entRecogidaDAAIntra
                    End Select
                    'Actualizamos los datos tras el envio
                    If Not grabarFichero Is Nothing Then
                        foundRow("EstadoSolicitud") = enumEMCSEstadoSolicitud.EnviadaPeticionExpertis
                        foundRow("FicheroEnvioProcesado") = grabarFichero.RutaFicheroProcesado
                        foundRow("MessageIdentifierExpertis") = grabarFichero.MessageIdentifier
                    End If
                    'Añadimos la respuesta
                    If result Is Nothing Then result = New List(Of DataRecogidaDAAsResult)
                    result.Add(obre)
                Next
                ' One Update after the loop saves the changed state of every row at once. An
                ' exception in any GrabarFichero call ends the method before this line, so none of
                ' the row changes are saved, even for files already written.
                objBandeja.Update(dtBandejaEntrada)
                Return result
            End If
        End If

    End Function

#Region " RecepcionDAAs "

    ''' <summary>
    ''' Hands the internal DAA answer for one row to
    ''' EMCSIE101RcVX_DAA_Inter.TratarFicheroAEAT_IE101Rc, together with the row ID and a True flag.
    ''' When the answer is Nothing, nothing is done and the function returns Nothing instead of the
    ''' log.
    ''' </summary>
    <Task()> Public Shared Function TratarResultadoIE101Rc(ByVal data As DataTratarResultadoIE101Rc, ByVal services As ServiceProvider) As LogProcess
        If Not data.IE101Rc Is Nothing Then
            Dim log As LogProcess = services.GetService(Of LogProcess)()
            Dim tratarResultado As New EMCSIE101RcVX_DAA_Inter.DataTratarFicheroAEAT_IE101Rc(data.IDBandejaEntrada, data.IE101Rc, True)
            ProcessServer.ExecuteTask(Of EMCSIE101RcVX_DAA_Inter.DataTratarFicheroAEAT_IE101Rc)(AddressOf EMCSIE101RcVX_DAA_Inter.TratarFicheroAEAT_IE101Rc, tratarResultado, services)
            Return log
        End If
    End Function

    ''' <summary>
    ''' The intracommunity counterpart of TratarResultadoIE101Rc: the CD801AType answer goes to
    ''' EMCSIE801RcVX_DAA_Intra with the row ID. It returns Nothing when no answer is supplied, and
    ''' otherwise the log from services.
    ''' </summary>
    <Task()> Public Shared Function TratarResultadoIE801Rc(ByVal data As DataTratarResultadoIE801Rc, ByVal services As ServiceProvider) As LogProcess
        If Not data.IE801Rc Is Nothing Then
            Dim log As LogProcess = services.GetService(Of LogProcess)()
            Dim tratarResultado As New EMCSIE801RcVX_DAA_Intra.DataTratarFicheroAEAT_IE801Rc(data.IDBandejaEntrada, data.IE801Rc, True)
            ProcessServer.ExecuteTask(Of EMCSIE801RcVX_DAA_Intra.DataTratarFicheroAEAT_IE801Rc)(AddressOf EMCSIE801RcVX_DAA_Intra.TratarFicheroAEAT_IE801Rc, tratarResultado, services)
            Return log
        End If
    End Function

#End Region

#Region " CancelacionDAAs "

    ''' <summary>
    ''' Same selection, file writing and single-Update pattern as PrepararRecogidaDAAs, limited to
    ''' the two cancellation types. The internal case uses the IE110 service and file type; the
    ''' intracommunity case uses IE810. Returns Nothing for empty input or when no row matches.
    ''' </summary>
    <Task()> Public Shared Function PrepararRecogidaCancelDAAs(ByVal IDEMCSBandejaEntrada As List(Of Guid), ByVal services As ServiceProvider) As List(Of DataRecogidaCancelDAAsResult)
        If Not IDEMCSBandejaEntrada Is Nothing AndAlso IDEMCSBandejaEntrada.Count <> 0 Then
            'Obtenemos las solicitudes de solicitud de cancelación pendientes de envio
            Dim vInParams(IDEMCSBandejaEntrada.Count - 1) As Object
            IDEMCSBandejaEntrada.ToArray.CopyTo(vInParams, 0)
            Dim objBandeja As New EMCSBandejaEntrada
            Dim fBandejaEntrada As New Filter
            fBandejaEntrada.Add(New InListFilterItem("IDEMCSBandejaEntrada", vInParams, FilterType.List))
            ' A non-null Clave is required here as well, because it becomes the only field set in
            ' each cancellation request.
            fBandejaEntrada.Add(New IsNullFilterItem("Clave", False))
            Dim fEstado As New Filter(FilterUnionOperator.Or)
            fEstado.Add("EstadoSolicitud", enumEMCSEstadoSolicitud.PendienteEnviarExpertis)
            ' Rows already marked EnviadaPeticionExpertis are selected again, just as in the DAA
            ' task.
            fEstado.Add("EstadoSolicitud", enumEMCSEstadoSolicitud.EnviadaPeticionExpertis)
            fBandejaEntrada.Add(fEstado)

            Dim fTipo As New Filter(FilterUnionOperator.Or)
            fTipo.Add("Tipo", enumEMCSTipoMensajeBandejaEntrada.RecogidaCancelacionDAAInterno)
            fTipo.Add("Tipo", enumEMCSTipoMensajeBandejaEntrada.RecogidaCancelacionDAAIntracomunitario)
            fBandejaEntrada.Add(fTipo)

            Dim dtBandejaEntrada As DataTable
            dtBandejaEntrada = objBandeja.Filter(fBandejaEntrada)

            ' Reached only with at least one row, so the list returned from this block always
            ' holds one entry for each selected row.
            If dtBandejaEntrada.Rows.Count > 0 Then
                Dim result As List(Of DataRecogidaCancelDAAsResult) = Nothing
                'Obtenemos la información a enviar para cada solicitud
                For Each foundRow As DataRow In dtBandejaEntrada.Rows
                    Dim obre As New DataRecogidaCancelDAAsResult
                    obre.IDBandejaEntrada = foundRow("IDEMCSBandejaEntrada")
                    Dim grabarFichero As EMCSGeneral.DataGrabarFicheroResult = Nothing
                    ' The filter admits only the two cancellation types, so one of these cases
                    ' always sets grabarFichero and the matching Entrada field.
                    Select Case foundRow("Tipo")
                        Case enumEMCSTipoMensajeBandejaEntrada.RecogidaCancelacionDAAInterno
                            obre.UrlService = ProcessServer.ExecuteTask(Of Object, String)(AddressOf EMCSIE110RcVX_Cancel_Inter.GetUrlService, Nothing, services)
                            Dim entRecogidaCancelDAAInterno As New IE110Rc_Cancel_Inter.DetalleV4Ent
                            entRecogidaCancelDAAInterno.clave = foundRow("Clave")
                            Dim dataGrabarFichero As New EMCSGeneral.DataGrabarFichero(entRecogidaCancelDAAInterno, enumEMCSGrabarAduanetTipoFichero.RecogidaCancelDAAInterno, False, "", False)
                            grabarFichero = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, dataGrabarFichero, services)
                            obre.EntradaInterno = entRecogidaCancelDAAInterno
                        Case enumEMCSTipoMensajeBandejaEntrada.RecogidaCancelacionDAAIntracomunitario
                            obre.UrlService = ProcessServer.ExecuteTask(Of Object, String)(AddressOf EMCSIE810RcVX_Cancel_Intra.GetUrlService, Nothing, services)
                            Dim entRecogidaCancelDAAIntra As New IE810Rc_Cancel_Intra.DetalleV4Ent
                            entRecogidaCancelDAAIntra.clave = foundRow("Clave")
                            Dim dataGrabarFichero As New EMCSGeneral.DataGrabarFichero(entRecogidaCancelDAAIntra, enumEMCSGrabarAduanetTipoFichero.RecogidaCancelDAAIntra, False, "", False)
                            grabarFichero = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, dataGrabarFichero, services)
                            obre.EntradaIntraComunitario = entRecogidaCancelDAAIntra
                    End Select
                    'Actualizamos los datos tras el envio
                    If Not grabarFichero Is Nothing Then
                        ' The written file's path and identifier overwrite any values left by an
                        ' earlier preparation of the same row.
                        foundRow("EstadoSolicitud") = enumEMCSEstadoSolicitud.EnviadaPeticionExpertis
                        foundRow("FicheroEnvioProcesado") = grabarFichero.RutaFicheroProcesado
                        foundRow("MessageIdentifierExpertis") = grabarFichero.MessageIdentifier
                    End If
                    'Añadimos la respuesta
                    If result Is Nothing Then result = New List(Of DataRecogidaCancelDAAsResult)
                    result.Add(obre)
                Next
                ' All state changes are saved here in one call; an exception earlier in the loop
                ' skips this save.
                objBandeja.Update(dtBandejaEntrada)
                Return result
            End If
        End If
    End Function

    ''' <summary>
    ''' Passes the internal cancellation answer for one row to
    ''' EMCSIE110RcVX_Cancel_Inter.TratarFicheroAEAT_IE110Rc. Returns Nothing when the answer is
    ''' Nothing, and otherwise the log from services.
    ''' </summary>
    <Task()> Public Shared Function TratarResultadoIE110Rc(ByVal data As DataTratarResultadoIE110Rc, ByVal services As ServiceProvider) As LogProcess
        If Not data.IE110Rc Is Nothing Then
            Dim log As LogProcess = services.GetService(Of LogProcess)()
            Dim tratarResultado As New EMCSIE110RcVX_Cancel_Inter.DataTratarFicheroAEAT_IE110Rc(data.IDBandejaEntrada, data.IE110Rc, True)
            ProcessServer.ExecuteTask(Of EMCSIE110RcVX_Cancel_Inter.DataTratarFicheroAEAT_IE110Rc)(AddressOf EMCSIE110RcVX_Cancel_Inter.TratarFicheroAEAT_IE110Rc, tratarResultado, services)
            Return log
        End If
    End Function

    ''' <summary>
    ''' Intracommunity cancellation counterpart: the CD810AType answer and the row ID go to
    ''' EMCSIE810RcVX_Cancel_Intra. It returns Nothing without an answer.
    ''' </summary>
    <Task()> Public Shared Function TratarResultadoIE810Rc(ByVal data As DataTratarResultadoIE810Rc, ByVal services As ServiceProvider) As LogProcess
        If Not data.IE810Rc Is Nothing Then
            Dim log As LogProcess = services.GetService(Of LogProcess)()
            Dim tratarResultado As New EMCSIE810RcVX_Cancel_Intra.DataTratarFicheroAEAT_IE810Rc(data.IDBandejaEntrada, data.IE810Rc, True)
            ProcessServer.ExecuteTask(Of EMCSIE810RcVX_Cancel_Intra.DataTratarFicheroAEAT_IE810Rc)(AddressOf EMCSIE810RcVX_Cancel_Intra.TratarFicheroAEAT_IE810Rc, tratarResultado, services)
            Return log
        End If
    End Function

#End Region

#Region " CambioDestinoDAAs "

    ''' <summary>
    ''' Prepares change-of-destination requests. It uses the same filter on ID list, non-null Clave
    ''' and the two states as the other Preparar* tasks, but accepts three types. These are the
    ''' internal change of destination (IE103) and the intracommunity changes of consignee (IE803)
    ''' and place of delivery (IE813). Returns Nothing for empty input or when no row matches.
    ''' </summary>
    <Task()> Public Shared Function PrepararRecogidaCambioDestDAAs(ByVal IDEMCSBandejaEntrada As List(Of Guid), ByVal services As ServiceProvider) As List(Of DataRecogidaCambioDestDAAsResult)
        If Not IDEMCSBandejaEntrada Is Nothing AndAlso IDEMCSBandejaEntrada.Count <> 0 Then
            'Obtenemos las solicitudes de cambio de destino pendientes de envio
            Dim vInParams(IDEMCSBandejaEntrada.Count - 1) As Object
            IDEMCSBandejaEntrada.ToArray.CopyTo(vInParams, 0)
            Dim objBandeja As New EMCSBandejaEntrada
            Dim fBandejaEntrada As New Filter
            fBandejaEntrada.Add(New InListFilterItem("IDEMCSBandejaEntrada", vInParams, FilterType.List))
            fBandejaEntrada.Add(New IsNullFilterItem("Clave", False))
            Dim fEstado As New Filter(FilterUnionOperator.Or)
            fEstado.Add("EstadoSolicitud", enumEMCSEstadoSolicitud.PendienteEnviarExpertis)
            fEstado.Add("EstadoSolicitud", enumEMCSEstadoSolicitud.EnviadaPeticionExpertis)
            fBandejaEntrada.Add(fEstado)

            Dim fTipo As New Filter(FilterUnionOperator.Or)
            fTipo.Add("Tipo", enumEMCSTipoMensajeBandejaEntrada.RecogidaCambioDestinoDAAInterno)
            fTipo.Add("Tipo", enumEMCSTipoMensajeBandejaEntrada.RecogidaCambioDestinatarioDAAIntracomunitario)
            ' The third type makes this the only Preparar* task with three cases; each case fills
            ' a different field of the result.
            fTipo.Add("Tipo", enumEMCSTipoMensajeBandejaEntrada.RecogidaCambioLugarEntregaDAAIntracomunitario)
            fBandejaEntrada.Add(fTipo)

            Dim dtBandejaEntrada As DataTable
            dtBandejaEntrada = objBandeja.Filter(fBandejaEntrada)

            If dtBandejaEntrada.Rows.Count > 0 Then
                Dim result As List(Of DataRecogidaCambioDestDAAsResult) = Nothing
                'Obtenemos la información a enviar para cada solicitud
                For Each foundRow As DataRow In dtBandejaEntrada.Rows
                    Dim obre As New DataRecogidaCambioDestDAAsResult
                    obre.IDBandejaEntrada = foundRow("IDEMCSBandejaEntrada")
                    Dim grabarFichero As EMCSGeneral.DataGrabarFicheroResult = Nothing
                    ' Each row fills exactly one of EntradaInterno,
                    ' EntradaIntraComunitarioDestinatario or EntradaIntraComunitarioLugar. The
                    ' caller has to read the one that matches the row's type.
                    Select Case foundRow("Tipo")
                        Case enumEMCSTipoMensajeBandejaEntrada.RecogidaCambioDestinoDAAInterno
                            obre.UrlService = ProcessServer.ExecuteTask(Of Object, String)(AddressOf EMCSIE103RcVX_CambioDest_Inter.GetUrlService, Nothing, services)
                            Dim entRecogidaCambioDestInterno As New IE103Rc_CambioDest_Inter.DetalleV4Ent
                            entRecogidaCambioDestInterno.clave = foundRow("Clave")
                            Dim dataGrabarFichero As New EMCSGeneral.DataGrabarFichero(entRecogidaCambioDestInterno, enumEMCSGrabarAduanetTipoFichero.RecogidaCambioDestinoDAAInterno, False, "", False)
                            grabarFichero = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, dataGrabarFichero, services)
                            obre.EntradaInterno = entRecogidaCambioDestInterno
                        Case enumEMCSTipoMensajeBandejaEntrada.RecogidaCambioDestinatarioDAAIntracomunitario
                            obre.UrlService = ProcessServer.ExecuteTask(Of Object, String)(AddressOf EMCSIE803RcVX_CambioDestinatario_Intra.GetUrlService, Nothing, services)
                            Dim entRecogidaCambioDestinatarioIntra As New IE803Rc_CambioDestinatario_Intra.DetalleV4Ent
                            entRecogidaCambioDestinatarioIntra.clave = foundRow("Clave")
                            Dim dataGrabarFichero As New EMCSGeneral.DataGrabarFichero(entRecogidaCambioDestinatarioIntra, enumEMCSGrabarAduanetTipoFichero.RecogidaCambioDestinatarioDAAIntra, False, "", False)
                            grabarFichero = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, dataGrabarFichero, services)
                            obre.EntradaIntraComunitarioDestinatario = entRecogidaCambioDestinatarioIntra
                        Case enumEMCSTipoMensajeBandejaEntrada.RecogidaCambioLugarEntregaDAAIntracomunitario
                            obre.UrlService = ProcessServer.ExecuteTask(Of Object, String)(AddressOf EMCSIE813RcVX_CambioLugarEntrega_Intra.GetUrlService, Nothing, services)
                            Dim entRecogidaCambioLugarIntra As New IE813Rc_CambioLugarEntrega_Intra.DetalleV4Ent
                            entRecogidaCambioLugarIntra.clave = foundRow("Clave")
                            Dim dataGrabarFichero As New EMCSGeneral.DataGrabarFichero(entRecogidaCambioLugarIntra, enumEMCSGrabarAduanetTipoFichero.RecogidaCambioLugarEntregaDAAIntra, False, "", False)
                            grabarFichero = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, dataGrabarFichero, services)
                            obre.EntradaIntraComunitarioLugar = entRecogidaCambioLugarIntra
                    End Select
                    'Actualizamos los datos tras el envio
                    If Not grabarFichero Is Nothing Then
                        ' Marked as sent only after its file exists; the row is saved by the
                        ' Update after the loop.
                        foundRow("EstadoSolicitud") = enumEMCSEstadoSolicitud.EnviadaPeticionExpertis
                        foundRow("FicheroEnvioProcesado") = grabarFichero.RutaFicheroProcesado
                        foundRow("MessageIdentifierExpertis") = grabarFichero.MessageIdentifier
                    End If
                    'Añadimos la respuesta
                    If result Is Nothing Then result = New List(Of DataRecogidaCambioDestDAAsResult)
                    result.Add(obre)
                Next
                ' A single save for every selected row, reached only when no request file failed
                ' to be written.
                objBandeja.Update(dtBandejaEntrada)
                Return result
            End If
        End If
    End Function

    ''' <summary>
    ''' Passes the internal change-of-destination answer to
    ''' EMCSIE103RcVX_CambioDest_Inter.TratarFicheroAEAT_IE103Rc with the row ID. Returns Nothing
    ''' when the answer is Nothing.
    ''' </summary>
    <Task()> Public Shared Function TratarResultadoIE103Rc(ByVal data As DataTratarResultadoIE103Rc, ByVal services As ServiceProvider) As LogProcess
        If Not data.IE103Rc Is Nothing Then
            Dim log As LogProcess = services.GetService(Of LogProcess)()
            Dim tratarResultado As New EMCSIE103RcVX_CambioDest_Inter.DataTratarFicheroAEAT_IE103Rc(data.IDBandejaEntrada, data.IE103Rc, True)
            ProcessServer.ExecuteTask(Of EMCSIE103RcVX_CambioDest_Inter.DataTratarFicheroAEAT_IE103Rc)(AddressOf EMCSIE103RcVX_CambioDest_Inter.TratarFicheroAEAT_IE103Rc, tratarResultado, services)
            Return log
        End If
    End Function

    ''' <summary>
    ''' Change-of-consignee answer, a CD803AType, passed with the row ID to
    ''' EMCSIE803RcVX_CambioDestinatario_Intra. Returns Nothing when no answer is supplied.
    ''' </summary>
    <Task()> Public Shared Function TratarResultadoIE803Rc(ByVal data As DataTratarResultadoIE803Rc, ByVal services As ServiceProvider) As LogProcess
        If Not data.IE803Rc Is Nothing Then
            Dim log As LogProcess = services.GetService(Of LogProcess)()
            Dim tratarResultado As New EMCSIE803RcVX_CambioDestinatario_Intra.DataTratarFicheroAEAT_IE803Rc(data.IDBandejaEntrada, data.IE803Rc, True)
            ProcessServer.ExecuteTask(Of EMCSIE803RcVX_CambioDestinatario_Intra.DataTratarFicheroAEAT_IE803Rc)(AddressOf EMCSIE803RcVX_CambioDestinatario_Intra.TratarFicheroAEAT_IE803Rc, tratarResultado, services)
            Return log
        End If
    End Function

    ''' <summary>
    ''' Change-of-place-of-delivery answer, a CD813AType, passed with the row ID to
    ''' EMCSIE813RcVX_CambioLugarEntrega_Intra. Returns Nothing when no answer is supplied.
    ''' </summary>
    <Task()> Public Shared Function TratarResultadoIE813Rc(ByVal data As DataTratarResultadoIE813Rc, ByVal services As ServiceProvider) As LogProcess
        If Not data.IE813Rc Is Nothing Then
            Dim log As LogProcess = services.GetService(Of LogProcess)()
            Dim tratarResultado As New EMCSIE813RcVX_CambioLugarEntrega_Intra.DataTratarFicheroAEAT_IE813Rc(data.IDBandejaEntrada, data.IE813Rc, True)
            ProcessServer.ExecuteTask(Of EMCSIE813RcVX_CambioLugarEntrega_Intra.DataTratarFicheroAEAT_IE813Rc)(AddressOf EMCSIE813RcVX_CambioLugarEntrega_Intra.TratarFicheroAEAT_IE813Rc, tratarResultado, services)
            Return log
        End If
    End Function

#End Region

#Region " CertificadoRecepcion "

    ''' <summary>
    ''' Prepares requests to collect reception certificates for the internal (IE118) and
    ''' intracommunity (IE818) types. It follows the same selection, file writing and single-Update
    ''' pattern as PrepararRecogidaDAAs, and returns Nothing for empty input or when no row matches.
    ''' </summary>
    <Task()> Public Shared Function PrepararRecogidaCertRecep(ByVal IDEMCSBandejaEntrada As List(Of Guid), ByVal services As ServiceProvider) As List(Of DataRecogidaCertRecepResult)
        If Not IDEMCSBandejaEntrada Is Nothing AndAlso IDEMCSBandejaEntrada.Count <> 0 Then
            'Obtenemos las solicitudes de certificado de recepción pendientes de envio
            Dim vInParams(IDEMCSBandejaEntrada.Count - 1) As Object
            IDEMCSBandejaEntrada.ToArray.CopyTo(vInParams, 0)
            Dim objBandeja As New EMCSBandejaEntrada
            Dim fBandejaEntrada As New Filter
            fBandejaEntrada.Add(New InListFilterItem("IDEMCSBandejaEntrada", vInParams, FilterType.List))
            ' A non-null Clave is required because each certificate request is built from Clave
            ' alone.
            fBandejaEntrada.Add(New IsNullFilterItem("Clave", False))
            Dim fEstado As New Filter(FilterUnionOperator.Or)
            fEstado.Add("EstadoSolicitud", enumEMCSEstadoSolicitud.PendienteEnviarExpertis)
            fEstado.Add("EstadoSolicitud", enumEMCSEstadoSolicitud.EnviadaPeticionExpertis)
            fBandejaEntrada.Add(fEstado)

            Dim fTipo As New Filter(FilterUnionOperator.Or)
            fTipo.Add("Tipo", enumEMCSTipoMensajeBandejaEntrada.RecogidaCertificadoRecepcionInterno)
            fTipo.Add("Tipo", enumEMCSTipoMensajeBandejaEntrada.RecogidaCertificadoRecepcionIntracomunitario)
            fBandejaEntrada.Add(fTipo)

            Dim dtBandejaEntrada As DataTable
            dtBandejaEntrada = objBandeja.Filter(fBandejaEntrada)

            ' Only rows that passed all four conditions reach the loop, so each of them goes
            ' through one of the two cases below.
            If dtBandejaEntrada.Rows.Count > 0 Then
                Dim result As List(Of DataRecogidaCertRecepResult) = Nothing
                'Obtenemos la información a enviar para cada solicitud
                For Each foundRow As DataRow In dtBandejaEntrada.Rows
                    Dim obre As New DataRecogidaCertRecepResult
                    obre.IDBandejaEntrada = foundRow("IDEMCSBandejaEntrada")
                    Dim grabarFichero As EMCSGeneral.DataGrabarFicheroResult = Nothing
                    ' The case decides the service URL and the file type
                    ' RecogidaCertifRecepcionInterno or RecogidaCertifRecepcionIntra.
                    Select Case foundRow("Tipo")
                        Case enumEMCSTipoMensajeBandejaEntrada.RecogidaCertificadoRecepcionInterno
                            obre.UrlService = ProcessServer.ExecuteTask(Of Object, String)(AddressOf EMCSIE118RcVX_CertRecep_Inter.GetUrlService, Nothing, services)
                            Dim entRecogidaCertRecepInterno As New IE118Rc_CertRecep_Inter.DetalleV4Ent
                            entRecogidaCertRecepInterno.clave = foundRow("Clave")
                            Dim dataGrabarFichero As New EMCSGeneral.DataGrabarFichero(entRecogidaCertRecepInterno, enumEMCSGrabarAduanetTipoFichero.RecogidaCertifRecepcionInterno, False, "", False)
                            grabarFichero = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, dataGrabarFichero, services)
                            obre.EntradaInterno = entRecogidaCertRecepInterno
                        Case enumEMCSTipoMensajeBandejaEntrada.RecogidaCertificadoRecepcionIntracomunitario
                            obre.UrlService = ProcessServer.ExecuteTask(Of Object, String)(AddressOf EMCSIE818RcVX_CertRecep_Intra.GetUrlService, Nothing, services)
                            Dim entRecogidaCertRecepIntra As New IE818Rc_CertRecep_Intra.DetalleV4Ent
                            entRecogidaCertRecepIntra.clave = foundRow("Clave")
                            Dim dataGrabarFichero As New EMCSGeneral.DataGrabarFichero(entRecogidaCertRecepIntra, enumEMCSGrabarAduanetTipoFichero.RecogidaCertifRecepcionIntra, False, "", False)
                            grabarFichero = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, dataGrabarFichero, services)
                            obre.EntradaIntraComunitario = entRecogidaCertRecepIntra
                    End Select
                    'Actualizamos los datos tras el envio
                    If Not grabarFichero Is Nothing Then
                        ' As in the other Preparar* tasks, the row is marked
                        ' EnviadaPeticionExpertis, so it can still be selected again later.
                        foundRow("EstadoSolicitud") = enumEMCSEstadoSolicitud.EnviadaPeticionExpertis
                        foundRow("FicheroEnvioProcesado") = grabarFichero.RutaFicheroProcesado
                        foundRow("MessageIdentifierExpertis") = grabarFichero.MessageIdentifier
                    End If
                    'Añadimos la respuesta
                    If result Is Nothing Then result = New List(Of DataRecogidaCertRecepResult)
                    result.Add(obre)
                Next
                ' Saves every selected row in one call after all files have been written.
                objBandeja.Update(dtBandejaEntrada)
                Return result
            End If
        End If
    End Function

    ''' <summary>
    ''' Passes the internal reception-certificate answer to
    ''' EMCSIE118RcVX_CertRecep_Inter.TratarFicheroAEAT_IE118Rc with the row ID. Returns Nothing
    ''' when the answer is Nothing.
    ''' </summary>
    <Task()> Public Shared Function TratarResultadoIE118Rc(ByVal data As DataTratarResultadoIE118Rc, ByVal services As ServiceProvider) As LogProcess
        If Not data.IE118Rc Is Nothing Then
            Dim log As LogProcess = services.GetService(Of LogProcess)()
            Dim tratarResultado As New EMCSIE118RcVX_CertRecep_Inter.DataTratarFicheroAEAT_IE118Rc(data.IDBandejaEntrada, data.IE118Rc, True)
            ProcessServer.ExecuteTask(Of EMCSIE118RcVX_CertRecep_Inter.DataTratarFicheroAEAT_IE118Rc)(AddressOf EMCSIE118RcVX_CertRecep_Inter.TratarFicheroAEAT_IE118Rc, tratarResultado, services)
            Return log
        End If
    End Function

    ''' <summary>
    ''' Intracommunity certificate counterpart: the CD818AType answer and the row ID go to
    ''' EMCSIE818RcVX_CertRecep_Intra. Returns Nothing when no answer is supplied.
    ''' </summary>
    <Task()> Public Shared Function TratarResultadoIE818Rc(ByVal data As DataTratarResultadoIE818Rc, ByVal services As ServiceProvider) As LogProcess
        If Not data.IE818Rc Is Nothing Then
            Dim log As LogProcess = services.GetService(Of LogProcess)()
            Dim tratarResultado As New EMCSIE818RcVX_CertRecep_Intra.DataTratarFicheroAEAT_IE818Rc(data.IDBandejaEntrada, data.IE818Rc, True)
            ProcessServer.ExecuteTask(Of EMCSIE818RcVX_CertRecep_Intra.DataTratarFicheroAEAT_IE818Rc)(AddressOf EMCSIE818RcVX_CertRecep_Intra.TratarFicheroAEAT_IE818Rc, tratarResultado, services)
            Return log
        End If
    End Function

#End Region

    '------------ PROCESAR XML------------
    <Serializable()> _
    Public Class DataProcesarFicheroXML
        ''' <summary>
        ''' IDs of the rows to reprocess. If the list is Nothing or empty, ProcesarFicheroXML
        ''' returns Nothing and does no work.
        ''' </summary>
        Public IDEMCSBandejaEntrada As List(Of Guid)
        Public Sub New(ByVal IDEMCSBandejaEntrada As List(Of Guid))
            Me.IDEMCSBandejaEntrada = IDEMCSBandejaEntrada
        End Sub
    End Class
    <Serializable()> _
    Public Class DataProcesarFicheroXMLAEAT
        ''' <summary>
        ''' ID of the single row whose answer file is processed.
        ''' </summary>
        Public IDEMCSBandejaEntrada As Guid
        ''' <summary>
        ''' Path or name of the answer file. Only its file-name part is compared with the configured
        ''' names, and an empty value makes ProcesarFicheroXMLAEAT do nothing.
        ''' </summary>
        Public TipoRespuesta As String
        Public Sub New(ByVal IDEMCSBandejaEntrada As Guid, ByVal TipoRespuesta As String)
            Me.IDEMCSBandejaEntrada = IDEMCSBandejaEntrada
            Me.TipoRespuesta = TipoRespuesta
        End Sub
    End Class
    '------------ PETICION LISTA ------------
    <Serializable()> _
    Public Class DataGetDataPeticionListaMensajesResult
        ''' <summary>
        ''' The list request that was written to file and is returned with the URL of the service it
        ''' is meant for.
        ''' </summary>
        Public datEnt As ListaDecV4Ent
        ''' <summary>
        ''' Comes from EMCSListaDevVX.GetUrlService, not from the company data.
        ''' </summary>
        Public UrlService As String
        Public RutaFicheroProcesado As String
        Public MessageIdentifier As String

        Public Sub New(ByVal datEnt As ListaDecV4Ent, ByVal UrlService As String, ByVal RutaFicheroProcesado As String, ByVal MessageIdentifier As String)
            Me.datEnt = datEnt
            Me.UrlService = UrlService
            Me.RutaFicheroProcesado = RutaFicheroProcesado
            Me.MessageIdentifier = MessageIdentifier
        End Sub
    End Class
    <Serializable()> _
    Public Class DataTratarListaPendientes
        ''' <summary>
        ''' Declarations handed unchanged to EMCSListaDevVX.TratarListaPendientes.
        ''' </summary>
        Public Declaraciones() As declaracionType
        ''' <summary>
        ''' Row from which the list of declarations was obtained; it is passed on unchanged.
        ''' </summary>
        Public IDEMCSBandejaEntradaOrigen As Guid
        Public RutaFicheroEnvio As String

        Public Sub New(ByVal Declaraciones() As declaracionType, ByVal IDEMCSBandejaEntradaOrigen As Guid, ByVal RutaFicheroEnvio As String)
            Me.Declaraciones = Declaraciones
            Me.IDEMCSBandejaEntradaOrigen = IDEMCSBandejaEntradaOrigen
            Me.RutaFicheroEnvio = RutaFicheroEnvio
        End Sub

    End Class
    '------------ RecogerDAA------------
    <Serializable()> _
    Public Class DataRecogidaDAAsResult
        ''' <summary>
        ''' ID of the selected row, set for every entry even when no request was built for it.
        ''' </summary>
        Public IDBandejaEntrada As Guid
        Public UrlService As String
        ''' <summary>
        ''' Only one of EntradaInterno and EntradaIntraComunitario is set, chosen by the row's Tipo
        ''' in PrepararRecogidaDAAs, and UrlService belongs to that same type.
        ''' </summary>
        Public EntradaInterno As IE101Rc_DAA_Inter.DetalleV4Ent
        Public EntradaIntraComunitario As IE801Rc_DAA_Intra.DetalleV4Ent
    End Class
    '------------ DatosFormHecho------------
    <Serializable()> _
    Public Class DataTratarResultadoIE101Rc
        ''' <summary>
        ''' ID of the row the answer belongs to, passed unchanged to the per-message handler.
        ''' </summary>
        Public IDBandejaEntrada As Guid
        ''' <summary>
        ''' When Nothing, TratarResultadoIE101Rc does nothing and returns Nothing.
        ''' </summary>
        Public IE101Rc As IE101Rc_DAA_Inter.IE101Tipo
        Public Sub New(ByVal IDBandejaEntrada As Guid, ByVal IE101Rc As IE101Rc_DAA_Inter.IE101Tipo)
            Me.IE101Rc = IE101Rc
            Me.IDBandejaEntrada = IDBandejaEntrada
        End Sub
    End Class
    <Serializable()> _
    Public Class DataTratarResultadoIE801Rc
        ''' <summary>
        ''' Row ID passed on with the intracommunity DAA answer.
        ''' </summary>
        Public IDBandejaEntrada As Guid
        ''' <summary>
        ''' When Nothing, TratarResultadoIE801Rc skips processing and returns Nothing.
        ''' </summary>
        Public IE801Rc As IE801Rc_DAA_Intra.CD801AType
        Public Sub New(ByVal IDBandejaEntrada As Guid, ByVal IE801Rc As IE801Rc_DAA_Intra.CD801AType)
            Me.IE801Rc = IE801Rc
            Me.IDBandejaEntrada = IDBandejaEntrada
        End Sub
    End Class

    '------------ RecogerCancelDAA------------
    <Serializable()> _
    Public Class DataRecogidaCancelDAAsResult
        ''' <summary>
        ''' Row ID of the cancellation request this entry describes.
        ''' </summary>
        Public IDBandejaEntrada As Guid
        Public UrlService As String
        ''' <summary>
        ''' Set only for internal cancellation rows; the intracommunity field is set otherwise,
        ''' never both.
        ''' </summary>
        Public EntradaInterno As IE110Rc_Cancel_Inter.DetalleV4Ent
        Public EntradaIntraComunitario As IE810Rc_Cancel_Intra.DetalleV4Ent
    End Class
    '------------ DatosFormHecho------------
    <Serializable()> _
    Public Class DataTratarResultadoIE110Rc
        ''' <summary>
        ''' Row ID passed with the internal cancellation answer.
        ''' </summary>
        Public IDBandejaEntrada As Guid
        Public IE110Rc As IE110Rc_Cancel_Inter.IE110Tipo
        Public Sub New(ByVal IDBandejaEntrada As Guid, ByVal IE110Rc As IE110Rc_Cancel_Inter.IE110Tipo)
            Me.IE110Rc = IE110Rc
            Me.IDBandejaEntrada = IDBandejaEntrada
        End Sub
    End Class
    <Serializable()> _
    Public Class DataTratarResultadoIE810Rc
        ''' <summary>
        ''' Row ID passed with the intracommunity cancellation answer; a Nothing IE810Rc skips all
        ''' work.
        ''' </summary>
        Public IDBandejaEntrada As Guid
        Public IE810Rc As IE810Rc_Cancel_Intra.CD810AType
        Public Sub New(ByVal IDBandejaEntrada As Guid, ByVal IE810Rc As IE810Rc_Cancel_Intra.CD810AType)
            Me.IE810Rc = IE810Rc
            Me.IDBandejaEntrada = IDBandejaEntrada
        End Sub
    End Class

    '------------ RecogerCambioDestDAA------------
    <Serializable()> _
    Public Class DataRecogidaCambioDestDAAsResult
        ''' <summary>
        ''' Row ID of the change request this entry describes.
        ''' </summary>
        Public IDBandejaEntrada As Guid
        Public UrlService As String
        Public EntradaInterno As IE103Rc_CambioDest_Inter.DetalleV4Ent
        ''' <summary>
        ''' Set only for change-of-consignee rows.
        ''' </summary>
        Public EntradaIntraComunitarioDestinatario As IE803Rc_CambioDestinatario_Intra.DetalleV4Ent
        ''' <summary>
        ''' Set only for change-of-place-of-delivery rows, so at most one of the three Entrada
        ''' fields holds a value.
        ''' </summary>
        Public EntradaIntraComunitarioLugar As IE813Rc_CambioLugarEntrega_Intra.DetalleV4Ent
    End Class
    '------------ DatosFormHecho------------
    <Serializable()> _
    Public Class DataTratarResultadoIE103Rc
        ''' <summary>
        ''' Row ID passed with the internal change-of-destination answer.
        ''' </summary>
        Public IDBandejaEntrada As Guid
        Public IE103Rc As IE103Rc_CambioDest_Inter.IE103Tipo
        Public Sub New(ByVal IDBandejaEntrada As Guid, ByVal IE103Rc As IE103Rc_CambioDest_Inter.IE103Tipo)
            Me.IE103Rc = IE103Rc
            Me.IDBandejaEntrada = IDBandejaEntrada
        End Sub
    End Class
    <Serializable()> _
    Public Class DataTratarResultadoIE803Rc
        ''' <summary>
        ''' Row ID passed with the change-of-consignee answer.
        ''' </summary>
        Public IDBandejaEntrada As Guid
        Public IE803Rc As IE803Rc_CambioDestinatario_Intra.CD803AType
        Public Sub New(ByVal IDBandejaEntrada As Guid, ByVal IE803Rc As IE803Rc_CambioDestinatario_Intra.CD803AType)
            Me.IE803Rc = IE803Rc
            Me.IDBandejaEntrada = IDBandejaEntrada
        End Sub
    End Class
    <Serializable()> _
    Public Class DataTratarResultadoIE813Rc
        ''' <summary>
        ''' Row ID passed with the change-of-place-of-delivery answer.
        ''' </summary>
        Public IDBandejaEntrada As Guid
        Public IE813Rc As IE813Rc_CambioLugarEntrega_Intra.CD813AType
        Public Sub New(ByVal IDBandejaEntrada As Guid, ByVal IE813Rc As IE813Rc_CambioLugarEntrega_Intra.CD813AType)
            Me.IE813Rc = IE813Rc
            Me.IDBandejaEntrada = IDBandejaEntrada
        End Sub
    End Class

    '------------ RecogerCertRecep------------
    <Serializable()> _
    Public Class DataRecogidaCertRecepResult
        ''' <summary>
        ''' Row ID of the certificate request this entry describes.
        ''' </summary>
        Public IDBandejaEntrada As Guid
        Public UrlService As String
        ''' <summary>
        ''' Filled for internal certificate rows, while EntradaIntraComunitario is filled for
        ''' intracommunity rows.
        ''' </summary>
        Public EntradaInterno As IE118Rc_CertRecep_Inter.DetalleV4Ent
        Public EntradaIntraComunitario As IE818Rc_CertRecep_Intra.DetalleV4Ent
    End Class
    '------------ DatosFormHecho------------
    <Serializable()> _
    Public Class DataTratarResultadoIE118Rc
        ''' <summary>
        ''' Row ID passed with the internal certificate answer.
        ''' </summary>
        Public IDBandejaEntrada As Guid
        Public IE118Rc As IE118Rc_CertRecep_Inter.IE118Tipo
        Public Sub New(ByVal IDBandejaEntrada As Guid, ByVal IE118Rc As IE118Rc_CertRecep_Inter.IE118Tipo)
            Me.IE118Rc = IE118Rc
            Me.IDBandejaEntrada = IDBandejaEntrada
        End Sub
    End Class
    <Serializable()> _
    Public Class DataTratarResultadoIE818Rc
        ''' <summary>
        ''' Row ID passed with the intracommunity certificate answer; a Nothing IE818Rc makes the
        ''' task return Nothing.
        ''' </summary>
        Public IDBandejaEntrada As Guid
        Public IE818Rc As IE818Rc_CertRecep_Intra.CD818AType
        Public Sub New(ByVal IDBandejaEntrada As Guid, ByVal IE818Rc As IE818Rc_CertRecep_Intra.CD818AType)
            Me.IE818Rc = IE818Rc
            Me.IDBandejaEntrada = IDBandejaEntrada
        End Sub
    End Class

#Region " Recepcion DAAs "

    ''' <summary>
    ''' Marks rows as closed. Any row whose ID is in the list, whose Clave is not null and whose
    ''' state is not already Cerrado is set to Cerrado, whatever its Tipo. All of them are saved
    ''' with one Update. Rows already closed are filtered out, so a second call with the same IDs
    ''' changes nothing.
    ''' </summary>
    <Task()> Public Shared Sub CerrarSolicitudes(ByVal IDEMCSBandejaEntrada As List(Of Guid), ByVal services As ServiceProvider)
        If Not IDEMCSBandejaEntrada Is Nothing AndAlso IDEMCSBandejaEntrada.Count <> 0 Then
            'Pasamos a cerrada las respuestas recogidas del certificado de recepcion de la AEAT
            Dim vInParams(IDEMCSBandejaEntrada.Count - 1) As Object
            IDEMCSBandejaEntrada.ToArray.CopyTo(vInParams, 0)
            Dim objBandeja As New EMCSBandejaEntrada
            Dim fBandejaEntrada As New Filter
            fBandejaEntrada.Add(New InListFilterItem("IDEMCSBandejaEntrada", vInParams, FilterType.List))
            ' Rows without a Clave are left in their current state even when their ID is in the
            ' list.
            fBandejaEntrada.Add(New IsNullFilterItem("Clave", False))
            ' Leaving out rows already in Cerrado means only rows that really change are written
            ' by Update.
            fBandejaEntrada.Add(New FilterItem("EstadoSolicitud", FilterOperator.Different, enumEMCSEstadoSolicitud.Cerrado))
            Dim dtBandejaEntrada As DataTable
            dtBandejaEntrada = objBandeja.Filter(fBandejaEntrada)
            If dtBandejaEntrada.Rows.Count > 0 Then
                For Each foundRow As DataRow In dtBandejaEntrada.Rows
                    ' Only the state column changes; the file path and message identifier stored
                    ' by the Preparar* tasks stay as they are.
                    foundRow("EstadoSolicitud") = enumEMCSEstadoSolicitud.Cerrado
                Next
                ' Runs only when at least one row was found, so an empty selection leads to no
                ' save call.
                objBandeja.Update(dtBandejaEntrada)
            End If
        End If
    End Sub

#End Region

End Class
