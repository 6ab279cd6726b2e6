' Processes the list of pending declarations that AEAT returns for an inbox request.
' TratarListaPendientes saves the list as a file and stamps the originating inbox entry with
' AEAT's message identifier and file paths. It then adds one new pending inbox entry per
' declaration not already recorded. When nothing new is added, it closes the originating entry.
' GetUrlService picks the endpoint from EMCSSettings.
Option Compare Text
Imports Cyrinex.Expertis.Business.General.EMCS
Imports Cyrinex.Expertis.Business.EMCS.Utilidades
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.EMCS.Entidades

Public Class EMCSListaDevVX
  ''' <summary>
  ''' Test mode replaces the URL with the test one. Appending String.Empty makes a Nothing setting
  ''' empty, and an empty URL raises an error.
  ''' </summary>
  <Task()> Public Shared Function GetUrlService(ByVal data As Object, ByVal services As ServiceProvider) As String
    Dim url As String = EMCSSettings.ListaDecVX & String.Empty
    If EMCSSettings.ModoPruebas Then
      url = EMCSSettings.ListaDecVXPruebas() & String.Empty
      If Length(url) = 0 Then
        ApplicationService.GenerateError("El archivo de configuración de los servicios EMCS no está configurado correctamente. Modo Pruebas.")
      End If
    End If
    If Length(url) = 0 Then
      ApplicationService.GenerateError("El archivo de configuración de los servicios EMCS no está configurado correctamente.")
    End If
    Return (url)
  End Function
  ''' <summary>
  ''' Input for TratarListaPendientes: the declarations received, the inbox entry that requested
  ''' them, and the path of the received file.
  ''' </summary>
  Public Class DataTratarListaPendientes
    Public Declaraciones As ListaDec.declaracionType()
    Public IDEMCSBandejaEntradaOrigen As Guid
    Public RutaFicheroEnvio As String
    Public Sub New(ByVal Declaraciones As ListaDec.declaracionType(), ByVal IDEMCSBandejaEntradaOrigen As Guid, ByVal RutaFicheroEnvio As String)
      Me.Declaraciones = Declaraciones
      Me.IDEMCSBandejaEntradaOrigen = IDEMCSBandejaEntradaOrigen
      Me.RutaFicheroEnvio = RutaFicheroEnvio
    End Sub
  End Class
  <Task()> Public Shared Sub TratarListaPendientes(ByVal data As DataTratarListaPendientes, ByVal services As ServiceProvider)
    Dim bEntrada As New EMCSBandejaEntrada

    ' Saves the received declaration list as a list-request file; the result gives the processed
    ' path and AEAT's message identifier.
    Dim dGrabarFichero As New EMCSGeneral.DataGrabarFichero(data.Declaraciones, enumEMCSGrabarAduanetTipoFichero.PeticionLista, True, data.RutaFicheroEnvio, False)
    Dim gFichero As EMCSGeneral.DataGrabarFicheroResult = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, dGrabarFichero, services)
    Dim dt As DataTable = bEntrada.SelOnPrimaryKey(data.IDEMCSBandejaEntradaOrigen)
    If dt.Rows.Count > 0 Then
      dt.Rows(0)("MessageIdentifierAEAT") = gFichero.MessageIdentifier
      dt.Rows(0)("FicheroRecepcion") = gFichero.RutaFicheroProcesado
      dt.Rows(0)("FicheroRecepcionProcesado") = gFichero.RutaFicheroProcesado
      bEntrada.Update(dt)
    End If

    ' Starts an empty table for new entries. Its row count later decides whether the originating
    ' entry is closed.
    dt = bEntrada.AddNew
    ''FiltroPrevioBandejaEntrada
    If Not data.Declaraciones Is Nothing AndAlso data.Declaraciones.Count > 0 Then
      ' Builds one OR filter of (Clave AND TipoRespuesta) pairs, so a single query fetches every
      ' inbox entry that already matches any received declaration.
      Dim flTotal As New Filter(FilterUnionOperator.Or)
      For Each declaraciones As ListaDec.declaracionType In data.Declaraciones
        Dim fl As New Filter
        fl.Add(New FilterItem("Clave", declaraciones.clave))
        fl.Add(New FilterItem("TipoRespuesta", declaraciones.tipoRespuesta))
        flTotal.Add(fl)
      Next
      Dim dtFiltro As DataTable = bEntrada.Filter(flTotal, Nothing, Nothing)
      Dim oListaFiltrada As New List(Of ListaDec.declaracionType)
      For Each Declaracion As ListaDec.declaracionType In data.Declaraciones
        Dim ClvExpertis = Declaracion
        ' Keeps a declaration only when no fetched entry has the same Clave and the same
        ' TipoRespuesta, ignoring case. For example, if A/x and B/y are received and A/x is
        ' already in the inbox, only B/y is added.
        Dim Filas = (From it In dtFiltro _
                    Where it("Clave") = ClvExpertis.clave _
                     AndAlso UCase(it("TipoRespuesta")) = UCase(ClvExpertis.tipoRespuesta) _
                    Select it).ToList
        If Filas Is Nothing OrElse Filas.Count = 0 Then
          oListaFiltrada.Add(ClvExpertis)
        End If
      Next
      For Each Declaraciones As ListaDec.declaracionType In oListaFiltrada
        Dim dataRow As DataRow = dt.NewRow
        dataRow("IDEMCSBandejaEntrada") = Guid.NewGuid
        dataRow("IDEMCSBandejaEntradaOrigen") = data.IDEMCSBandejaEntradaOrigen
        dataRow("Clave") = Declaraciones.clave
        dataRow("TipoRespuesta") = Declaraciones.tipoRespuesta
        ' New entries start as pending to send and are linked to the originating request.
        dataRow("EstadoSolicitud") = enumEMCSEstadoSolicitud.PendienteEnviarExpertis
        dt.Rows.Add(dataRow)
      Next
      If dt.Rows.Count > 0 Then
        bEntrada.Update(dt)
      End If
    End If

    ' With no new rows, because the list was empty or Nothing or every declaration already
    ' existed, the originating entry is closed with a "No hay Mensajes Pendientes" description.
    If dt.Rows.Count = 0 Then
      dt = bEntrada.SelOnPrimaryKey(data.IDEMCSBandejaEntradaOrigen)
      If dt.Rows.Count > 0 Then
        dt.Rows(0)("EstadoSolicitud") = enumEMCSEstadoSolicitud.Cerrado
        dt.Rows(0)("DescError") = ParseFormatString("No hay Mensajes Pendientes")
        bEntrada.Update(dt)
      End If
    End If
  End Sub

End Class
