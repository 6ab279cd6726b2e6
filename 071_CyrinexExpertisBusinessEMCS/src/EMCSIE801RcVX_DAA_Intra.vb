' Imports an IE801 reply (CD801AType) for an intra-community DAA, received from the AEAT into the
' EMCS inbox, and stores it as a received DAA with its lines, packages, wine operations, transport
' and document details. ProcesarXMLFicheroAEAT_IE801Rc reads the received file of an inbox entry,
' deserializes it and passes it to TratarFicheroAEAT_IE801Rc. That method either refreshes an
' existing received DAA with the same ARC or inserts a new one, and then moves the inbox entry to
' the saved state. GetDAA builds the header by running a fixed chain of GetDAADatos* tasks, which
' all fill one DataDaaCabecera shared through a DataGetDAADatos instance. Duplicates and sequence
' mismatches are written to the entry's DescError instead of being thrown.
Option Compare Text
Option Strict Off

Imports Cyrinex.Expertis.Business.EMCS.IE801Rc_DAA_Intra
Imports System.IO
Imports System.Xml.Serialization
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.EMCS.General
Imports System.Linq

#Region "Partial Class EMCSIE801RcVX_DAA_Intra"

Partial Public Class EMCSIE801RcVX_DAA_Intra

    ''' <summary>
    ''' Argument bundle for TratarFicheroAEAT_IE801Rc: which inbox entry the reply belongs to, the
    ''' deserialized reply itself, and whether the reply must be written to disk again before it is
    ''' processed.
    ''' </summary>
    <Serializable()> _
    Public Class DataTratarFicheroAEAT_IE801Rc
        ''' <summary>
        ''' Primary key of the EMCSBandejaEntrada row that is read and updated while the reply is
        ''' processed.
        ''' </summary>
        Public IDBandejaEntrada As Guid
        Public Resp As Cyrinex.Expertis.Business.EMCS.IE801Rc_DAA_Intra.CD801AType
        ''' <summary>
        ''' When True, TratarFicheroAEAT_IE801Rc saves the reply through EMCSGeneral.GrabarFichero
        ''' and points FicheroRecepcion at the saved copy. ProcesarXMLFicheroAEAT_IE801Rc passes
        ''' False because it read the reply from that file.
        ''' </summary>
        Public GuardarFichero As Boolean

        ''' <summary>
        ''' GuardarFichero is optional and defaults to True, so a caller that leaves it out gets the
        ''' reply saved to disk.
        ''' </summary>
        Public Sub New(ByVal IDBandejaEntrada As Guid, _
                       ByVal Resp As Cyrinex.Expertis.Business.EMCS.IE801Rc_DAA_Intra.CD801AType, _
                       Optional ByVal GuardarFichero As Boolean = True)
            Me.IDBandejaEntrada = IDBandejaEntrada
            Me.Resp = Resp
            Me.GuardarFichero = GuardarFichero
        End Sub

    End Class

#Region " GetUrlService "

    ''' <summary>
    ''' Recupera la URL del servicio web EMCS apuntado por el identificador.
    ''' </summary>
    ''' <param name="data">Datos sin utilizar.</param>
    ''' <param name="services">Proveeedor de servicios.</param>
    ''' <returns>URL de servicio.</returns>
    <Task()> Public Shared Function GetUrlService(ByVal data As Object, ByVal services As ServiceProvider) As String
        Dim NombreConfiguracionConfig As String
        ' Concatenating String.Empty turns a Nothing setting into an empty string, so the Length
        ' checks below work on a real string.
        NombreConfiguracionConfig = EMCSSettings.Ie801RcVX & String.Empty
        ' In test mode the test setting replaces the normal one completely. The normal value is
        ' discarded even when it is filled in.
        If EMCSSettings.ModoPruebas Then
            NombreConfiguracionConfig = EMCSSettings.Ie801RcVXPruebas & String.Empty
            If Length(NombreConfiguracionConfig) = 0 Then
                ApplicationService.GenerateError("El archivo de configuración de los servicios EMCS no está configurado correctamente. Modo Pruebas.")
            End If
        End If
        ' Repeats the emptiness check for both modes. A filled-in test setting passes here
        ' unchanged.
        If Length(NombreConfiguracionConfig) = 0 Then
            ApplicationService.GenerateError("El archivo de configuración de los servicios EMCS no está configurado correctamente.")
        End If
        Return NombreConfiguracionConfig
    End Function

#End Region

#Region "ProcesarXMLFicheroAEAT_IE801Rc"

    ''' <summary>
    ''' Precondition: the inbox entry must exist and be in the RecibidoDeAEAT state. In every other
    ''' case, including a missing row, the error below is raised.
    ''' </summary>
    <Task()> Public Shared Sub ProcesarXMLFicheroAEAT_IE801Rc(ByVal IDBandejaEntrada As Guid, _
                                                              ByVal services As ServiceProvider)
        Dim dtBandeja As DataTable = New EMCSBandejaEntrada().SelOnPrimaryKey(IDBandejaEntrada)
        ' AndAlso short-circuits, so Rows(0) is read only when the lookup returned a row.
        If dtBandeja.Rows.Count > 0 AndAlso _
                dtBandeja.Rows(0)("EstadoSolicitud") = enumEMCSEstadoSolicitud.RecibidoDeAEAT Then
            Dim urlFichero As String
            Dim resp As Cyrinex.Expertis.Business.EMCS.IE801Rc_DAA_Intra.CD801AType
            Dim ser As XmlSerializer
            Dim fs As FileStream
            Dim data As DataTratarFicheroAEAT_IE801Rc

            urlFichero = dtBandeja.Rows(0)("FicheroRecepcion")
            ' An empty FicheroRecepcion path skips the rest silently. Nothing is deserialized and
            ' no error is raised.
            If Length(urlFichero) > 0 Then
                ser = New XmlSerializer(GetType(Cyrinex.Expertis.Business.EMCS.IE801Rc_DAA_Intra.CD801AType))
                ' FileMode.Open requires the file to exist at the stored path. Otherwise the
                ' FileStream constructor throws before the Try block is reached.
                fs = New FileStream(urlFichero, FileMode.Open)
                ' The Finally block closes the stream even when deserialization throws, and the
                ' exception still reaches the caller.
                Try
                    resp = CType(ser.Deserialize(fs), Cyrinex.Expertis.Business.EMCS.IE801Rc_DAA_Intra.CD801AType)
                Finally
                    fs.Close()
                End Try

                If Not resp Is Nothing Then
                    ' The ID is taken from the row instead of the parameter. GuardarFichero is
                    ' False because the reply came from the stored file, so there is nothing to
                    ' write again.
                    data = New DataTratarFicheroAEAT_IE801Rc(CType(dtBandeja.Rows(0)("IDEMCSBandejaEntrada"), Guid), resp, False)
                    ProcessServer.ExecuteTask(Of DataTratarFicheroAEAT_IE801Rc)(AddressOf EMCSIE801RcVX_DAA_Intra.TratarFicheroAEAT_IE801Rc, data, services)
                End If
            End If
        Else
            ApplicationService.GenerateError("El Fichero indicado no ha sido recibido desde la AEAT.")
        End If
    End Sub

    ''' <summary>
    ''' Every node of the reply's header/body/AADContainer/ExciseMovementEaad chain must be present.
    ''' If any is missing, the method returns without touching the inbox or any DAA.
    ''' </summary>
    <Task()> Public Shared Sub TratarFicheroAEAT_IE801Rc(ByVal data As EMCSIE801RcVX_DAA_Intra.DataTratarFicheroAEAT_IE801Rc, ByVal services As ServiceProvider)
        If Not (data Is Nothing OrElse data.Resp Is Nothing) AndAlso _
            Not data.Resp.Header Is Nothing AndAlso _
            Not data.Resp.Body Is Nothing AndAlso Not data.Resp.Body.AADContainer Is Nothing AndAlso _
            Not data.Resp.Body.AADContainer.ExciseMovementEaad Is Nothing Then

            Dim fichero As EMCSGeneral.DataGrabarFichero
            Dim resGrabar As EMCSGeneral.DataGrabarFicheroResult
            Dim datDaaCab As DataDaaCabecera
            Dim daa As BdgDAACabecera
            Dim ARCRecepcion As String
            Dim daaDetTrans As BdgDAADetalleTransporte
            Dim dtDetTrans As DataTable
            Dim fltrs As Filter
            Dim IDDaa As Guid
            Dim data2 As ProcInfoSYNOLORGetProveedor
            Dim param2 As EMCSParametrosGeneral
            Dim dtDaa As DataTable
            Dim dtDetDoc As DataTable
            Dim dtLinea As DataTable
            Dim dtDetTra As DataTable
            Dim row As DataRow
            Dim data3 As ProcInfoSYNOLORGetProveedor

            Dim datLinea As DataDaaLinea
            Dim dtLineaPaq As DataTable
            Dim dtLineaOp As DataTable
            Dim row2 As DataRow
            Dim row3 As DataRow

            Dim dtLineaPaquetes As DataTable
            Dim dtLineaOperaciones As DataTable
            Dim bdgLinea As BdgDAALinea
            Dim bdgDetTran As BdgDAADetalleTransporte
            Dim bdgDocDaa As BdgDAADetalleDocumento
            Dim bdgDAALineaPaq As BdgDAALineaPaquete
            Dim bdgDAALineaOp As BdgDAALineaOperacion

            'Actualizamos el fichero de recepcion en la bandeja de entrada
            Dim dtBandeja As DataTable = New EMCSBandejaEntrada().SelOnPrimaryKey(data.IDBandejaEntrada)
            ' If the inbox entry is missing, the method exits quietly without raising an error.
            If dtBandeja.Rows.Count() = 0 Then : Exit Sub : End If
            ' Clears the previous error only in memory. It reaches the database with the next
            ' UpdateTable call, and no branch makes that call when GetDAA returns Nothing for a
            ' new DAA.
            dtBandeja.Rows(0)("DescError") = DBNull.Value

            If data.GuardarFichero Then
                ' Saves the reply as a RecogidaDAAIntra file, with the entry's
                ' FicheroEnvioProcesado as an argument. The result carries the path of the saved
                ' file.
                fichero = New EMCSGeneral.DataGrabarFichero(data.Resp, enumEMCSGrabarAduanetTipoFichero.RecogidaDAAIntra, True, dtBandeja.Rows(0)("FicheroEnvioProcesado"), False)
                resGrabar = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, fichero, services)
                ' The state and the new file path are saved at once, outside the later
                ' transaction, so they stay saved even if building or storing the DAA fails
                ' afterwards.
                dtBandeja.Rows(0)("EstadoSolicitud") = enumEMCSEstadoSolicitud.RecibidoDeAEAT
                dtBandeja.Rows(0)("FicheroRecepcion") = resGrabar.RutaFicheroProcesado
                UpdateTable(dtBandeja)
            End If

            ' The ARC of the reply is the only key used to find an existing DAA.
            ARCRecepcion = data.Resp.Body.AADContainer.ExciseMovementEaad.AadReferenceCode

            fltrs = New Filter()
            fltrs.Add(New FilterItem("AadReferenceCode", ARCRecepcion))
            ' Only DAAs flagged DaaRecepcion = True are considered. Rows with that flag False are
            ' never matched, even when their ARC is the same.
            fltrs.Add(New FilterItem("DaaRecepcion", True))

            daa = New BdgDAACabecera()
            ' Only Rows(0) is used afterwards. If several received DAAs share the ARC, the first
            ' row returned by the filter is the one checked and updated.
            dtDaa = daa.Filter(fltrs, Nothing, Nothing)

            If dtDaa.Rows.Count > 0 Then
                ' An existing DAA with the EMCSInterno send type is never overwritten. Only the
                ' error text is saved on the inbox entry, and nothing is thrown.
                If dtDaa.Rows(0)("TipoEnvioDAA") = BdgDAACabecera.enumTipoEnvioDAA.EMCSInterno Then
                    dtBandeja.Rows(0)("DescError") = ParseFormatString("El DAA con el ARC {0} ya existe en el sistema, con Tipo de Envío Interno.", Quoted(ARCRecepcion))
                    UpdateTable(dtBandeja)
                Else
                    ' GetDAA builds a complete header with a freshly generated IDDaa. In this
                    ' branch only selected fields are copied onto the existing row, so the stored
                    ' DAA keeps its own IDDAA.
                    datDaaCab = ProcessServer.ExecuteTask(Of CD801AType, DataDaaCabecera)(AddressOf EMCSIE801RcVX_DAA_Intra.GetDAA, data.Resp, services)
                    ' Example: if the stored DAA has ArcSecuencia 2, only a reply with sequence 3
                    ' is applied, while 2 or 4 records the error. A Nothing header from GetDAA
                    ' takes the same error path.
                    If datDaaCab Is Nothing OrElse (dtDaa.Rows(0)("ArcSecuencia") + 1) <> datDaaCab.ArcSecuencia Then
                        'Si la secuencia no es la esperada (1 más que el DAA existente) e la recepción se ha podido realizar sin haber trasmitido las anteriores cuando el
                        'usuario se ha confundido al realizar el envío de la nueva secuencia. El usuario ha de anular anterior(es) secuencia(s) para continuar
                        dtBandeja.Rows(0)("DescError") = ParseFormatString("El DAA con el ARC {0} ya existe en el sistema.", Quoted(ARCRecepcion))
                        UpdateTable(dtBandeja)
                    Else
                        ' Only transport, transport organizer, destination, delivery place and
                        ' customs office fields are refreshed, plus the sequence and the reply
                        ' identifiers. Lines, documents, guarantee and sender data of the stored
                        ' DAA are left as they are.
                        dtDaa.Rows(0)("NIFResponsableTransporte") = datDaaCab.NIFResponsableTransporte
                        dtDaa.Rows(0)("ResponsableTransporte") = datDaaCab.ResponsableTransporte
                        dtDaa.Rows(0)("DireccionResponableTransporte") = datDaaCab.DireccionResponableTransporte
                        dtDaa.Rows(0)("CodigoPostalResponableTransporte") = datDaaCab.CodigoPostalResponableTransporte
                        dtDaa.Rows(0)("PoblacionResponableTransporte") = datDaaCab.PoblacionResponableTransporte
                        dtDaa.Rows(0)("NIFTransportista") = datDaaCab.NIFTransportista
                        dtDaa.Rows(0)("Transportista") = datDaaCab.Transportista
                        dtDaa.Rows(0)("DireccionTransportista") = datDaaCab.DireccionTransportista
                        dtDaa.Rows(0)("CodigoPostalTransportista") = datDaaCab.CodigoPostalTransportista
                        dtDaa.Rows(0)("PoblacionTransportista") = datDaaCab.PoblacionTransportista
                        dtDaa.Rows(0)("ArcSecuencia") = datDaaCab.ArcSecuencia
                        dtDaa.Rows(0)("DuracionTransporte") = datDaaCab.DuracionTransporte
                        dtDaa.Rows(0)("IDModoTransporte") = datDaaCab.IDModoTransporte
                        dtDaa.Rows(0)("NumeroDocumento") = datDaaCab.NumeroDocumento
                        dtDaa.Rows(0)("OrganizacionTransporte") = datDaaCab.OrganizacionTransporte
                        dtDaa.Rows(0)("CodigoTipoDestino") = datDaaCab.CodigoTipoDestino
                        dtDaa.Rows(0)("SYNOLORDestinatario") = datDaaCab.SYNOLORDestinatario
                        dtDaa.Rows(0)("Destinatario") = datDaaCab.Destinatario
                        dtDaa.Rows(0)("DireccionDestinatario") = datDaaCab.DireccionDestinatario
                        dtDaa.Rows(0)("CodPostalDestinatario") = datDaaCab.CodPostalDestinatario
                        dtDaa.Rows(0)("PoblacionDestinatario") = datDaaCab.PoblacionDestinatario
                        dtDaa.Rows(0)("IDCAELugarEntrega") = datDaaCab.IDCAELugarEntrega
                        dtDaa.Rows(0)("RazonSocialLugarEntrega") = datDaaCab.RazonSocialLugarEntrega
                        dtDaa.Rows(0)("DireccionLugarEntrega") = datDaaCab.DireccionLugarEntrega
                        dtDaa.Rows(0)("CodPostalLugarEntrega") = datDaaCab.CodPostalLugarEntrega
                        dtDaa.Rows(0)("PoblacionLugarEntrega") = datDaaCab.PoblacionLugarEntrega
                        dtDaa.Rows(0)("CodigoAduanaExportacion") = datDaaCab.CodigoAduanaExportacion

                        dtDaa.Rows(0)("UltimoMessageIdentifierRc") = datDaaCab.UltimoMessageIdentifierRc
                        ' Only the file name is kept, e.g. a path ending in "\recibidos\r1.xml"
                        ' gives "r1.xml". With an empty path, the header keeps whatever value
                        ' GetDAA left in UltimoFicheroEnviadoRc.
                        If Length(dtBandeja.Rows(0)("FicheroRecepcion")) > 0 Then
                            datDaaCab.UltimoFicheroEnviadoRc = Path.GetFileName(dtBandeja.Rows(0)("FicheroRecepcion"))
                        End If
                        dtDaa.Rows(0)("UltimoFicheroEnviadoRc") = datDaaCab.UltimoFicheroEnviadoRc
                        dtDaa.Rows(0)("DateAndTimeOfValidationOfEaadRc") = datDaaCab.DateAndTimeOfValidationOfEaadRc

                        ' GetDAA and the tasks shown here do not set CertificadoElectronicoRc.
                        dtDaa.Rows(0)("CertificadoElectronicoRc") = datDaaCab.CertificadoElectronicoRc

                        'Si es modificación de Destino, limpiamos estos campos
                        dtDaa.Rows(0)("UltimoMessageIdentifierRcCambioDest") = Nothing
                        dtDaa.Rows(0)("UltimoFicheroEnviadoRcCambioDest") = Nothing
                        dtDaa.Rows(0)("DateAndTimeOfValidationOfCambioDestRc") = Nothing

                        ' IDDAA of the stored DAA. From here on, child rows are linked to this ID
                        ' rather than to the Guid generated by GetDAA.
                        IDDaa = dtDaa.Rows(0)("IDDAA")

                        ' GetDAADatosTransporte stamps each transport detail with the Guid that
                        ' GetDAA generated. The loop below re-points every row at the stored DAA,
                        ' or the rows would reference a DAA that does not exist.
                        dtDetTrans = EMCSUtilidades.GenericListToDataTable(Of DataDaaDetalleTransporte)(datDaaCab.Transportes, True)
                        For Each row In dtDetTrans.Rows
                            row("IDDAA") = IDDaa
                        Next

                        daaDetTrans = New BdgDAADetalleTransporte()
                        Dim dtDetTransOriginal As DataTable
                        fltrs = New Filter
                        fltrs.Add(New FilterItem("IDDAA", IDDaa))
                        ' The current transport rows are read before the transaction so they can
                        ' be deleted and replaced with the reply's rows.
                        dtDetTransOriginal = daaDetTrans.Filter(fltrs, Nothing, Nothing)

                        'Guardamos el nuevo fichero al bandeja de entrada y actualizamos el DAA
                        Try
                            ' One transaction covers the DAA update, the transport replacement and
                            ' the inbox update. Any failure rolls all of them back and rethrows.
                            AdminData.BeginTx()

                            daa.Update(dtDaa)
                            ' Delete-then-insert replaces the transport details completely. A
                            ' reply with no transport details leaves the DAA without any.
                            daaDetTrans.Delete(dtDetTransOriginal)
                            If Not dtDetTrans Is Nothing Then : daaDetTrans.Update(dtDetTrans) : End If

                            dtBandeja.Rows(0)("IDDAA") = IDDaa
                            dtBandeja.Rows(0)("EstadoSolicitud") = enumEMCSEstadoSolicitud.GuardadoExpertis
                            ' Marks the received file as processed by copying its path into
                            ' FicheroRecepcionProcesado.
                            dtBandeja.Rows(0)("FicheroRecepcionProcesado") = dtBandeja.Rows(0)("FicheroRecepcion")
                            ' An empty sender SYNOLOR keeps whatever the entry already holds. The
                            ' consignee SYNOLOR is always overwritten, even with an empty value.
                            If Length(datDaaCab.SYNOLORExpedidor) > 0 Then
                                dtBandeja.Rows(0)("SYNOLORExpedidor") = datDaaCab.SYNOLORExpedidor
                            End If
                            dtBandeja.Rows(0)("SYNOLORDestinatario") = datDaaCab.SYNOLORDestinatario
                            dtBandeja.Rows(0)("MessageIdentifierAEAT") = datDaaCab.UltimoMessageIdentifierRc

                            ' Supplier and address come from the ProcInfoSYNOLORGetProveedor
                            ' service. They are copied only when its SYNOLOR equals the sender SYNOLOR
                            ' of the reply, and an IDDireccion of 0 or less is ignored.
                            data2 = services.GetService(Of ProcInfoSYNOLORGetProveedor)()
                            ' Under Option Compare Text this string comparison ignores case, so
                            ' identifiers that differ only in letter case count as equal.
                            If data2.SYNOLOR = datDaaCab.SYNOLORExpedidor Then
                                If Length(data2.IDProveedor) > 0 Then dtBandeja.Rows(0)("IDProveedor") = data2.IDProveedor
                                If data2.IDDireccion > 0 Then dtBandeja.Rows(0)("IDDireccion") = data2.IDDireccion
                            End If

                            UpdateTable(dtBandeja)

                            AdminData.CommitTx(True)

                        Catch ex As Exception
                            AdminData.RollBackTx()
                            ' Rethrowing after the rollback lets the caller see the failure. The
                            ' DescError and state changes made in memory are not saved.
                            Throw ex
                        End Try

                    End If

                End If
            Else
                'El DAA no existe
                Try
                    ' Unlike the update branch, the Guid generated by GetDAA becomes the ID of the
                    ' new DAA and of all of its child rows.
                    datDaaCab = ProcessServer.ExecuteTask(Of CD801AType, DataDaaCabecera)(AddressOf EMCSIE801RcVX_DAA_Intra.GetDAA, data.Resp, services)
                    ' If GetDAA returns Nothing, nothing is stored and the inbox entry keeps its
                    ' state, so it can be processed again.
                    If Not datDaaCab Is Nothing Then
                        param2 = services.GetService(Of EMCSParametrosGeneral)()
                        ' The counter for received DAAs comes from the general EMCS parameters and
                        ' is stored on the new header.
                        datDaaCab.IDContador = param2.EMCSContadorDAAsRecepcion

                        ' These inbox values are set only in memory here. They are saved together
                        ' with the rest of the entry at the end of the transaction.
                        dtBandeja.Rows(0)("SYNOLORDestinatario") = datDaaCab.SYNOLORDestinatario
                        dtBandeja.Rows(0)("MessageIdentifierAEAT") = datDaaCab.UltimoMessageIdentifierRc

                        ' Same rule as in the update branch: only the file name of
                        ' FicheroRecepcion is stored on the DAA.
                        If Length(dtBandeja.Rows(0)("FicheroRecepcion")) > 0 Then
                            datDaaCab.UltimoFicheroEnviadoRc = Path.GetFileName(dtBandeja.Rows(0)("FicheroRecepcion"))
                        End If
                        ' The header becomes a DataTable row carrying the new IDDaa, DaaRecepcion
                        ' = True and the other values set by GetDAA, so later receipts with this
                        ' ARC find it.
                        dtDaa = EMCSUtilidades.ObjectToDataTable(datDaaCab, True)

                        dtDetDoc = EMCSUtilidades.GenericListToDataTable(Of DataDaaDetalleDocumento)(datDaaCab.Documentos, True)

                        dtDetTra = EMCSUtilidades.GenericListToDataTable(Of DataDaaDetalleTransporte)(datDaaCab.Transportes, True)

                        ' One row per DataDaaLinea in datDaaCab.Lineas. Packages and operations
                        ' nested in each line are collected separately by the loop below.
                        dtLinea = EMCSUtilidades.GenericListToDataTable(Of DataDaaLinea)(datDaaCab.Lineas, True)

                        ' Collects the packages and operations of all lines into two combined
                        ' tables. Example: lines with 2, 0 and 1 packages give dtLineaPaquetes 3
                        ' rows. If no line has any, the table stays Nothing and its update is
                        ' skipped.
                        For Each datLinea In datDaaCab.Lineas
                            If Not datLinea.Paquetes Is Nothing AndAlso datLinea.Paquetes.Count > 0 Then
                                dtLineaPaq = EMCSUtilidades.GenericListToDataTable(Of DataDaaLineaPaquete)(datLinea.Paquetes, True)

                                If Not dtLineaPaq Is Nothing AndAlso dtLineaPaq.Rows.Count > 0 Then
                                    If dtLineaPaquetes Is Nothing OrElse dtLineaPaquetes.Rows.Count = 0 Then
                                        ' The first non-empty table is copied with its schema, so
                                        ' the ImportRow calls for later lines find matching
                                        ' columns.
                                        dtLineaPaquetes = dtLineaPaq.Copy()
                                    Else
                                        For Each row2 In dtLineaPaq.Rows
                                            ' ImportRow copies the row together with its values,
                                            ' including the IDDaaLinea set by
                                            ' GetDAADatosLineasEmbalajes.
                                            dtLineaPaquetes.ImportRow(row2)
                                        Next
                                    End If
                                End If
                            End If

                            If Not datLinea.Operaciones Is Nothing AndAlso datLinea.Operaciones.Count > 0 Then
                                dtLineaOp = EMCSUtilidades.GenericListToDataTable(Of DataDaaLineaOperacion)(datLinea.Operaciones, True)

                                If Not dtLineaOp Is Nothing AndAlso dtLineaOp.Rows.Count > 0 Then
                                    If dtLineaOperaciones Is Nothing OrElse dtLineaOperaciones.Rows.Count = 0 Then
                                        dtLineaOperaciones = dtLineaOp.Copy()
                                    Else
                                        For Each row3 In dtLineaOp.Rows
                                            ' Operation rows are added the same way, each keeping
                                            ' the IDDaaLinea of its own line.
                                            dtLineaOperaciones.ImportRow(row3)
                                        Next
                                    End If
                                End If
                            End If

                        Next

                        bdgLinea = New BdgDAALinea()
                        bdgDetTran = New BdgDAADetalleTransporte()
                        bdgDocDaa = New BdgDAADetalleDocumento()
                        bdgDAALineaPaq = New BdgDAALineaPaquete()
                        bdgDAALineaOp = New BdgDAALineaOperacion()


                        ' The transaction starts only after all tables are built, so conversion
                        ' work is not done inside it.
                        AdminData.BeginTx()

                        ' The header is written first, then lines, transport and documents, then
                        ' packages and operations. Each update is skipped when its table is
                        ' Nothing.
                        If Not dtDaa Is Nothing Then : daa.Update(dtDaa) : End If
                        If Not dtLinea Is Nothing Then : bdgLinea.Update(dtLinea) : End If
                        If Not dtDetTra Is Nothing Then : bdgDetTran.Update(dtDetTra) : End If
                        If Not dtDetDoc Is Nothing Then : bdgDocDaa.Update(dtDetDoc) : End If
                        If Not dtLineaPaquetes Is Nothing Then : bdgDAALineaPaq.Update(dtLineaPaquetes) : End If
                        If Not dtLineaOperaciones Is Nothing Then : bdgDAALineaOp.Update(dtLineaOperaciones) : End If

                        ' Links the inbox entry to the newly created DAA and marks the entry as
                        ' saved.
                        dtBandeja.Rows(0)("IDDAA") = datDaaCab.IDDaa
                        dtBandeja.Rows(0)("EstadoSolicitud") = enumEMCSEstadoSolicitud.GuardadoExpertis
                        dtBandeja.Rows(0)("FicheroRecepcionProcesado") = dtBandeja.Rows(0)("FicheroRecepcion")
                        ' An empty sender identifier leaves the entry's stored SYNOLORExpedidor
                        ' untouched.
                        If Length(datDaaCab.SYNOLORExpedidor) > 0 Then
                            dtBandeja.Rows(0)("SYNOLORExpedidor") = datDaaCab.SYNOLORExpedidor
                        End If

                        data3 = services.GetService(Of ProcInfoSYNOLORGetProveedor)()
                        ' Same supplier rule as in the update branch: copied only when the
                        ' service's SYNOLOR equals the sender, compared without regard to case.
                        If data3.SYNOLOR = datDaaCab.SYNOLORExpedidor Then
                            If Length(data3.IDProveedor) > 0 Then dtBandeja.Rows(0)("IDProveedor") = data3.IDProveedor
                            If data3.IDDireccion > 0 Then dtBandeja.Rows(0)("IDDireccion") = data3.IDDireccion
                        End If
                        UpdateTable(dtBandeja)

                        AdminData.CommitTx(True)

                    End If

                Catch ex As Exception
                    ' Rolls back the inserts and the inbox update together. The exception is then
                    ' rethrown to the caller.
                    AdminData.RollBackTx()
                    Throw ex
                Finally
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds a complete received-DAA header from the reply. A few fixed values are set first, then
    ''' seven tasks run in order on the same DataDaaCabecera held by D, each filling one section of
    ''' the header.
    ''' </summary>
    <Task()> Public Shared Function GetDAA(ByVal Resp As Cyrinex.Expertis.Business.EMCS.IE801Rc_DAA_Intra.CD801AType _
                                          , ByVal services As ServiceProvider) As DataDaaCabecera

        Dim datDaaCab As New DataDaaCabecera()
        Dim D As EMCSIE801RcVX_DAA_Intra.DataGetDAADatos
        ' A new Guid is generated on every call. Transport details and documents copy it, which is
        ' why TratarFicheroAEAT_IE801Rc re-points transport rows when it updates a stored DAA.
        datDaaCab.IDDaa = Guid.NewGuid
        ' DaaRecepcion = True is what lets TratarFicheroAEAT_IE801Rc find this DAA by its ARC when
        ' a later sequence arrives.
        datDaaCab.DaaRecepcion = True
        datDaaCab.TestEMCS = False
        datDaaCab.TipoDAA = 0
        datDaaCab.TipoEnvioDAA = 1
        ' D carries the same header instance to every task. The tasks shown here change
        ' D.datDaaCab in place and return that same object.
        D = New EMCSIE801RcVX_DAA_Intra.DataGetDAADatos(datDaaCab, Resp)


        ' Header identifiers and the ARC sequence come first. The ArcSecuencia set here is what
        ' TratarFicheroAEAT_IE801Rc compares with the stored DAA.
        datDaaCab = ProcessServer.ExecuteTask(Of EMCSIE801RcVX_DAA_Intra.DataGetDAADatos, DataDaaCabecera)(AddressOf EMCSIE801RcVX_DAA_Intra.GetDAADatosRecepcion, D, services)

        datDaaCab = ProcessServer.ExecuteTask(Of EMCSIE801RcVX_DAA_Intra.DataGetDAADatos, DataDaaCabecera)(AddressOf EMCSIE801RcVX_DAA_Intra.GetDAADatosExpedicion, D, services)

        datDaaCab = ProcessServer.ExecuteTask(Of EMCSIE801RcVX_DAA_Intra.DataGetDAADatos, DataDaaCabecera)(AddressOf EMCSIE801RcVX_DAA_Intra.GetDAADatosDestino, D, services)

        datDaaCab = ProcessServer.ExecuteTask(Of EMCSIE801RcVX_DAA_Intra.DataGetDAADatos, DataDaaCabecera)(AddressOf EMCSIE801RcVX_DAA_Intra.GetDAADatosGarantia, D, services)

        ' The transport and document tasks stamp their detail rows with datDaaCab.IDDaa, so they
        ' must run after that ID is set above.
        datDaaCab = ProcessServer.ExecuteTask(Of EMCSIE801RcVX_DAA_Intra.DataGetDAADatos, DataDaaCabecera)(AddressOf EMCSIE801RcVX_DAA_Intra.GetDAADatosTransporte, D, services)

        datDaaCab = ProcessServer.ExecuteTask(Of EMCSIE801RcVX_DAA_Intra.DataGetDAADatos, DataDaaCabecera)(AddressOf EMCSIE801RcVX_DAA_Intra.GetDAADatosDocumentos, D, services)

        datDaaCab = ProcessServer.ExecuteTask(Of EMCSIE801RcVX_DAA_Intra.DataGetDAADatos, DataDaaCabecera)(AddressOf EMCSIE801RcVX_DAA_Intra.GetDAADatosLineas, D, services)
        Return datDaaCab

    End Function

#End Region

#Region "GetDaaDatosRecepcion, Expedicion, Destino, Garantia, Transporte, Documentos"

    ''' <summary>
    ''' Copies message header data and the ARC, sequence and validation time into the header. A
    ''' reply with no body returns with only the message fields filled.
    ''' </summary>
    <Task()> Public Shared Function GetDAADatosRecepcion(ByVal data As EMCSIE801RcVX_DAA_Intra.DataGetDAADatos, ByVal services As ServiceProvider) As DataDaaCabecera

        If data.Resp Is Nothing Then
            Return data.datDaaCab
        End If

        If Not data.Resp.Header Is Nothing Then
            With data.Resp.Header
                data.datDaaCab.EmisorMensaje = .MessageSender
                data.datDaaCab.NombreEmisorMensaje = .NombreSender
                data.datDaaCab.DestinatarioMensaje = .MessageRecipient
                ' This message identifier is later written to the inbox as MessageIdentifierAEAT
                ' and to the DAA as UltimoMessageIdentifierRc.
                data.datDaaCab.UltimoMessageIdentifierRc = .MessageIdentifier
                data.datDaaCab.FechaPreparacion = .DateOfPreparation
                data.datDaaCab.HoraPreparacion = .TimeOfPreparation

            End With
        End If

        ' Without a body or container, only the message header fields are filled.
        If data.Resp.Body Is Nothing OrElse data.Resp.Body.AADContainer Is Nothing Then
            Return data.datDaaCab
        End If

        If Not data.Resp.Body.AADContainer.ExciseMovementEaad Is Nothing Then
            With data.Resp.Body.AADContainer.ExciseMovementEaad
                data.datDaaCab.AadReferenceCode = .AadReferenceCode
                ' The sequence number comes from HeaderEaad, not from ExciseMovementEaad, so it is
                ' read from a different section than the ARC.
                data.datDaaCab.ArcSecuencia = data.Resp.Body.AADContainer.HeaderEaad.SequenceNumber
                data.datDaaCab.DateAndTimeOfValidationOfEaadRc = .DateAndTimeOfValidationOfEaad
            End With
        End If

        Return data.datDaaCab
    End Function

    ''' <summary>
    ''' Fills the consignee, the exemption data, the delivery place and the delivery customs office.
    ''' Each section is optional, and a missing section leaves its header fields untouched.
    ''' </summary>
    <Task()> Public Shared Function GetDAADatosDestino(ByVal data As EMCSIE801RcVX_DAA_Intra.DataGetDAADatos, ByVal services As ServiceProvider) As DataDaaCabecera

        If data.Resp Is Nothing OrElse data.Resp.Body Is Nothing OrElse data.Resp.Body.AADContainer Is Nothing Then : Return data.datDaaCab : End If

        If Not data.Resp.Body.AADContainer.ConsigneeTrader Is Nothing Then
            With data.Resp.Body.AADContainer.ConsigneeTrader
                data.datDaaCab.SYNOLORDestinatario = .Traderid
                data.datDaaCab.Destinatario = .TraderName
                ' The address joins street and number with one space, e.g. "Mayor" and "5" give
                ' "Mayor 5". An empty number leaves a trailing space, as in "Mayor ".
                data.datDaaCab.DireccionDestinatario = .StreetName & Space(1) & .StreetNumber
                data.datDaaCab.CodPostalDestinatario = .Postcode
                data.datDaaCab.PoblacionDestinatario = .City
            End With
        End If

        If Not data.Resp.Body.AADContainer.ComplementConsigneeTrader Is Nothing Then
            With data.Resp.Body.AADContainer.ComplementConsigneeTrader
                data.datDaaCab.EstadoMiembro = .MemberStateCode
                data.datDaaCab.NumeroCertificado = .SerialNumberOfCertificateOfExemption
            End With
        End If

        If Not data.Resp.Body.AADContainer.DeliveryPlaceTrader Is Nothing Then
            With data.Resp.Body.AADContainer.DeliveryPlaceTrader
                ' The delivery place's trader ID is stored as its CAE identifier.
                data.datDaaCab.IDCAELugarEntrega = .Traderid
                data.datDaaCab.RazonSocialLugarEntrega = .TraderName
                data.datDaaCab.DireccionLugarEntrega = .StreetName & Space(1) & .StreetNumber
                data.datDaaCab.CodPostalLugarEntrega = .Postcode
                data.datDaaCab.PoblacionLugarEntrega = .City
            End With
        End If

        If Not data.Resp.Body.AADContainer.DeliveryPlaceCustomsOffice Is Nothing Then
            With data.Resp.Body.AADContainer.DeliveryPlaceCustomsOffice
                ' The delivery customs office reference is stored in CodigoAduanaExportacion.
                data.datDaaCab.CodigoAduanaExportacion = .ReferenceNumber
            End With
        End If

        Return data.datDaaCab
    End Function

    ''' <summary>
    ''' Fills the guarantee type and the guarantor data. A missing MovementGuarantee section leaves
    ''' all of these fields as GetDAA created them.
    ''' </summary>
    <Task()> Public Shared Function GetDAADatosGarantia(ByVal data As EMCSIE801RcVX_DAA_Intra.DataGetDAADatos, ByVal services As ServiceProvider) As DataDaaCabecera

        If data.Resp Is Nothing OrElse data.Resp.Body Is Nothing OrElse data.Resp.Body.AADContainer Is Nothing Then : Return data.datDaaCab : End If

        If Not data.Resp.Body.AADContainer.MovementGuarantee Is Nothing Then
            With data.Resp.Body.AADContainer.MovementGuarantee
                ' Each reply code maps one-to-one to a value of the header's guarantor enum,
                ' stored as an Integer. A code not listed here leaves TipoGarante unchanged.
                Select Case .GuarantorTypeCode
                    Case GuarantorTypeCode.NoGarantizado
                        data.datDaaCab.TipoGarante = CInt(DataDaaCabecera.enumTipoGarante.NoGarantizado)
                    Case GuarantorTypeCode.TransportistaEnAduanaDeSalida
                        data.datDaaCab.TipoGarante = CInt(DataDaaCabecera.enumTipoGarante.TransportistaEnAduanaDeSalida)
                    Case GuarantorTypeCode.GeneralATodaLaUE
                        data.datDaaCab.TipoGarante = CInt(DataDaaCabecera.enumTipoGarante.GeneralATodaLaUE)
                    Case GuarantorTypeCode.TransportistaEnAduanaDeSalidaYGeneralATodaLaUE
                        data.datDaaCab.TipoGarante = CInt(DataDaaCabecera.enumTipoGarante.TransportistaEnAduanaDeSalidaYGeneralATodaLaUe)
                    Case GuarantorTypeCode.TransportistaEnAduanaDeSalidaYOperadorEnAduanaDeDestino
                        data.datDaaCab.TipoGarante = CInt(DataDaaCabecera.enumTipoGarante.TransportistaEnAduanaDeSalidaYOperadorEnAduanaDeDestino)
                    Case GuarantorTypeCode.OperadorEnAduanaDeDestino
                        data.datDaaCab.TipoGarante = CInt(DataDaaCabecera.enumTipoGarante.OperadorEnAduanaDeDestino)
                    Case GuarantorTypeCode.TransportistaEnAduanaDeSalidaYGeneralATodasLaUeYOperadorEnAduanaDeDestino
                        data.datDaaCab.TipoGarante = CInt(DataDaaCabecera.enumTipoGarante.TransportistaEnAduanaDeSalidaYGeneralATodasLaUeYOperadorEnAduanaDeDestino)
                    Case GuarantorTypeCode.GeneralATodasLaUeYOperadorEnAduanaDeDestino
                        data.datDaaCab.TipoGarante = CInt(DataDaaCabecera.enumTipoGarante.GeneralATodasLaUeYOperadorEnAduanaDeDestino)
                    Case GuarantorTypeCode.OperadorEnAduanaDeDestinoYGeneralATodasLaUe
                        data.datDaaCab.TipoGarante = CInt(DataDaaCabecera.enumTipoGarante.OperadorEnAduanaDeDestinoYGeneralATodasLaUe)
                    Case GuarantorTypeCode.GeneralATodasLaUeYTransportista
                        data.datDaaCab.TipoGarante = CInt(DataDaaCabecera.enumTipoGarante.GeneralATodasLaUeYTransportista)
                End Select

                ' Only the first guarantor is kept. Any further GuarantorTrader entries are
                ' ignored.
                If Not .GuarantorTrader Is Nothing AndAlso .GuarantorTrader.Count > 0 Then
                    With .GuarantorTrader(0)
                        data.datDaaCab.SYNOLORGarante = .TraderExciseNumber
                        data.datDaaCab.NumeroGarante = .VatNumber
                        data.datDaaCab.Garante = .TraderName
                        data.datDaaCab.DireccionGarante = .StreetName & Space(1) & .StreetNumber
                        data.datDaaCab.CodigoPostalDireccionGarante = .Postcode
                        data.datDaaCab.PoblacionGarante = .City
                    End With
                End If
            End With
        End If

        Return data.datDaaCab
    End Function

    ''' <summary>
    ''' Fills journey time, destination type, transport organizer, transport mode, the transport
    ''' arranger and the first carrier. It also adds one transport detail per TransportDetails entry
    ''' of the reply.
    ''' </summary>
    <Task()> Public Shared Function GetDAADatosTransporte(ByVal data As EMCSIE801RcVX_DAA_Intra.DataGetDAADatos, ByVal services As ServiceProvider) As DataDaaCabecera
        Dim datDaaDetTrans As DataDaaDetalleTransporte

        If data.Resp Is Nothing OrElse data.Resp.Body Is Nothing OrElse data.Resp.Body.AADContainer Is Nothing Then : Return data.datDaaCab : End If

        If Not data.Resp.Body.AADContainer.HeaderEaad Is Nothing Then
            With data.Resp.Body.AADContainer.HeaderEaad
                data.datDaaCab.DuracionTransporte = .JourneyTime
                ' Destination codes map one-to-one to the header enum. An unlisted code leaves
                ' CodigoTipoDestino unchanged.
                Select Case .DestinationTypeCode
                    Case DestinationTypeCode.DestinoNormal
                        data.datDaaCab.CodigoTipoDestino = DataDaaCabecera.enumTipoDestino.DestinoNormal
                    Case DestinationTypeCode.Interrumpido
                        data.datDaaCab.CodigoTipoDestino = DataDaaCabecera.enumTipoDestino.Interrumpido
                    Case DestinationTypeCode.OperacionIniciadaModificadaConFin
                        data.datDaaCab.CodigoTipoDestino = DataDaaCabecera.enumTipoDestino.OperacionIniciadaModificadaConFin
                    Case DestinationTypeCode.OperacionFinalizadaReenvioDeProductos
                        data.datDaaCab.CodigoTipoDestino = DataDaaCabecera.enumTipoDestino.OperacionFinalizadaReenvioDeProductos
                    Case DestinationTypeCode.RechazadoReenvioDeProductos
                        data.datDaaCab.CodigoTipoDestino = DataDaaCabecera.enumTipoDestino.RechazadoReenvioDeProductos
                    Case DestinationTypeCode.OperacionFinalizadaDevolucion 'Corección
                        data.datDaaCab.CodigoTipoDestino = DataDaaCabecera.enumTipoDestino.OperacionFinalizadaDevolucion
                    Case DestinationTypeCode.RechazoDevolucion
                        data.datDaaCab.CodigoTipoDestino = DataDaaCabecera.enumTipoDestino.RechazoDevolucion
                    Case DestinationTypeCode.RechazoDevolucionReenvioProductos
                        data.datDaaCab.CodigoTipoDestino = DataDaaCabecera.enumTipoDestino.RechazoDevolucionReenvioProductos
                End Select
                ' The transport organizer maps to the header enum as an Integer. An unlisted value
                ' leaves OrganizacionTransporte unchanged.
                Select Case .TransportArrangement
                    Case TransportArrangement.Expedidor
                        data.datDaaCab.OrganizacionTransporte = CInt(DataDaaCabecera.enumOrganismoTransporte.Expedidor)
                    Case TransportArrangement.Destinatario
                        data.datDaaCab.OrganizacionTransporte = CInt(DataDaaCabecera.enumOrganismoTransporte.Destinatario)
                    Case TransportArrangement.ResponsableDelTransporte
                        data.datDaaCab.OrganizacionTransporte = CInt(DataDaaCabecera.enumOrganismoTransporte.ResponsableDelTransporte)
                    Case TransportArrangement.Transportista
                        data.datDaaCab.OrganizacionTransporte = CInt(DataDaaCabecera.enumOrganismoTransporte.Transportista)
                End Select
            End With
        End If

        If Not data.Resp.Body.AADContainer.TransportMode Is Nothing Then
            With data.Resp.Body.AADContainer.TransportMode
                data.datDaaCab.IDModoTransporte = .TransportModeCode
                If Not .ComplementaryInformation Is Nothing Then
                    ' The complementary information is optional and is read only when present.
                    data.datDaaCab.InfoExtraMedioTransporte = .ComplementaryInformation.Value
                End If
            End With
        End If

        If Not data.Resp.Body.AADContainer.TransportArrangerTrader Is Nothing Then
            With data.Resp.Body.AADContainer.TransportArrangerTrader
                ' The arranger is identified by VAT number, not by an excise number. The address
                ' follows the same "street number" rule as the other parties.
                data.datDaaCab.NIFResponsableTransporte = .VatNumber
                data.datDaaCab.ResponsableTransporte = .TraderName
                data.datDaaCab.DireccionResponableTransporte = .StreetName & Space(1) & .StreetNumber
                data.datDaaCab.CodigoPostalResponableTransporte = .Postcode
                data.datDaaCab.PoblacionResponableTransporte = .City
            End With
        End If

        If Not data.Resp.Body.AADContainer.FirstTransporterTrader Is Nothing Then
            With data.Resp.Body.AADContainer.FirstTransporterTrader
                data.datDaaCab.NIFTransportista = .VatNumber
                data.datDaaCab.Transportista = .TraderName
                data.datDaaCab.DireccionTransportista = .StreetName & Space(1) & .StreetNumber
                data.datDaaCab.CodigoPostalTransportista = .Postcode
                data.datDaaCab.PoblacionTransportista = .City
            End With
        End If

        ' Each TransportDetails entry becomes one DataDaaDetalleTransporte, stamped with the
        ' header's current IDDaa and appended to its Transportes list.
        If Not data.Resp.Body.AADContainer.TransportDetails Is Nothing AndAlso data.Resp.Body.AADContainer.TransportDetails.Count > 0 Then
            For Each detalle As TransportDetailsType In data.Resp.Body.AADContainer.TransportDetails
                With detalle
                    datDaaDetTrans = New DataDaaDetalleTransporte()
                    datDaaDetTrans.IDDaa = data.datDaaCab.IDDaa
                    datDaaDetTrans.UnidadTransporte = .TransportUnitCode
                    datDaaDetTrans.IdentidadUnidadTransporte = .IdentityOfTransportUnits
                    datDaaDetTrans.IdentidadPrecintoComercial = .CommercialSealIdentification

                    data.datDaaCab.Transportes.Add(datDaaDetTrans)
                End With
            Next
        End If

        Return data.datDaaCab
    End Function

    ''' <summary>
    ''' Adds one DataDaaDetalleDocumento per DocumentCertificate entry, stamped with the header's
    ''' IDDaa.
    ''' </summary>
    <Task()> Public Shared Function GetDAADatosDocumentos(ByVal data As EMCSIE801RcVX_DAA_Intra.DataGetDAADatos, ByVal services As ServiceProvider) As DataDaaCabecera
        Dim datDaaDocum As DataDaaDetalleDocumento

        If data.Resp Is Nothing OrElse data.Resp.Body.AADContainer Is Nothing Then : Return data.datDaaCab : End If

        If Not data.Resp.Body.AADContainer.DocumentCertificate Is Nothing AndAlso data.Resp.Body.AADContainer.DocumentCertificate.Count > 0 Then
            For Each documento As DocumentCertificateType In data.Resp.Body.AADContainer.DocumentCertificate
                With documento
                    datDaaDocum = New DataDaaDetalleDocumento()
                    datDaaDocum.IDDaa = data.datDaaCab.IDDaa
                    ' Description and reference are optional. A missing one leaves that property
                    ' of the document as its constructor set it.
                    If Not .DocumentDescription Is Nothing Then : datDaaDocum.Descripcion = .DocumentDescription.Value : End If
                    If Not .ReferenceOfDocument Is Nothing Then : datDaaDocum.ReferenciaDoc = .ReferenceOfDocument.Value : End If

                    data.datDaaCab.Documentos.Add(datDaaDocum)
                End With
            Next
        End If
        Return data.datDaaCab
    End Function

#End Region

#Region "GetDaaDatosLineas"

    ''' <summary>
    ''' Fills the wine-specific fields of one DAA line from the WineProduct of its reply item and
    ''' adds one DataDaaLineaOperacion per wine operation. Without a WineProduct, the line is
    ''' returned unchanged.
    ''' </summary>
    <Task()> Public Shared Function GetDAADatosLineasOperaciones(ByVal data As EMCSIE801RcVX_DAA_Intra.DataGetDAALineasDatos, ByVal services As ServiceProvider) As DataDaaLinea
        Dim datDaaLineaOp As DataDaaLineaOperacion

        If data.Partida Is Nothing OrElse data.Partida.WineProduct Is Nothing Then : Return data.Linea : End If

        If Not data.Partida.WineProduct Is Nothing Then
            With data.Partida.WineProduct
                data.Linea.CodigoZonaVitivinicola = .WineGrowingZoneCode
                ' Categories map one-to-one to the line enum as Integers. An unlisted category
                ' leaves CategoriaProductoVitivinicola unchanged.
                Select Case .WineProductCategory
                    Case CategoryOfWineProduct.NoEspumoso
                        data.Linea.CategoriaProductoVitivinicola = CInt(DataDaaLinea.enumCategorProductoVitivinicola.NoEspumoso)
                    Case CategoryOfWineProduct.Espumoso
                        data.Linea.CategoriaProductoVitivinicola = CInt(DataDaaLinea.enumCategorProductoVitivinicola.Espumoso)
                    Case CategoryOfWineProduct.Aromatizado
                        data.Linea.CategoriaProductoVitivinicola = CInt(DataDaaLinea.enumCategorProductoVitivinicola.Aromatizado)
                    Case CategoryOfWineProduct.BebidaAromatizadaAVino
                        data.Linea.CategoriaProductoVitivinicola = CInt(DataDaaLinea.enumCategorProductoVitivinicola.BebidaAromatizadaAVino)
                    Case CategoryOfWineProduct.CocktelAromatizadodeProductosVitivinicolas
                        data.Linea.CategoriaProductoVitivinicola = CInt(DataDaaLinea.enumCategorProductoVitivinicola.CocktelAromatizadodeProductosVitivinicolas)
                End Select
                If Not .OtherInformation Is Nothing Then
                    data.Linea.InfoExtraVitivinicola = .OtherInformation.Value
                End If
                ' The third country of origin is copied as given by the reply.
                data.Linea.IDPaisOrigen = .ThirdCountryOfOrigin
                'Esto es para el Registro de Elaborador
                If Not data.Partida.WineProduct.WineOperation Is Nothing Then
                    For Each operacion As WineOperationType In data.Partida.WineProduct.WineOperation
                        With operacion
                            datDaaLineaOp = New DataDaaLineaOperacion()
                            ' Operations are linked by IDDaaLinea, so the line's ID must already
                            ' be set before this task runs.
                            datDaaLineaOp.IDDaaLinea = data.Linea.IDDaaLinea
                            datDaaLineaOp.CodigoManipulacionVitivinicola = .WineOperationCode
                            data.Linea.Operaciones.Add(datDaaLineaOp)
                        End With
                    Next
                End If
            End With
        End If
        Return data.Linea
    End Function

    ''' <summary>
    ''' Adds one DataDaaLineaPaquete per Package entry of the reply item, linked to the line through
    ''' IDDaaLinea. An item without packages returns the line unchanged.
    ''' </summary>
    <Task()> Public Shared Function GetDAADatosLineasEmbalajes(ByVal data As EMCSIE801RcVX_DAA_Intra.DataGetDAALineasDatos, ByVal services As ServiceProvider) As DataDaaLinea
        Dim datDaaLineaPaquete As DataDaaLineaPaquete

        If data.Partida Is Nothing OrElse data.Partida.Package Is Nothing Then : Return data.Linea : End If

        If Not data.Partida.Package Is Nothing Then
            For Each paquete As PackageType In data.Partida.Package
                With paquete
                    datDaaLineaPaquete = New DataDaaLineaPaquete()
                    datDaaLineaPaquete.IDDaaLinea = data.Linea.IDDaaLinea
                    datDaaLineaPaquete.IDTipoEmbalaje = .KindOfPackages
                    datDaaLineaPaquete.NumeroBultos = .NumberOfPackages
                    datDaaLineaPaquete.IdentificadorPrecinto = .CommercialSealIdentification
                    If Not .SealInformation Is Nothing Then
                        ' Seal information is optional and is copied only when present.
                        datDaaLineaPaquete.InformacionPrecinto = .SealInformation.Value
                    End If
                    data.Linea.Paquetes.Add(datDaaLineaPaquete)
                End With
            Next
        End If
        Return data.Linea
    End Function

#End Region

    ''' <summary>
    ''' State shared by GetDAA and its GetDAADatos* tasks: the header being built and the reply it
    ''' is built from. Each task writes into datDaaCab.
    ''' </summary>
    <Serializable()> _
    Public Class DataGetDAADatos
        Public datDaaCab As DataDaaCabecera
        Public Resp As Cyrinex.Expertis.Business.EMCS.IE801Rc_DAA_Intra.CD801AType

        Public Sub New(ByVal datDaaCab As DataDaaCabecera, ByVal Resp As Cyrinex.Expertis.Business.EMCS.IE801Rc_DAA_Intra.CD801AType)
            Me.datDaaCab = datDaaCab
            Me.Resp = Resp
        End Sub

    End Class

    ''' <summary>
    ''' Argument for the per-line tasks: the DAA line being filled and the reply item (Partida) its
    ''' product, wine and package data come from.
    ''' </summary>
    <Serializable()> _
    Public Class DataGetDAALineasDatos
        Public Linea As DataDaaLinea
        Public Partida As Cyrinex.Expertis.Business.EMCS.IE801Rc_DAA_Intra.BodyEaadType

        Public Sub New(ByVal Linea As DataDaaLinea, ByVal Partida As Cyrinex.Expertis.Business.EMCS.IE801Rc_DAA_Intra.BodyEaadType)
            Me.Linea = Linea
            Me.Partida = Partida
        End Sub

    End Class

End Class

#End Region
