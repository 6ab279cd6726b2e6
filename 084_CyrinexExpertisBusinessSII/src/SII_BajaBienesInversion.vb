' Builds the cancellation message for investment-good records and then stores the reply that comes
' back for it. PrepararMensajeBajaBienesInversion reads the requested rows from the BajaSII view.
' It builds a header from them with GetCabeceraBajaBienesInversion and one record per good with
' GetRegistrosBajaBienesInversion. Alongside the message it returns a hashtable that maps a key
' from GetIDSIIKey to the invoice and good identifiers. TratarRespuestaBajaBienesInversion later
' rebuilds the same key for each reply line to find those identifiers, then saves control, line
' and detail rows in one transaction.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII.BienesInversion
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

''' <summary>
''' Of these view names, only BajaSII is read in this file.
''' </summary>
Public Module BIENES_INVERSION_VIEWS
    Public CabeceraAltas As String = "vSIICabeceraAltas"
    Public CabeceraModif As String = "vSIICabeceraModificaciones"
    Public CabeceraConsultaSII As String = "vSIICabeceraConsultaSII"
    Public RegistrosDeclarar As String = "vSIIFBI"
    Public BajaSII As String = "vSIIFBIBajaSII"
End Module

<Serializable()> _
Public Class DataBienInversion
    Public IDFactura As Integer
    Public IDBienInversion As String

    Sub New(ByVal IDFactura As Integer, ByVal IDBienInversion As String)
        Me.IDFactura = IDFactura
        Me.IDBienInversion = IDBienInversion
    End Sub
End Class

''' <summary>
''' Carries the invoice identifier and good identifier to GetIDSIIKey. Building this the same way
''' when sending and when reading the reply keeps the two keys equal.
''' </summary>
<Serializable()> _
Public Class DataGetIDSIIKey
    Public IDFactura As IDFacturaComunitariaType
    Public IDBien As String

    Sub New(ByVal IDFactura As IDFacturaComunitariaType, ByVal IDBien As String)
        Me.IDFactura = IDFactura
        Me.IDBien = IDBien
    End Sub
End Class

Public Class SII_BajaBienesInversion
    ''' <summary>
    ''' Returns Nothing when no IDs are given or the view returns no rows. Otherwise it returns the
    ''' header and records to send, plus the key-to-identifiers table that the reply handler needs
    ''' later.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeBajaBienesInversion(ByVal data As DataBajaBienesInversion, ByVal services As ServiceProvider) As DataBajaBienesInversionResult
        If data Is Nothing OrElse data.IDs Is Nothing OrElse data.IDs.Count = 0 Then Exit Function

        ' The maximum comes from a parameter. For example, with a maximum of 100, passing 101 IDs
        ' triggers the error before any query runs.
        Dim intMaxNumRegs As Integer = New SIIParametro().SIINumMaxRegistros
        If data.IDs.Count > intMaxNumRegs Then
            ApplicationService.GenerateError("No se pueden enviar más de {0} registros a la vez, deberá paginarlos.", Quoted(intMaxNumRegs))
        End If

        ' Each ID adds an ID = value item joined by Or, so the query returns rows matching any
        ' requested ID. For example, IDs "A" and "B" give ID = A Or ID = B.
        Dim fltBaja As New Filter(FilterUnionOperator.Or)
        For Each ID As String In data.IDs
            fltBaja.Add(New FilterItem("ID", ID))
        Next

        data.dtRegsBaja = New DataEngine().Filter(BIENES_INVERSION_VIEWS.BajaSII, fltBaja)

        If Not data.dtRegsBaja Is Nothing AndAlso data.dtRegsBaja.Rows.Count > 0 Then
            Dim objLRBaja As New BajaLRBienesInversion
            ' The header is taken from the first returned row only.
            objLRBaja.Cabecera = ProcessServer.ExecuteTask(Of DataTable, CabeceraSiiBaja)(AddressOf GetCabeceraBajaBienesInversion, data.dtRegsBaja, services)

            Dim objRegBaja As DataGetRegistrosBajaBienesInversionResult = ProcessServer.ExecuteTask(Of DataTable, DataGetRegistrosBajaBienesInversionResult)(AddressOf GetRegistrosBajaBienesInversion, data.dtRegsBaja, services)
            ' Stays Nothing when the record builder returns Nothing, and is passed on that way.
            Dim htEnvio As Hashtable
            If Not objRegBaja Is Nothing Then
                objLRBaja.RegistroLRBajaBienesInversion = objRegBaja.RegsSII
                htEnvio = objRegBaja.RegsExpertis
            End If

            Return New DataBajaBienesInversionResult(objLRBaja, htEnvio)
        End If
    End Function

    ''' <summary>
    ''' Returns Nothing when the header data fails validation. NIFRepresentante is copied only when
    ''' it is non-empty, so a blank value leaves the field unset.
    ''' </summary>
    <Task()> Public Shared Function GetCabeceraBajaBienesInversion(ByVal dtCabecera As DataTable, ByVal services As ServiceProvider) As CabeceraSiiBaja
        If ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf SIIGeneral.ValidarDatosCabecera, dtCabecera, services) Then
            Dim objCabeceraSII As SIIAuxTypes.CabeceraSii = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.CabeceraSii)(AddressOf SIIAuxTypes.GetCabeceraSii, dtCabecera.Rows(0), services)

            Dim objCab As New CabeceraSiiBaja()
            objCab.IDVersionSii = objCabeceraSII.IDVersionSii

            Dim objTitular As New PersonaFisicaJuridicaESType
            objTitular.NIF = objCabeceraSII.Titular.NIF
            objTitular.NombreRazon = objCabeceraSII.Titular.NombreRazon
            If Length(objCabeceraSII.Titular.NIFRepresentante) > 0 Then objTitular.NIFRepresentante = objCabeceraSII.Titular.NIFRepresentante
            objCab.Titular = objTitular

            Return objCab
        End If
    End Function

    ''' <summary>
    ''' Groups rows by invoice and turns each row into one record. A row that throws is logged and
    ''' left out, while the other rows continue.
    ''' </summary>
    <Task()> Public Shared Function GetRegistrosBajaBienesInversion(ByVal dtRegsBaja As DataTable, ByVal services As ServiceProvider) As DataGetRegistrosBajaBienesInversionResult
        ' Distinct invoice IDs in first-seen order. For example, rows with IDFactura 5, 5, 7 give
        ' [5, 7].
        Dim aArrIDsFacturas As List(Of Integer) = (From c In dtRegsBaja Select CType(c("IDFactura"), Integer)).Distinct.ToList

        Dim arrBajas(-1) As LRBajaBienesInversionType
        Dim htEnvio As New Hashtable
        Dim arrIDs(-1) As String
        For Each intIDFactura As Integer In aArrIDsFacturas
            ' Copied into a local that the query below filters on.
            Dim IDFact As Integer = intIDFactura
            Dim objDtLineas As DataTable = (From c In dtRegsBaja Where c("IDFactura") = IDFact Select c).ToList.CopyToDataTable

            For Each objFila As DataRow In objDtLineas.Rows
                Try
                    ' Cleared for each row, so each DataInfoBienesInversion holds exactly one good
                    ' identifier.
                    ReDim arrIDs(-1)
                    Dim objRowLRBajaBienesInv As New LRBajaBienesInversionType

                    objRowLRBajaBienesInv.PeriodoLiquidacion = ProcessServer.ExecuteTask(Of DataRow, RegistroSiiPeriodoLiquidacion)(AddressOf SII_BienesInversionGeneral.GetRegistroPeriodoImpositivo, objFila, services)
                    objRowLRBajaBienesInv.IDFactura = ProcessServer.ExecuteTask(Of DataRow, IDFacturaComunitariaType)(AddressOf GetIDFactura, objFila, services)

                    ' Concatenating with String.Empty turns a DBNull column into an empty string.
                    objRowLRBajaBienesInv.IdentificacionBien = objFila("IdentificacionBien") & String.Empty

                    ' Grows the array by one slot and fills the last slot.
                    ReDim Preserve arrIDs(arrIDs.Length)
                    arrIDs(arrIDs.Length - 1) = objRowLRBajaBienesInv.IdentificacionBien

                    Dim objInfoReg As New DataInfoBienesInversion(IDFact, arrIDs)

                    Dim IDKeyEnvio As String = ProcessServer.ExecuteTask(Of DataGetIDSIIKey, String)(AddressOf SII_BienesInversionGeneral.GetIDSIIKey, New DataGetIDSIIKey(objRowLRBajaBienesInv.IDFactura, objRowLRBajaBienesInv.IdentificacionBien), services)
                    ' Two rows producing the same key overwrite each other, and the last one wins.
                    htEnvio(IDKeyEnvio) = objInfoReg

                    ' Appended only after every earlier step succeeded, so a row that failed is
                    ' never sent.
                    ReDim Preserve arrBajas(arrBajas.Length)
                    arrBajas(arrBajas.Length - 1) = objRowLRBajaBienesInv
                Catch ex As Exception
                    ' The message names the good and the invoice number, then the exception text
                    ' on a new line. It is appended to the shared LogProcess errors.
                    Dim objError As New ClassErrors
                    objError.MessageError = ParseFormatString(AdminData.GetMessageText("Se ha producido un error al enviar el Bien {0} de la Factura {1}, no se enviará:{2}{3}"), _
                            Quoted(objFila("IdentificacionBien")), Quoted(objFila("NFactura")), vbNewLine, ex.Message)

                    Dim objLog As LogProcess = services.GetService(Of LogProcess)()
                    ReDim Preserve objLog.Errors(objLog.Errors.Count)
                    objLog.Errors(objLog.Errors.Count - 1) = objError
                End Try
            Next
        Next

        Return New DataGetRegistrosBajaBienesInversionResult(arrBajas, htEnvio)
    End Function

    ''' <summary>
    ''' Converts the invoice key read from the row into the message's invoice type. An IDOtroType
    ''' issuer is converted through ConvertirOtroID, and any other issuer value is copied as is.
    ''' </summary>
    <Task()> Public Shared Function GetIDFactura(ByVal data As DataRow, ByVal services As ServiceProvider) As IDFacturaComunitariaType
        Dim objKey As SIIAuxTypes.IDFacturaOtroID = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.IDFacturaOtroID)(AddressOf SIIAuxTypes.GetIDFacturaOtroID, data, services)

        Dim objIdFac As New IDFacturaComunitariaType()
        Dim objIDEmisorFactura As New IDFacturaComunitariaTypeIDEmisorFactura

        If TypeOf objKey.IDEmisorFactura Is SIIAuxTypes.IDOtroType Then
            objIDEmisorFactura.Item = ProcessServer.ExecuteTask(Of SIIAuxTypes.IDOtroType, IDOtroType)( _
                AddressOf SII_BienesInversionGeneral.ConvertirOtroID, _
                CType(objKey.IDEmisorFactura, SIIAuxTypes.IDOtroType), _
                services)
        Else
            objIDEmisorFactura.Item = objKey.IDEmisorFactura
        End If

        ' The counterpart name is set only when the column has content.
        If Length(data("ContraparteNombreRazon")) > 0 Then objIDEmisorFactura.NombreRazon = data("ContraparteNombreRazon")
        objIdFac.IDEmisorFactura = objIDEmisorFactura
        objIdFac.NumSerieFacturaEmisor = objKey.NumSerieFacturaEmisor
        objIdFac.FechaExpedicionFacturaEmisor = objKey.FechaExpedicionFacturaEmisor

        Return objIdFac
    End Function

    ''' <summary>
    ''' Returns Nothing when there is no reply. Otherwise it records the reply on the control row,
    ''' adds one line per reply line with detail rows, and returns the LogProcess filled with errors
    ''' and created elements.
    ''' </summary>
    <Task()> Public Shared Function TratarRespuestaBajaBienesInversion(ByVal data As DataTratarRespuestaBajaBienesInversion, ByVal services As ServiceProvider) As LogProcess
        If Not data.Result Is Nothing Then
            ' Tratar respuesta
            Dim objLR As RespuestaLRBajaBienesInversionType = data.Result
            Dim dtCtrlEnvio As DataTable = New SIIControlEnvio().SelOnPrimaryKey(data.IDSIIControlEnvio)

            ' When no control row exists for the ID, only the line and detail tables receive new
            ' rows.
            If dtCtrlEnvio.Rows.Count > 0 Then
                Dim drCtrlEnvio As DataRow = dtCtrlEnvio.Rows(0)

                drCtrlEnvio("FicheroRecibido") = data.NombreFicheroRespuesta
                drCtrlEnvio("EstadoEnvio") = CInt(objLR.EstadoEnvio)
                If Length(objLR.CSV) > 0 Then drCtrlEnvio("CSV") = objLR.CSV
            End If

            Dim dtCtrlEnvioLinea As DataTable = New SIIControlEnvioLinea().Filter(New FilterItem("IDSIIControlEnvio", data.IDSIIControlEnvio))
            ' Loads no rows, which gives an empty table with the detail schema that the new rows
            ' are added to.
            Dim dtCtrlEnvioLineaDeta As DataTable = New SIIControlEnvioLineaDetalle().Filter(New NoRowsFilterItem)
            Dim objLogProcess As LogProcess = services.GetService(Of LogProcess)()
            For Each objLinea As RespuestaBienBajaType In objLR.RespuestaLinea
                Dim objIDFactura As IDFacturaComunitariaType = objLinea.IDFactura

                ' Built the same way as in GetRegistrosBajaBienesInversion, so it finds the entry
                ' stored when the message was prepared.
                Dim IDKey As String = ProcessServer.ExecuteTask(Of DataGetIDSIIKey, String)(AddressOf SII_BienesInversionGeneral.GetIDSIIKey, New DataGetIDSIIKey(objIDFactura, objLinea.IdentificacionBien), services)

                Dim NewIDLinea As Guid = Guid.NewGuid
                Dim objNewRowLin As DataRow = dtCtrlEnvioLinea.NewRow

                objNewRowLin("IDSIIControlEnvioLinea") = NewIDLinea
                objNewRowLin("IDSIIControlEnvio") = data.IDSIIControlEnvio
                ' For an IDOtroType issuer, only its ID is stored. Otherwise the item is stored
                ' directly.
                If TypeOf objIDFactura.IDEmisorFactura.Item Is IDOtroType Then
                    objNewRowLin("IDEmisor") = CType(objIDFactura.IDEmisorFactura.Item, IDOtroType).ID
                Else
                    objNewRowLin("IDEmisor") = objIDFactura.IDEmisorFactura.Item
                End If
                objNewRowLin("NombreRazon") = objIDFactura.IDEmisorFactura.NombreRazon
                objNewRowLin("NumSerieFacturaEmisor") = objIDFactura.NumSerieFacturaEmisor
                Dim dtFechaOriginoEmisionFacturaEmisor As Date = ProcessServer.ExecuteTask(Of String, Date)(AddressOf SIIGeneral.AplicarFormatoFechaOrigenSII, objIDFactura.FechaExpedicionFacturaEmisor, services)
                ' The date is written only when the converted value is not Date.MinValue.
                If Nz(dtFechaOriginoEmisionFacturaEmisor, Date.MinValue) <> Date.MinValue Then objNewRowLin("FechaFacturaExpedicionEmisor") = dtFechaOriginoEmisionFacturaEmisor
                objNewRowLin("EstadoRegistro") = objLinea.EstadoRegistro

                ' AceptadoConErrores and Incorrecto add an error with the invoice number and
                ' description, and Correcto adds a created element. Any other state adds neither.
                Select Case objLinea.EstadoRegistro
                    Case EstadoRegistroType.AceptadoConErrores, EstadoRegistroType.Incorrecto
                        Dim objError As New ClassErrors(objIDFactura.NumSerieFacturaEmisor, objLinea.DescripcionErrorRegistro)
                        ReDim Preserve objLogProcess.Errors(objLogProcess.Errors.Count)
                        objLogProcess.Errors(objLogProcess.Errors.Count - 1) = objError
                    Case EstadoRegistroType.Correcto
                        Dim objResult As New CreateElement
                        objResult.NElement = objIDFactura.NumSerieFacturaEmisor
                        ReDim Preserve objLogProcess.CreatedElements(objLogProcess.CreatedElements.Count)
                        objLogProcess.CreatedElements(objLogProcess.CreatedElements.Count - 1) = objResult
                End Select

                If Length(objLinea.CodigoErrorRegistro) > 0 Then objNewRowLin("CodigoError") = objLinea.CodigoErrorRegistro
                If Length(objLinea.DescripcionErrorRegistro) > 0 Then objNewRowLin("DescripcionError") = objLinea.DescripcionErrorRegistro

                ' A reply line whose key was not recorded at send time gets no IDFacturaInversion
                ' and no detail rows.
                If data.RegsEnviados.ContainsKey(IDKey) Then
                    Dim objInfoReg As DataInfoBienesInversion = data.RegsEnviados(IDKey)
                    If Not objInfoReg Is Nothing Then
                        Dim intIDFacturaInv As Integer = objInfoReg.IDFactura
                        objNewRowLin("IDFacturaInversion") = intIDFacturaInv
                        Dim arrIDElementos() As String = objInfoReg.IDElementos
                        ' One detail row per stored good identifier, linked to the line through
                        ' NewIDLinea.
                        If Not arrIDElementos Is Nothing AndAlso arrIDElementos.Count > 0 Then
                            For Each strIDElemento As String In arrIDElementos
                                Dim objNewRowDet As DataRow = dtCtrlEnvioLineaDeta.NewRow
                                objNewRowDet("IDSIIControlEnvioLinea") = NewIDLinea
                                objNewRowDet("IDSIIControlEnvioLineaDetalle") = Guid.NewGuid
                                objNewRowDet("IDElemento") = strIDElemento
                                dtCtrlEnvioLineaDeta.Rows.Add(objNewRowDet)
                            Next
                        End If
                    End If
                End If

                dtCtrlEnvioLinea.Rows.Add(objNewRowLin)
            Next

            ' The control row is saved before lines and lines before details, matching how lines
            ' reference the control ID and details reference line IDs.
            AdminData.BeginTx()

            BusinessHelper.UpdateTable(dtCtrlEnvio)
            BusinessHelper.UpdateTable(dtCtrlEnvioLinea)
            BusinessHelper.UpdateTable(dtCtrlEnvioLineaDeta)

            AdminData.CommitTx(True)

            Return objLogProcess
        End If
    End Function

End Class
