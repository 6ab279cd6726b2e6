' Handles the IE818 receipt certificate for intra-community movements in both directions.
' TratarFicheroAEAT_IE818 takes a reply from AEAT, either a response or an error message, and
' writes DAA control rows for it. For a success response it also stamps the DAA header with the
' last message identifier and file name. PrepararMensajeCertificadoRecepcionMercancias reads the
' certificate header view for one DAA and validates it. It then has the root, header and body
' tasks fill the outgoing message from a shared DataProcesoCertificacion. GetUrlService picks the
' web service endpoint from EMCSSettings.
Option Compare Text
Imports Cyrinex.Expertis.Business.General.EMCS
Imports Cyrinex.Expertis.Business.EMCS.Utilidades
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.EMCS.Entidades
Imports Cyrinex.Expertis.Business.EMCS.CSV
Imports Cyrinex.Expertis.Business.General.Entidades

Partial Public Class EMCSIE818VX_CertRecep_Intra

  ''' <summary>
  ''' Carries one AEAT reply to TratarFicheroAEAT_IE818. Only one of Resp or Err is normally set;
  ''' when both are set, Err wins and Resp is ignored. GuardarFichero defaults to True, so the reply
  ''' is saved to disk unless the caller says otherwise.
  ''' </summary>
  <Serializable()> Public Class DataTratarFicheroAEAT_IE818
    Public IDDaa As Guid
    Public Resp As IE818_CertRecep_Intra.CD818AType1
    Public Err As IE818_CertRecep_Intra.CD704AType
    Public RutaFicheroEnvio As String
    Public GuardarFichero As Boolean
    ''' <summary>
    ''' The constructor does not set this field. When it is left empty, TratarFicheroAEAT_IE818 uses
    ''' the current time formatted with ETIQ_General.FORMATO_FECHA_ID instead.
    ''' </summary>
    Public MessageIdentifierExpertis As String
    Public Sub New(ByVal IDDaa As Guid, ByVal Resp As IE818_CertRecep_Intra.CD818AType1, ByVal Err As IE818_CertRecep_Intra.CD704AType, ByVal RutaFicheroEnvio As String, Optional ByVal GuardarFichero As Boolean = True)
      Me.IDDaa = IDDaa
      Me.Resp = Resp
      Me.Err = Err
      Me.RutaFicheroEnvio = RutaFicheroEnvio
      Me.GuardarFichero = GuardarFichero
    End Sub
  End Class
  ''' <summary>
  ''' In test mode the production URL is replaced by the test URL, even when the production one is
  ''' set. Appending String.Empty turns a Nothing setting into an empty string, so Length returns 0
  ''' instead of failing. Either empty URL raises an error through GenerateError.
  ''' </summary>
  <Task()> Public Shared Function GetUrlService(ByVal data As Object, ByVal services As ServiceProvider) As String
    Dim url As String = EMCSSettings.Ie818VX & String.Empty
    If EMCSSettings.ModoPruebas Then
      url = EMCSSettings.Ie818VXPruebas() & String.Empty
      If Length(url) = 0 Then
        ApplicationService.GenerateError("El archivo de configuración de los servicios EMCS no está configurado correctamente. Modo Pruebas.")
      End If
    End If
    If Length(url) = 0 Then
      ApplicationService.GenerateError("El archivo de configuración de los servicios EMCS no está configurado correctamente.")
    End If
    Return (url)
  End Function
  <Task()> Public Shared Sub TratarFicheroAEAT_IE818(ByVal data As DataTratarFicheroAEAT_IE818, ByVal services As ServiceProvider)
    ' With neither a response nor an error there is nothing to record, so the method returns
    ' without writing anything.
    If data Is Nothing OrElse (data.Resp Is Nothing AndAlso data.Err Is Nothing) Then Exit Sub

    Dim de As New BdgDAAControlEMCS
    Dim MessageIdentifierExpertis As String
    If Length(data.MessageIdentifierExpertis) > 0 Then
      MessageIdentifierExpertis = data.MessageIdentifierExpertis
    Else
      MessageIdentifierExpertis = Format(Now, ETIQ_General.FORMATO_FECHA_ID)
    End If

    Dim FicheroProcesado As String
    ' When saving, the reply is written with GrabarFichero, with the error preferred over the
    ' response. A control row with status Normal then records that a reply arrived. The saved
    ' file's path is used by every later row; without saving, the path given by the caller is used
    ' unchanged.
    If data.GuardarFichero Then
      Dim gFichero As EMCSGeneral.DataGrabarFicheroResult
      If Not data.Err Is Nothing Then
        Dim dGrabarFichero As New EMCSGeneral.DataGrabarFichero(data.Err, enumEMCSGrabarAduanetTipoFichero.CertifRecepcionIntra, True, data.RutaFicheroEnvio, False)
        ' Marks the saved file as an AEAT error reply rather than a regular response.
        dGrabarFichero.AEATError = True
        gFichero = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, dGrabarFichero, services)
      ElseIf Not data.Resp Is Nothing Then
        Dim dGrabarFichero As New EMCSGeneral.DataGrabarFichero(data.Resp, enumEMCSGrabarAduanetTipoFichero.CertifRecepcionIntra, True, data.RutaFicheroEnvio, False)
        gFichero = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, dGrabarFichero, services)
      End If
      ' The guard at the method start ensures that one of the two branches above ran, so gFichero
      ' is set at this point.
      Dim dDatosControl As New DataDaaControlEMCS
      dDatosControl.IDDaaControl = Guid.NewGuid
      dDatosControl.IDDaa = data.IDDaa
      dDatosControl.Fichero = gFichero.RutaFicheroProcesado
      dDatosControl.FicheroProcesado = gFichero.RutaFicheroProcesado
      dDatosControl.MessageIdentifierExpertis = MessageIdentifierExpertis
      dDatosControl.CodigoError = CInt(EMCSEstadoCertifProd.Normal)
      dDatosControl.DescError = ParseFormatString("Recibida Respuesta Envío de Aceptación de Mercancías Intracomunitario")
      ' ObjectToDataTable turns the entity into a one-row table that BdgDAAControlEMCS.Update can
      ' insert.
      Dim dtDatosControl As DataTable = EMCSUtilidades.ObjectToDataTable(dDatosControl, True)
      de.Update(dtDatosControl)
      FicheroProcesado = gFichero.RutaFicheroProcesado
    Else
      FicheroProcesado = data.RutaFicheroEnvio
    End If

    ' On an error reply, one control row is written per functional error, or a single generic row
    ' when the list is empty. A process error is then added to the log.
    If Not data.Err Is Nothing Then
      Dim Err As IE818_CertRecep_Intra.CD704AType = data.Err
      Dim dtControl As DataTable = Nothing
      ' This one entity is reused for every error. It is safe because every field is reassigned on
      ' each pass and the row is copied into dtControl by ImportRow before the next pass.
      Dim dDatosControl As New DataDaaControlEMCS
      If Not Err.Body.GenericRefusalMessage.FunctionalError Is Nothing AndAlso Err.Body.GenericRefusalMessage.FunctionalError.Count > 0 Then
        Dim Errores As IE818_CertRecep_Intra.FunctionalErrorType
        For Each Errores In Err.Body.GenericRefusalMessage.FunctionalError
          dDatosControl.IDDaaControl = Guid.NewGuid
          dDatosControl.IDDaa = data.IDDaa
          dDatosControl.Fichero = FicheroProcesado
          dDatosControl.FicheroProcesado = FicheroProcesado
          dDatosControl.MessageIdentifierExpertis = MessageIdentifierExpertis
          dDatosControl.MessageIdentifierAEAT = Err.Header.MessageIdentifier
          ' Maps the AEAT error type to a certification status code. File not processable is kept
          ' as Normal. Type 9 is stored as the literal code 95, and unknown types fall back to
          ' EMCSEstadoControl.NoDefinido.
          Select Case Errores.ErrorType
            Case EMCSMensajesError.ArchivoNoTratable
              dDatosControl.CodigoError = CInt(EMCSEstadoCertifProd.Normal)
            Case EMCSMensajesError.NoTratadoErroneoDatosEnviados
              dDatosControl.CodigoError = CInt(EMCSEstadoCertifProd.CertificadoRecepcionErroneo)
            Case EMCSMensajesError.ErrorEstructuraFichero
              dDatosControl.CodigoError = CInt(EMCSEstadoCertifProd.ErrorDeEstructuraDelFichero)
            Case EMCSMensajesError.CabeceraFalta
              dDatosControl.CodigoError = CInt(EMCSEstadoCertifProd.ErrorCabeceraFalta)
            Case EMCSMensajesError.CabeceraErrorComprobarNombre
              dDatosControl.CodigoError = CInt(EMCSEstadoCertifProd.CabeceraErrorComprobarNombre)
            Case EMCSMensajesError.CabeceraErrorComprobarDatos
              dDatosControl.CodigoError = CInt(EMCSEstadoCertifProd.CabeceraErrorComprobarDatos)
            Case EMCSMensajesError.MRNError
              dDatosControl.CodigoError = CInt(EMCSEstadoCertifProd.MRNError)
            Case EMCSMensajesError.TiposMensajeIncorrectos
              dDatosControl.CodigoError = CInt(EMCSEstadoCertifProd.TipoDeMensajeError)
            Case EMCSMensajesError.FechaPreparacionFichero
              dDatosControl.CodigoError = CInt(EMCSEstadoCertifProd.FechaPreparacionFichero)
            Case 9
              dDatosControl.CodigoError = 95
            Case Else
              dDatosControl.CodigoError = EMCSEstadoControl.NoDefinido
          End Select
          dDatosControl.DescError = Errores.ErrorReason
          dDatosControl.LocalizacionError = Errores.ErrorLocation
          dDatosControl.ValorOriginal = Errores.OriginalAttributeValue

          Dim dt As DataTable = EMCSUtilidades.ObjectToDataTable(dDatosControl, True)
          ' The schema is cloned from the first converted row, so dtControl starts empty and
          ' gathers one row per error.
          If dtControl Is Nothing Then dtControl = dt.Clone
          dtControl.ImportRow(dt.Rows(0))
        Next
      Else
        ' The error message carried no functional errors, so a single row with code NoDefinido and
        ' a generic description records the refusal.
        dDatosControl.IDDaaControl = Guid.NewGuid
        dDatosControl.IDDaa = data.IDDaa
        dDatosControl.Fichero = FicheroProcesado
        dDatosControl.FicheroProcesado = FicheroProcesado
        dDatosControl.MessageIdentifierExpertis = MessageIdentifierExpertis
        dDatosControl.MessageIdentifierAEAT = Err.Header.MessageIdentifier
        dDatosControl.CodigoError = EMCSEstadoControl.NoDefinido
        dDatosControl.DescError = ParseFormatString("AEAT ha devuelto un Fichero de Error al Envío de Aceptación de Mercancías Intracomunitario")
        Dim dt As DataTable = EMCSUtilidades.ObjectToDataTable(dDatosControl, True)
        If dtControl Is Nothing Then dtControl = dt.Clone
        dtControl.ImportRow(dt.Rows(0))
      End If
      ' All error rows are inserted in one Update call.
      de.Update(dtControl)
      ' Grows the LogProcess error array by one slot and fills the last one. For example, with 2
      ' existing errors, ReDim to upper bound 2 gives 3 elements, and index 2 receives the new
      ' message.
      Dim be As LogProcess = services.GetService(Of LogProcess)()
      Dim ClassErrors As New ClassErrors
      ClassErrors.MessageError = ParseFormatString("Se han producido errores en el Envío de la Certificación de Recepción")
      ReDim Preserve be.Errors(be.Errors.Count)
      be.Errors(be.Errors.Count - 1) = ClassErrors
    ElseIf Not data.Resp Is Nothing Then
      Dim Resp As IE818_CertRecep_Intra.CD818AType1 = data.Resp
      AdminData.BeginTx()
      Dim dDatosControl As New DataDaaControlEMCS
      dDatosControl.IDDaaControl = Guid.NewGuid
      dDatosControl.IDDaa = data.IDDaa
      dDatosControl.Fichero = FicheroProcesado
      dDatosControl.FicheroProcesado = FicheroProcesado
      dDatosControl.MessageIdentifierExpertis = Resp.Header.CorrelationIdentifier
      dDatosControl.MessageIdentifierAEAT = Resp.Header.MessageIdentifier
      dDatosControl.CodigoError = 0
      dDatosControl.DescError = ParseFormatString("Fichero de Respuesta Correcto. ID: ({0}) ", Resp.Header.CorrelationIdentifier)
      Dim dtControl As DataTable = EMCSUtilidades.ObjectToDataTable(dDatosControl, True)
      de.Update(dtControl)

      Dim bCabecera As New BdgDAACabecera
      Dim dtDAA As DataTable = bCabecera.Filter(New FilterItem("IDDaa", data.IDDaa), Nothing, Nothing)
      ' If no header row exists for IDDaa, only the control row is written before the commit.
      If dtDAA.Rows.Count > 0 Then
        dtDAA.Rows(0)("UltimoMessageIdentifierRc") = Resp.Header.MessageIdentifier
        ' Only the file name is kept, without the folder.
        dtDAA.Rows(0)("UltimoFicheroEnviadoRc") = System.IO.Path.GetFileName(FicheroProcesado)
        bCabecera.Update(dtDAA)
      End If

      AdminData.CommitTx(True)
    Else
      'No tratamos nada
    End If
  End Sub

  ''' <summary>
  ''' Builds the outgoing message only when ValidarDatosDAACertifRecepcion accepts the header view.
  ''' Otherwise the Else branch is empty and the function returns Nothing.
  ''' </summary>
  <Task()> Public Shared Function PrepararMensajeCertificadoRecepcionMercancias(ByVal data As DataCertificadoRecepcionMercancias, ByVal services As ServiceProvider) As IE818_CertRecep_Intra.CD818AType

    Dim dtDAA As DataTable = New DataEngine().Filter(CERTIFICADO_RECEP_INTRACOMUNITARIO_VIEWS.Cabecera, New GuidFilterItem("IDDAA", data.IDDAA), Nothing, Nothing, False, False)
    Dim dataDAA As New EMCSGeneral.DataValidarDatosDAA(dtDAA, BdgDAACabecera.enumTipoEnvioDAA.EMCSIntracomunitario)

    If ProcessServer.ExecuteTask(Of EMCSGeneral.DataValidarDatosDAA, Boolean)(AddressOf EMCSGeneral.ValidarDatosDAACertifRecepcion, dataDAA, services) Then
      Dim dataProc As New DataProcesoCertificacion(dtDAA, data)
      ' The root is created first because the header and body tasks return parts that are then
      ' assigned onto it.
      Dim msg2 As IE818_CertRecep_Intra.CD818AType = ProcessServer.ExecuteTask(Of DataProcesoCertificacion, IE818_CertRecep_Intra.CD818AType)(AddressOf EnvioCertificadoRecepcionNodoRaiz, dataProc, services)
      msg2.Header = ProcessServer.ExecuteTask(Of DataProcesoCertificacion, IE818_CertRecep_Intra.HeaderType)(AddressOf EnvioCertificadoRecepcionCab, dataProc, services)
      msg2.Body = ProcessServer.ExecuteTask(Of DataProcesoCertificacion, IE818_CertRecep_Intra.BodyType)(AddressOf EnvioCertificadoRecepcionCuerpo, dataProc, services)
      Return msg2
    Else

    End If
  End Function
  ''' <summary>
  ''' Shared input for the root, header and body tasks. They read only the first row of dtDAA, so
  ''' the view must have returned at least one row.
  ''' </summary>
  <Serializable()> Public Class DataProcesoCertificacion
    Public DatosCertificacion As DataCertificadoRecepcionMercancias
    Public dtDAA As DataTable
    Public Sub New(ByVal dtDAA As DataTable, ByVal DatosCertificacion As DataCertificadoRecepcionMercancias)
      Me.dtDAA = dtDAA
      Me.DatosCertificacion = DatosCertificacion
    End Sub
  End Class
  ''' <summary>
  ''' Sets the Test indicator from settings only when the DAA's TestEMCS column is true; otherwise
  ''' Test keeps its default.
  ''' </summary>
  <Task()> Public Shared Function EnvioCertificadoRecepcionNodoRaiz(ByVal data As DataProcesoCertificacion, ByVal services As ServiceProvider) As IE818_CertRecep_Intra.CD818AType
    Dim mensaje As New IE818_CertRecep_Intra.CD818AType
    If CBool(data.dtDAA.Rows(0)("TestEMCS")) Then
      mensaje.Test = EMCSSettings.IndicadorModoTest
    End If
    Return mensaje
  End Function
  ''' <summary>
  ''' Sender, preparation date and message identifier are copied from the view row, and the
  ''' recipient comes from settings. NombreSender and TimeOfPreparation are set only when the column
  ''' is not empty.
  ''' </summary>
  <Task()> Public Shared Function EnvioCertificadoRecepcionCab(ByVal data As DataProcesoCertificacion, ByVal services As ServiceProvider) As IE818_CertRecep_Intra.HeaderType
    Dim cabecera As New IE818_CertRecep_Intra.HeaderType
    cabecera.MessageSender = data.dtDAA.Rows(0)("MessageSender")
    If Length(data.dtDAA.Rows(0)("NombreSender")) > 0 Then cabecera.NombreSender = data.dtDAA.Rows(0)("NombreSender")

    cabecera.MessageRecipient = EMCSSettings.ReceptorMensajeNDEA()
    cabecera.DateOfPreparation = data.dtDAA.Rows(0)("DateOfPreparation")

    If Length(data.dtDAA.Rows(0)("TimeOfPreparation")) > 0 Then cabecera.TimeOfPreparation = data.dtDAA.Rows(0)("TimeOfPreparation")

    cabecera.MessageIdentifier = data.dtDAA.Rows(0)("MessageIdentifier")
    Return cabecera
  End Function

End Class
