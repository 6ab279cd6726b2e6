' Generates outgoing EMCS message files, records each generation, and hands response objects back
' to message-specific handlers. Each Preparar task asks a message module for the message object
' and writes it with EMCSGeneral.GrabarFichero. It then inserts a row through this class's Update
' with error code 0. All but the IE118 and IE818 tasks also stamp the DAA header with the last
' identifier and file name. Each Preparar task returns the object, the service URL, the file path
' and an identifier. Each TratarResultado task passes a response or error object, the send-file
' path and an identifier to the module's TratarFicheroAEAT task. Update runs AsignarClavePrimaria,
' which RegisterUpdateTasks adds.
Option Compare Text

Imports Cyrinex.Expertis.Business.EMCS.IE110_DAA_Cancel_Inter
Imports Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra
Imports Cyrinex.Expertis.Business.EMCS.IE115_DAA_Inter
Imports Cyrinex.Expertis.Business.EMCS.IE810_DAA_Cancel_Intra
Imports Cyrinex.Expertis.Business.EMCS.IE113_DAA_CambioDest_Inter
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports System.IO
Imports Cyrinex.Expertis.Business.EMCS.IE118_CertRecep_Inter
Imports Cyrinex.Expertis.Business.EMCS.IE813_DAA_CambioDest_Intra
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.EMCS.IE818_CertRecep_Intra
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Business.EMCS.EMCSGeneral

Public Class BdgDAAControlEMCS
    Inherits BusinessHelper

#Region " Miembros "

    ''' <summary>
    ''' Entity name passed to the BusinessHelper base in New. Update on an instance of this class
    ''' writes rows into that entity, which is why each Preparar task creates a BdgDAAControlEMCS
    ''' only to save its control row.
    ''' </summary>
    Private Const cnEntidad As String = "tbDaaControlEMCS"

#End Region
    ''' <summary>
    ''' Binds the instance to cnEntidad. The class keeps no other state, so the fresh instance each
    ''' task creates carries nothing over between calls.
    ''' </summary>
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region " Configuración "

    ''' <summary>
    ''' Keeps the base update tasks and appends AsignarClavePrimaria, so every DataRow saved through
    ''' Update of this class goes through key assignment.
    ''' </summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)

    End Sub

    ''' <summary>
    ''' Fills the key only for rows in the Added state whose IDDaaControl has zero length. Modified
    ''' rows, and added rows that already carry a key, are left untouched. The Preparar tasks below
    ''' set IDDaaControl themselves before Update, so their rows pass through unchanged. This step
    ''' fills the key for rows that arrive with it empty.
    ''' </summary>
    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDDaaControl")) = 0 Then
                data("IDDaaControl") = Guid.NewGuid
            End If

        End If
    End Sub

#End Region

#Region " IE115 "

    ''' <summary>
    ''' Builds the internal DAA message from the DAA id, saves it as a file, logs a control row and
    ''' updates the DAA header. The order matters: the control row, the header and the result all
    ''' need the processed path that GrabarFichero returns.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeDAAInterno(ByVal data As DataEnviosDAA, ByVal services As ServiceProvider) As DataDAAInternoResult

        Dim registroIE115 As IE115Tipo
        ' Only data.IDDaa goes to the module, so the message content comes from what the module
        ' reads for that id. data.NDaa is used here only for the file data.
        registroIE115 = ProcessServer.ExecuteTask(Of Guid, IE115Tipo)(AddressOf EMCSIE115VX_DAA_Inter.PrepararMensajeDAAInterno, data.IDDaa, services)

        ' A Nothing message is reported through ApplicationService.GenerateError. Every step below
        ' reads registroIE115.Id or Cabecera, and the file and both table writes come after this
        ' check.
        If registroIE115 Is Nothing Then ApplicationService.GenerateError("No se ha podido generar el objeto de Envío de DAA Interno")


        Dim oBdgDaaControl As New BdgDAAControlEMCS
        ' The DAAInterno enum value tells GrabarFichero which kind of file this is. NDAA and
        ' MessageIdentifierOrigen are filled in afterwards because the constructor does not take
        ' them.
        Dim oGuardarFichero As New DataGrabarFichero(registroIE115, enumEMCSGrabarAduanetTipoFichero.DAAInterno, False, "", False)
        oGuardarFichero.NDAA = data.NDaa
        ' The origin identifier and the control row use registroIE115.Id, while the header below
        ' gets Cabecera.IdentificadorMensaje. The two match only if the preparation task made them
        ' equal, which matters when matching control rows to header values.
        oGuardarFichero.MessageIdentifierOrigen = registroIE115.Id
        ' The RutaFicheroProcesado that GrabarFichero returns is the one path reused for Fichero,
        ' FicheroProcesado, the header file name and the result, so all four name the same file.
        Dim resultGrabarFichero As DataGrabarFicheroResult = ProcessServer.ExecuteTask(Of DataGrabarFichero, DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, oGuardarFichero, services)
        'DAAControlEMCS
        Dim DatosControl As New DataDaaControlEMCS
        ' Because the key is set here, AsignarClavePrimaria finds it filled during Update and
        ' leaves it alone. Each generation for the same IDDaa therefore gets its own fresh key.
        DatosControl.IDDaaControl = Guid.NewGuid
        DatosControl.IDDaa = data.IDDaa
        DatosControl.Fichero = resultGrabarFichero.RutaFicheroProcesado
        DatosControl.FicheroProcesado = resultGrabarFichero.RutaFicheroProcesado
        DatosControl.MessageIdentifierExpertis = registroIE115.Id
        ' Error code 0 with a descriptive text marks the row as a successful generation rather
        ' than a failure.
        DatosControl.CodigoError = 0
        DatosControl.DescError = ParseFormatString("Generado Documento de Acompañamiento Interno")
        ' The control object is turned into a DataTable so it can go through this class's Update
        ' and, with it, the registered update tasks.
        Dim dtControl As DataTable = EMCSUtilidades.ObjectToDataTable(DatosControl, True)
        oBdgDaaControl.Update(dtControl)

        'Actualizamos el valor de los MessageIdentifier en la Cabecera
        Dim bdgCab As New BdgDAACabecera
        ' The header is read by the same IDDaa. If no row comes back, the header is left
        ' unchanged, but the file and control row already exist and the result is still returned.
        Dim dtCabecera As DataTable = bdgCab.SelOnPrimaryKey(data.IDDaa)
        If dtCabecera.Rows.Count > 0 Then
            dtCabecera.Rows(0)("UltimoMessageIdentifier") = registroIE115.Cabecera.IdentificadorMensaje
            dtCabecera.Rows(0)("UltimoFicheroEnviado") = Path.GetFileName(resultGrabarFichero.RutaFicheroProcesado)
            bdgCab.Update(dtCabecera)
        End If

        Dim urlserv As String
        ' The service URL comes from the module's GetUrlService, called with Nothing as input. It
        ' is only returned to the caller; this task sends nothing itself.
        urlserv = ProcessServer.ExecuteTask(Of Object, String)(AddressOf EMCSIE115VX_DAA_Inter.GetUrlService, Nothing, services)

        ' The result's MessageIdentifier is registroIE115.Id, the value written to the control
        ' row, so a caller can set it as MessageIdentifierExpertis for TratarResultadoIE115.
        Return New DataDAAInternoResult(registroIE115, urlserv, resultGrabarFichero.RutaFicheroProcesado, registroIE115.Id)

    End Function

    ''' <summary>
    ''' Serializable bundle of the built IE115 object, the service URL, the saved file path and the
    ''' identifier recorded in the control row.
    ''' </summary>
    <Serializable()> _
    Public Class DataDAAInternoResult
        Public IE115 As IE115Tipo
        Public UrlServicio As String
        Public RutaFicheroProcesado As String
        Public MessageIdentifier As String

        Public Sub New(ByVal IE115 As IE115Tipo, ByVal UrlServicio As String, ByVal RutaFicheroProcesado As String, ByVal MessageIdentifier As String)
            Me.IE115 = IE115
            Me.UrlServicio = UrlServicio
            Me.RutaFicheroProcesado = RutaFicheroProcesado
            Me.MessageIdentifier = MessageIdentifier
        End Sub

    End Class

    ''' <summary>
    ''' Runs only when at least one of IE101 or IE104 is present. With both Nothing the If body is
    ''' skipped, and since there is no other Return the function gives back Nothing and no handler
    ''' runs. Otherwise it takes the LogProcess from services and passes the DAA id, number, both
    ''' objects and send-file path to TratarFicheroAEAT_IE115 with the same services. It then
    ''' returns that log.
    ''' </summary>
    <Task()> Public Shared Function TratarResultadoIE115(ByVal data As DataTratarResultadoIE115, ByVal services As ServiceProvider) As LogProcess

        If Not data.IE101 Is Nothing OrElse Not data.IE104 Is Nothing Then
            Dim log As LogProcess = services.GetService(Of LogProcess)()


            ' MessageIdentifierExpertis is not a constructor parameter of the handler data, so it
            ' is assigned on the next line.
            Dim ie115 As New EMCSIE115VX_DAA_Inter.DataTratarFicheroAEAT_IE115(data.IDDAA, data.NDAA, data.IE101, data.IE104, data.RutaFicheroEnvio, True)
            ie115.MessageIdentifierExpertis = data.MessageIdentifierExpertis

            ProcessServer.ExecuteTask(Of EMCSIE115VX_DAA_Inter.DataTratarFicheroAEAT_IE115)(AddressOf EMCSIE115VX_DAA_Inter.TratarFicheroAEAT_IE115, ie115, services)

            Return log
        End If

    End Function

    ''' <summary>
    ''' Input for TratarResultadoIE115. The constructor leaves MessageIdentifierExpertis unset, so
    ''' callers assign it separately; otherwise Nothing reaches the handler.
    ''' </summary>
    <Serializable()> _
     Public Class DataTratarResultadoIE115
        Public IDDAA As Guid
        Public NDAA As String
        Public IE101 As IE115_DAA_Inter.IE101Tipo
        Public IE104 As IE115_DAA_Inter.IE104Tipo
        Public RutaFicheroEnvio As String
        Public MessageIdentifierExpertis As String

        Public Sub New(ByVal IDDAA As Guid, ByVal NDAA As String, ByVal IE101 As IE115_DAA_Inter.IE101Tipo, ByVal IE104 As IE115_DAA_Inter.IE104Tipo, ByVal RutaFicheroEnvio As String)
            Me.IDDAA = IDDAA
            Me.NDAA = NDAA
            Me.IE101 = IE101
            Me.IE104 = IE104
            Me.RutaFicheroEnvio = RutaFicheroEnvio
        End Sub
    End Class
#End Region

#Region " IE815 "

    ''' <summary>
    ''' Same sequence as the internal DAA task, but for the CD815AType message. A single value,
    ''' Header.MessageIdentifier, serves as the file origin identifier, the control row identifier,
    ''' the header UltimoMessageIdentifier and the result identifier.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeDAAIntracomunitario(ByVal data As DataEnviosDAA, ByVal services As ServiceProvider) As DataDAAIntracomunitarioResult

        Dim registroIE815 As CD815AType
        registroIE815 = ProcessServer.ExecuteTask(Of Guid, CD815AType)(AddressOf EMCSIE815VX_DAA_Intra.PrepararMensajeDAAIntracomunitario, data.IDDaa, services)

        ' A Nothing message is reported before any file, control row or header is written, since
        ' the lines below read registroIE815.Header.
        If registroIE815 Is Nothing Then ApplicationService.GenerateError("No se ha podido generar el objeto de Envío de DAA Intracomunitario")


        Dim oBdgDaaControl As New BdgDAAControlEMCS
        Dim oGuardarFichero As New DataGrabarFichero(registroIE815, enumEMCSGrabarAduanetTipoFichero.DAAIntra, False, "", False)
        oGuardarFichero.NDAA = data.NDaa
        oGuardarFichero.MessageIdentifierOrigen = registroIE815.Header.MessageIdentifier
        ' The DAAIntra file kind distinguishes this file from the internal one written by the same
        ' GrabarFichero task.
        Dim resultGrabarFichero As DataGrabarFicheroResult = ProcessServer.ExecuteTask(Of DataGrabarFichero, DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, oGuardarFichero, services)
        'DAAControlEMCS
        Dim DatosControl As New DataDaaControlEMCS
        DatosControl.IDDaaControl = Guid.NewGuid
        DatosControl.IDDaa = data.IDDaa
        DatosControl.Fichero = resultGrabarFichero.RutaFicheroProcesado
        DatosControl.FicheroProcesado = resultGrabarFichero.RutaFicheroProcesado
        DatosControl.MessageIdentifierExpertis = registroIE815.Header.MessageIdentifier
        DatosControl.CodigoError = 0
        DatosControl.DescError = ParseFormatString("Generado Documento de Acompañamiento Intracomunitario")
        Dim dtControl As DataTable = EMCSUtilidades.ObjectToDataTable(DatosControl, True)
        ' Saved through Update, so the row passes AsignarClavePrimaria with its key already set.
        oBdgDaaControl.Update(dtControl)

        'Actualizamos el valor de los MessageIdentifier en la Cabecera
        Dim bdgCab As New BdgDAACabecera
        Dim dtCabecera As DataTable = bdgCab.SelOnPrimaryKey(data.IDDaa)
        If dtCabecera.Rows.Count > 0 Then
            ' This task and the internal DAA task write the same UltimoMessageIdentifier and
            ' UltimoFicheroEnviado columns, so whichever ran last for a DAA id sets them.
            dtCabecera.Rows(0)("UltimoMessageIdentifier") = registroIE815.Header.MessageIdentifier
            dtCabecera.Rows(0)("UltimoFicheroEnviado") = Path.GetFileName(resultGrabarFichero.RutaFicheroProcesado)
            bdgCab.Update(dtCabecera)
        End If

        Dim urlserv As String
        urlserv = ProcessServer.ExecuteTask(Of Object, String)(AddressOf EMCSIE815VX_DAA_Intra.GetUrlService, Nothing, services)

        ' The identifier returned equals the one stored in the control row and header.
        Return New DataDAAIntracomunitarioResult(registroIE815, urlserv, resultGrabarFichero.RutaFicheroProcesado, registroIE815.Header.MessageIdentifier)

    End Function

    <Serializable()> _
    Public Class DataDAAIntracomunitarioResult
        Public IE815 As CD815AType
        Public UrlServicio As String
        Public RutaFicheroProcesado As String
        Public MessageIdentifier As String

        Public Sub New(ByVal IE815 As CD815AType, ByVal UrlServicio As String, ByVal RutaFicheroProcesado As String, ByVal MessageIdentifier As String)
            Me.IE815 = IE815
            Me.UrlServicio = UrlServicio
            Me.RutaFicheroProcesado = RutaFicheroProcesado
            Me.MessageIdentifier = MessageIdentifier
        End Sub
    End Class

    ''' <summary>
    ''' Acts when IE801 or IE704 is present. With both Nothing it returns Nothing without calling
    ''' TratarFicheroAEAT_IE815. Otherwise it returns the LogProcess from the same provider the
    ''' handler receives.
    ''' </summary>
    <Task()> Public Shared Function TratarResultadoIE815(ByVal data As DataTratarResultadoIE815, ByVal services As ServiceProvider) As LogProcess

        If Not data.IE801 Is Nothing OrElse Not data.IE704 Is Nothing Then
            Dim log As LogProcess = services.GetService(Of LogProcess)()

            Dim ie815 As New EMCSIE815VX_DAA_Intra.DataTratarFicheroAEAT_IE815(data.IDDAA, data.NDAA, data.IE801, data.IE704, data.RutaFicheroEnvio, True)
            ie815.MessageIdentifierExpertis = data.MessageIdentifierExpertis

            ProcessServer.ExecuteTask(Of EMCSIE815VX_DAA_Intra.DataTratarFicheroAEAT_IE815)(AddressOf EMCSIE815VX_DAA_Intra.TratarFicheroAEAT_IE815, ie815, services)

            Return log
        End If

    End Function

    ''' <summary>
    ''' Input for TratarResultadoIE815. As with the IE115 input, MessageIdentifierExpertis must be
    ''' assigned after construction.
    ''' </summary>
    <Serializable()> _
     Public Class DataTratarResultadoIE815
        Public IDDAA As Guid
        Public NDAA As String
        Public IE801 As IE815_DAA_Intra.CD801AType
        Public IE704 As IE815_DAA_Intra.CD704AType
        Public RutaFicheroEnvio As String
        Public MessageIdentifierExpertis As String

        Public Sub New(ByVal IDDAA As Guid, ByVal NDAA As String, ByVal IE801 As IE815_DAA_Intra.CD801AType, ByVal IE704 As IE815_DAA_Intra.CD704AType, ByVal RutaFicheroEnvio As String)
            Me.IDDAA = IDDAA
            Me.NDAA = NDAA
            Me.IE801 = IE801
            Me.IE704 = IE704
            Me.RutaFicheroEnvio = RutaFicheroEnvio
        End Sub
    End Class

#End Region

#Region " IE110 "

    ''' <summary>
    ''' Builds the internal cancellation message for a DAA id and records it. It follows the
    ''' internal DAA task step for step, differing only in the file kind, the description and the
    ''' header columns.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeCancelacionDAAInterno(ByVal data As DataEnviosDAA, ByVal services As ServiceProvider) As DataDAACancelInternoResult

        Dim registroIE110 As IE110Tipo
        registroIE110 = ProcessServer.ExecuteTask(Of Guid, IE110Tipo)(AddressOf EMCSIE110VX_Cancel_DAA_Inter.PrepararMensajeCancelacionDAAInterno, data.IDDaa, services)

        ' The check comes before the file write, so a Nothing message leaves no file or control
        ' row.
        If registroIE110 Is Nothing Then ApplicationService.GenerateError("No se ha podido generar el objeto de Envío de Cancelación de DAA Interno")

        Dim oBdgDaaControl As New BdgDAAControlEMCS
        Dim oGuardarFichero As New DataGrabarFichero(registroIE110, enumEMCSGrabarAduanetTipoFichero.CancelDAAInterno, False, "", False)
        oGuardarFichero.NDAA = data.NDaa
        oGuardarFichero.MessageIdentifierOrigen = registroIE110.Id
        Dim resultGrabarFichero As DataGrabarFicheroResult = ProcessServer.ExecuteTask(Of DataGrabarFichero, DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, oGuardarFichero, services)
        'DAAControlEMCS
        Dim DatosControl As New DataDaaControlEMCS
        DatosControl.IDDaaControl = Guid.NewGuid
        DatosControl.IDDaa = data.IDDaa
        DatosControl.Fichero = resultGrabarFichero.RutaFicheroProcesado
        DatosControl.FicheroProcesado = resultGrabarFichero.RutaFicheroProcesado
        ' As in the internal DAA task, the control row takes registroIE110.Id while the header
        ' below takes Cabecera.IdentificadorMensaje.
        DatosControl.MessageIdentifierExpertis = registroIE110.Id
        DatosControl.CodigoError = 0
        DatosControl.DescError = ParseFormatString("Generada CANCELACION de Documento de Acompañamiento Interno")
        Dim dtControl As DataTable = EMCSUtilidades.ObjectToDataTable(DatosControl, True)
        oBdgDaaControl.Update(dtControl)

        'Actualizamos el valor de los MessageIdentifier en la Cabecera
        Dim bdgCab As New BdgDAACabecera
        Dim dtCabecera As DataTable = bdgCab.SelOnPrimaryKey(data.IDDaa)
        If dtCabecera.Rows.Count > 0 Then
            ' Cancellations write only the Cancelacion columns, leaving UltimoMessageIdentifier
            ' and UltimoFicheroEnviado from the original send intact.
            dtCabecera.Rows(0)("UltimoMessageIdentifierCancelacion") = registroIE110.Cabecera.IdentificadorMensaje
            dtCabecera.Rows(0)("UltimoFicheroEnviadoCancelacion") = Path.GetFileName(resultGrabarFichero.RutaFicheroProcesado)
            bdgCab.Update(dtCabecera)
        End If

        Dim urlserv As String
        urlserv = ProcessServer.ExecuteTask(Of Object, String)(AddressOf EMCSIE110VX_Cancel_DAA_Inter.GetUrlService, Nothing, services)

        Return New DataDAACancelInternoResult(registroIE110, urlserv, resultGrabarFichero.RutaFicheroProcesado, registroIE110.Id)

    End Function

    <Serializable()> _
    Public Class DataDAACancelInternoResult
        Public IE110 As IE110Tipo
        Public UrlServicio As String
        Public RutaFicheroProcesado As String
        Public MessageIdentifier As String

        Public Sub New(ByVal IE110 As IE110Tipo, ByVal UrlServicio As String, ByVal RutaFicheroProcesado As String, ByVal MessageIdentifier As String)
            Me.IE110 = IE110
            Me.UrlServicio = UrlServicio
            Me.RutaFicheroProcesado = RutaFicheroProcesado
            Me.MessageIdentifier = MessageIdentifier
        End Sub
    End Class

    ''' <summary>
    ''' Checks the response field named IE110, of type IE110Tipo1, together with IE104. With both
    ''' Nothing there is no handling and the function returns Nothing.
    ''' </summary>
    <Task()> Public Shared Function TratarResultadoIE110(ByVal data As DataTratarResultadoIE110, ByVal services As ServiceProvider) As LogProcess

        If Not data.IE110 Is Nothing OrElse Not data.IE104 Is Nothing Then
            Dim log As LogProcess = services.GetService(Of LogProcess)()

            Dim ie110 As New EMCSIE110VX_Cancel_DAA_Inter.DataTratarFicheroAEAT_IE110(data.IDDAA, data.NDAA, data.IE110, data.IE104, data.RutaFicheroEnvio, True)
            ie110.MessageIdentifierExpertis = data.MessageIdentifierExpertis

            ProcessServer.ExecuteTask(Of EMCSIE110VX_Cancel_DAA_Inter.DataTratarFicheroAEAT_IE110)(AddressOf EMCSIE110VX_Cancel_DAA_Inter.TratarFicheroAEAT_IE110, ie110, services)

            Return log
        End If

    End Function

    ''' <summary>
    ''' The IE110 field holds the IE110Tipo1 type from the cancel namespace. This is a different
    ''' type from the IE110Tipo built by PrepararMensajeCancelacionDAAInterno.
    ''' </summary>
    <Serializable()> _
     Public Class DataTratarResultadoIE110
        Public IDDAA As Guid
        Public NDAA As String
        Public IE110 As IE110_DAA_Cancel_Inter.IE110Tipo1
        Public IE104 As IE110_DAA_Cancel_Inter.IE104Tipo
        Public RutaFicheroEnvio As String
        Public MessageIdentifierExpertis As String

        Public Sub New(ByVal IDDAA As Guid, ByVal NDAA As String, ByVal IE110 As IE110_DAA_Cancel_Inter.IE110Tipo1, ByVal IE104 As IE110_DAA_Cancel_Inter.IE104Tipo, ByVal RutaFicheroEnvio As String)
            Me.IDDAA = IDDAA
            Me.NDAA = NDAA
            Me.IE110 = IE110
            Me.IE104 = IE104
            Me.RutaFicheroEnvio = RutaFicheroEnvio
        End Sub
    End Class

#End Region

#Region " IE810 "

    ''' <summary>
    ''' Intracommunity cancellation, built from the DAA id and saved with file kind CancelDAAIntra.
    ''' Header.MessageIdentifier is used for every identifier.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeCancelacionDAAIntracomunitario(ByVal data As DataEnviosDAA, ByVal services As ServiceProvider) As DataDAACancelIntracomunitarioResult

        Dim registroIE810 As CD810AType
        registroIE810 = ProcessServer.ExecuteTask(Of Guid, CD810AType)(AddressOf EMCSIE810VX_Cancel_DAA_Intra.PrepararMensajeCancelacionDAAIntracomunitario, data.IDDaa, services)

        ' Same guard as the other tasks: it is reported before any write.
        If registroIE810 Is Nothing Then ApplicationService.GenerateError("No se ha podido generar el objeto de Envío de Cancelación de DAA Intracomunitario")


        Dim oBdgDaaControl As New BdgDAAControlEMCS
        Dim oGuardarFichero As New DataGrabarFichero(registroIE810, enumEMCSGrabarAduanetTipoFichero.CancelDAAIntra, False, "", False)
        oGuardarFichero.NDAA = data.NDaa
        oGuardarFichero.MessageIdentifierOrigen = registroIE810.Header.MessageIdentifier
        Dim resultGrabarFichero As DataGrabarFicheroResult = ProcessServer.ExecuteTask(Of DataGrabarFichero, DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, oGuardarFichero, services)
        'DAAControlEMCS
        Dim DatosControl As New DataDaaControlEMCS
        DatosControl.IDDaaControl = Guid.NewGuid
        DatosControl.IDDaa = data.IDDaa
        DatosControl.Fichero = resultGrabarFichero.RutaFicheroProcesado
        DatosControl.FicheroProcesado = resultGrabarFichero.RutaFicheroProcesado
        DatosControl.MessageIdentifierExpertis = registroIE810.Header.MessageIdentifier
        DatosControl.CodigoError = 0
        DatosControl.DescError = ParseFormatString("Generada CANCELACION de Documento de Acompañamiento Intracomunitario")
        Dim dtControl As DataTable = EMCSUtilidades.ObjectToDataTable(DatosControl, True)
        oBdgDaaControl.Update(dtControl)

        'Actualizamos el valor de los MessageIdentifier en la Cabecera
        Dim bdgCab As New BdgDAACabecera
        Dim dtCabecera As DataTable = bdgCab.SelOnPrimaryKey(data.IDDaa)
        If dtCabecera.Rows.Count > 0 Then
            ' Shares the Cancelacion columns with the internal cancellation task, so the last
            ' cancellation of either kind sets them.
            dtCabecera.Rows(0)("UltimoMessageIdentifierCancelacion") = registroIE810.Header.MessageIdentifier
            dtCabecera.Rows(0)("UltimoFicheroEnviadoCancelacion") = Path.GetFileName(resultGrabarFichero.RutaFicheroProcesado)
            bdgCab.Update(dtCabecera)
        End If

        Dim urlserv As String
        urlserv = ProcessServer.ExecuteTask(Of Object, String)(AddressOf EMCSIE810VX_Cancel_DAA_Intra.GetUrlService, Nothing, services)

        Return New DataDAACancelIntracomunitarioResult(registroIE810, urlserv, resultGrabarFichero.RutaFicheroProcesado, registroIE810.Header.MessageIdentifier)

    End Function

    <Serializable()> _
    Public Class DataDAACancelIntracomunitarioResult
        Public IE810 As CD810AType
        Public UrlServicio As String
        Public RutaFicheroProcesado As String
        Public MessageIdentifier As String

        Public Sub New(ByVal IE810 As CD810AType, ByVal UrlServicio As String, ByVal RutaFicheroProcesado As String, ByVal MessageIdentifier As String)
            Me.IE810 = IE810
            Me.UrlServicio = UrlServicio
            Me.RutaFicheroProcesado = RutaFicheroProcesado
            Me.MessageIdentifier = MessageIdentifier
        End Sub
    End Class

    ''' <summary>
    ''' Handles the response only when IE810 or IE704 is present; otherwise it returns Nothing and
    ''' calls no handler.
    ''' </summary>
    <Task()> Public Shared Function TratarResultadoIE810(ByVal data As DataTratarResultadoIE810, ByVal services As ServiceProvider) As LogProcess

        If Not data.IE810 Is Nothing OrElse Not data.IE704 Is Nothing Then
            Dim log As LogProcess = services.GetService(Of LogProcess)()

            Dim ie810 As New EMCSIE810VX_Cancel_DAA_Intra.DataTratarFicheroAEAT_IE810(data.IDDAA, data.NDAA, data.IE810, data.IE704, data.RutaFicheroEnvio, True)
            ie810.MessageIdentifierExpertis = data.MessageIdentifierExpertis

            ProcessServer.ExecuteTask(Of EMCSIE810VX_Cancel_DAA_Intra.DataTratarFicheroAEAT_IE810)(AddressOf EMCSIE810VX_Cancel_DAA_Intra.TratarFicheroAEAT_IE810, ie810, services)

            Return log
        End If

    End Function

    ''' <summary>
    ''' IE810 holds CD810AType1, not the CD810AType that was sent. MessageIdentifierExpertis is
    ''' assigned after construction.
    ''' </summary>
    <Serializable()> _
     Public Class DataTratarResultadoIE810
        Public IDDAA As Guid
        Public NDAA As String
        Public IE810 As IE810_DAA_Cancel_Intra.CD810AType1
        Public IE704 As IE810_DAA_Cancel_Intra.CD704AType
        Public RutaFicheroEnvio As String
        Public MessageIdentifierExpertis As String

        Public Sub New(ByVal IDDAA As Guid, ByVal NDAA As String, ByVal IE810 As IE810_DAA_Cancel_Intra.CD810AType1, ByVal IE704 As IE810_DAA_Cancel_Intra.CD704AType, ByVal RutaFicheroEnvio As String)
            Me.IDDAA = IDDAA
            Me.NDAA = NDAA
            Me.IE810 = IE810
            Me.IE704 = IE704
            Me.RutaFicheroEnvio = RutaFicheroEnvio
        End Sub
    End Class

#End Region

#Region " IE113 "

    ''' <summary>
    ''' Destination change for internal DAAs, following the same flow with file kind
    ''' CambioDestinoDAAInterno and the CambioDest header columns.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeCambioDestinoDAAInterno(ByVal data As DataEnviosDAA, ByVal services As ServiceProvider) As DataDAACambioDestinoInternoResult

        Dim registroIE113 As IE113Tipo
        registroIE113 = ProcessServer.ExecuteTask(Of Guid, IE113Tipo)(AddressOf EMCSIE113VX_DAA_CambioDest_Inter.PrepararMensajeCambioDestinoDAAInterno, data.IDDaa, services)

        If registroIE113 Is Nothing Then ApplicationService.GenerateError("No se ha podido generar el objeto de Envío de DAA Interno")


        Dim oBdgDaaControl As New BdgDAAControlEMCS
        Dim oGuardarFichero As New DataGrabarFichero(registroIE113, enumEMCSGrabarAduanetTipoFichero.CambioDestinoDAAInterno, False, "", False)
        oGuardarFichero.NDAA = data.NDaa
        oGuardarFichero.MessageIdentifierOrigen = registroIE113.Id
        Dim resultGrabarFichero As DataGrabarFicheroResult = ProcessServer.ExecuteTask(Of DataGrabarFichero, DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, oGuardarFichero, services)

        'DAAControlEMCS
        Dim DatosControl As New DataDaaControlEMCS
        DatosControl.IDDaaControl = Guid.NewGuid
        DatosControl.IDDaa = data.IDDaa
        DatosControl.Fichero = resultGrabarFichero.RutaFicheroProcesado
        DatosControl.FicheroProcesado = resultGrabarFichero.RutaFicheroProcesado
        ' The control row stores registroIE113.Id, while the header below stores
        ' Cabecera.IdentificadorMensaje.
        DatosControl.MessageIdentifierExpertis = registroIE113.Id
        DatosControl.CodigoError = 0
        DatosControl.DescError = ParseFormatString("Generado Documento de Cambio de Destino Interno")
        Dim dtControl As DataTable = EMCSUtilidades.ObjectToDataTable(DatosControl, True)
        oBdgDaaControl.Update(dtControl)

        'Actualizamos el valor de los MessageIdentifier en la Cabecera
        Dim bdgCab As New BdgDAACabecera
        Dim dtCabecera As DataTable = bdgCab.SelOnPrimaryKey(data.IDDaa)
        If dtCabecera.Rows.Count > 0 Then
            ' Destination changes use their own header columns, leaving the send and cancellation
            ' columns unchanged.
            dtCabecera.Rows(0)("UltimoMessageIdentifierCambioDest") = registroIE113.Cabecera.IdentificadorMensaje
            dtCabecera.Rows(0)("UltimoFicheroEnviadoCambioDest") = Path.GetFileName(resultGrabarFichero.RutaFicheroProcesado)
            bdgCab.Update(dtCabecera)
        End If

        Dim urlserv As String
        urlserv = ProcessServer.ExecuteTask(Of Object, String)(AddressOf EMCSIE113VX_DAA_CambioDest_Inter.GetUrlService, Nothing, services)

        Return New DataDAACambioDestinoInternoResult(registroIE113, urlserv, resultGrabarFichero.RutaFicheroProcesado, registroIE113.Id)

    End Function

    <Serializable()> _
    Public Class DataDAACambioDestinoInternoResult
        Public IE113 As IE113Tipo
        Public UrlServicio As String
        Public RutaFicheroProcesado As String
        Public MessageIdentifier As String

        Public Sub New(ByVal IE113 As IE113Tipo, ByVal UrlServicio As String, ByVal RutaFicheroProcesado As String, ByVal MessageIdentifier As String)
            Me.IE113 = IE113
            Me.UrlServicio = UrlServicio
            Me.RutaFicheroProcesado = RutaFicheroProcesado
            Me.MessageIdentifier = MessageIdentifier
        End Sub
    End Class

    ''' <summary>
    ''' Handles the response only when IE113 or IE104 is present; otherwise it returns Nothing.
    ''' </summary>
    <Task()> Public Shared Function TratarResultadoIE113(ByVal data As DataTratarResultadoIE113, ByVal services As ServiceProvider) As LogProcess

        If Not data.IE113 Is Nothing OrElse Not data.IE104 Is Nothing Then
            Dim log As LogProcess = services.GetService(Of LogProcess)()

            Dim ie113 As New EMCSIE113VX_DAA_CambioDest_Inter.DataTratarFicheroAEAT_IE113(data.IDDAA, data.NDAA, data.IE113, data.IE104, data.RutaFicheroEnvio, True)
            ie113.MessageIdentifierExpertis = data.MessageIdentifierExpertis

            ProcessServer.ExecuteTask(Of EMCSIE113VX_DAA_CambioDest_Inter.DataTratarFicheroAEAT_IE113)(AddressOf EMCSIE113VX_DAA_CambioDest_Inter.TratarFicheroAEAT_IE113, ie113, services)

            Return log
        End If

    End Function

    ''' <summary>
    ''' The IE113 field holds IE113Tipo1, a type separate from the IE113Tipo that was sent.
    ''' MessageIdentifierExpertis is assigned after construction.
    ''' </summary>
    <Serializable()> _
     Public Class DataTratarResultadoIE113
        Public IDDAA As Guid
        Public NDAA As String
        Public IE113 As IE113_DAA_CambioDest_Inter.IE113Tipo1
        Public IE104 As IE113_DAA_CambioDest_Inter.IE104Tipo
        Public RutaFicheroEnvio As String
        Public MessageIdentifierExpertis As String

        Public Sub New(ByVal IDDAA As Guid, ByVal NDAA As String, ByVal IE113 As IE113_DAA_CambioDest_Inter.IE113Tipo1, ByVal IE104 As IE113_DAA_CambioDest_Inter.IE104Tipo, ByVal RutaFicheroEnvio As String)
            Me.IDDAA = IDDAA
            Me.NDAA = NDAA
            Me.IE113 = IE113
            Me.IE104 = IE104
            Me.RutaFicheroEnvio = RutaFicheroEnvio
        End Sub
    End Class

#End Region

#Region " IE813 "

    ''' <summary>
    ''' Destination change for the intracommunity message. The module task it calls is named
    ''' PrepararMensajeEnvioCambioDestinoDAAIntracomunitario, a different name from this task.
    ''' Header.MessageIdentifier feeds every identifier.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeCambioDestinoDAAIntracomunitario(ByVal data As DataEnviosDAA, ByVal services As ServiceProvider) As DataDAACambioDestinoIntracomunitarioResult

        Dim registroIE813 As CD813AType
        registroIE813 = ProcessServer.ExecuteTask(Of Guid, CD813AType)(AddressOf EMCSIE813VX_CambioDest_Intra.PrepararMensajeEnvioCambioDestinoDAAIntracomunitario, data.IDDaa, services)

        If registroIE813 Is Nothing Then ApplicationService.GenerateError("No se ha podido generar el objeto de Cambio de Destino de DAA Intracomunitario")


        Dim oBdgDaaControl As New BdgDAAControlEMCS
        Dim oGuardarFichero As New DataGrabarFichero(registroIE813, enumEMCSGrabarAduanetTipoFichero.CambioDestinoDAAIntra, False, "", False)
        oGuardarFichero.NDAA = data.NDaa
        oGuardarFichero.MessageIdentifierOrigen = registroIE813.Header.MessageIdentifier
        Dim resultGrabarFichero As DataGrabarFicheroResult = ProcessServer.ExecuteTask(Of DataGrabarFichero, DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, oGuardarFichero, services)

        'DAAControlEMCS
        Dim DatosControl As New DataDaaControlEMCS
        DatosControl.IDDaaControl = Guid.NewGuid
        DatosControl.IDDaa = data.IDDaa
        DatosControl.Fichero = resultGrabarFichero.RutaFicheroProcesado
        DatosControl.FicheroProcesado = resultGrabarFichero.RutaFicheroProcesado
        DatosControl.MessageIdentifierExpertis = registroIE813.Header.MessageIdentifier
        DatosControl.CodigoError = 0
        DatosControl.DescError = ParseFormatString("Generado Documento de Cambio de Destino Intracomunitario")
        Dim dtControl As DataTable = EMCSUtilidades.ObjectToDataTable(DatosControl, True)
        oBdgDaaControl.Update(dtControl)

        'Actualizamos el valor de los MessageIdentifier en la Cabecera
        Dim bdgCab As New BdgDAACabecera
        Dim dtCabecera As DataTable = bdgCab.SelOnPrimaryKey(data.IDDaa)
        If dtCabecera.Rows.Count > 0 Then
            ' The same CambioDest columns as the internal destination change, so the later task of
            ' either kind sets them.
            dtCabecera.Rows(0)("UltimoMessageIdentifierCambioDest") = registroIE813.Header.MessageIdentifier
            dtCabecera.Rows(0)("UltimoFicheroEnviadoCambioDest") = Path.GetFileName(resultGrabarFichero.RutaFicheroProcesado)
            bdgCab.Update(dtCabecera)
        End If

        Dim urlserv As String
        urlserv = ProcessServer.ExecuteTask(Of Object, String)(AddressOf EMCSIE813VX_CambioDest_Intra.GetUrlService, Nothing, services)

        Return New DataDAACambioDestinoIntracomunitarioResult(registroIE813, urlserv, resultGrabarFichero.RutaFicheroProcesado, registroIE813.Header.MessageIdentifier)

    End Function

    <Serializable()> _
    Public Class DataDAACambioDestinoIntracomunitarioResult
        Public IE813 As CD813AType
        Public UrlServicio As String
        Public RutaFicheroProcesado As String
        Public MessageIdentifier As String

        Public Sub New(ByVal IE813 As CD813AType, ByVal UrlServicio As String, ByVal RutaFicheroProcesado As String, ByVal MessageIdentifier As String)
            Me.IE813 = IE813
            Me.UrlServicio = UrlServicio
            Me.RutaFicheroProcesado = RutaFicheroProcesado
            Me.MessageIdentifier = MessageIdentifier
        End Sub
    End Class

    ''' <summary>
    ''' Handles the response only when IE813 or IE704 is present; with both Nothing it returns
    ''' Nothing.
    ''' </summary>
    <Task()> Public Shared Function TratarResultadoIE813(ByVal data As DataTratarResultadoIE813, ByVal services As ServiceProvider) As LogProcess

        If Not data.IE813 Is Nothing OrElse Not data.IE704 Is Nothing Then
            Dim log As LogProcess = services.GetService(Of LogProcess)()

            Dim ie813 As New EMCSIE813VX_CambioDest_Intra.DataTratarFicheroAEAT_IE813(data.IDDAA, data.NDAA, data.IE813, data.IE704, data.RutaFicheroEnvio, True)
            ie813.MessageIdentifierExpertis = data.MessageIdentifierExpertis

            ProcessServer.ExecuteTask(Of EMCSIE813VX_CambioDest_Intra.DataTratarFicheroAEAT_IE813)(AddressOf EMCSIE813VX_CambioDest_Intra.TratarFicheroAEAT_IE813, ie813, services)
            Return log
        End If
    End Function

    ''' <summary>
    ''' IE813 holds CD813AType1, a type separate from the CD813AType that was sent.
    ''' MessageIdentifierExpertis is assigned after construction.
    ''' </summary>
    <Serializable()> _
     Public Class DataTratarResultadoIE813
        Public IDDAA As Guid
        Public NDAA As String
        Public IE813 As IE813_DAA_CambioDest_Intra.CD813AType1
        Public IE704 As IE813_DAA_CambioDest_Intra.CD704AType
        Public RutaFicheroEnvio As String
        Public MessageIdentifierExpertis As String

        Public Sub New(ByVal IDDAA As Guid, ByVal NDAA As String, ByVal IE813 As IE813_DAA_CambioDest_Intra.CD813AType1, ByVal IE704 As IE813_DAA_CambioDest_Intra.CD704AType, ByVal RutaFicheroEnvio As String)
            Me.IDDAA = IDDAA
            Me.NDAA = NDAA
            Me.IE813 = IE813
            Me.IE704 = IE704
            Me.RutaFicheroEnvio = RutaFicheroEnvio
        End Sub
    End Class
#End Region

#Region " IE118 "

    ''' <summary>
    ''' Receipt certificate for internal DAAs. Unlike the DAA-based tasks, it passes the whole
    ''' DataCertificadoRecepcionMercancias to the module, sets no NDAA on the file data and does not
    ''' touch the DAA header. It reads the clock twice, once per format, to build the two
    ''' identifiers used below.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeCertificadoRecepcionMercanciasInterno(ByVal data As DataCertificadoRecepcionMercancias, ByVal services As ServiceProvider) As DataCertificadoRecepcionMercanciasInternoResult
        ' This value, in FORMATO_FECHA_ID format, is what the control row and the result carry.
        Dim sMessageIdentifier As String = Format(Now(), ETIQ_General.FORMATO_FECHA_ID)
        Dim registroIE118 As IE118Tipo
        registroIE118 = ProcessServer.ExecuteTask(Of DataCertificadoRecepcionMercancias, IE118Tipo)(AddressOf EMCSIE118VX_CertRecep_Inter.PrepararMensajeCertificadoRecepcionMercancias, data, services)
        If registroIE118 Is Nothing Then ApplicationService.GenerateError("No se ha podido generar el objeto de Envío de Aceptación de Mercancías")

        ' A second clock read in the FORMATO_FECHA_ID_NS format. Besides its use in the Id, it
        ' becomes the file's MessageIdentifierOrigen.
        Dim sFechaID As String = Format(Now(), ETIQ_General.FORMATO_FECHA_ID_NS)
        ' The Id built by the preparation task is overwritten here with the recipient's SYNOLOR
        ' followed by sFechaID. For example, SYNOLOR "X1" and sFechaID "S1" give "X1S1". The control
        ' record and the returned MessageIdentifier use sMessageIdentifier instead, so the two
        ' identifiers differ and neither is derived from the other.
        registroIE118.Id = registroIE118.Cuerpo.AceptacionORechazo.DatosDestinatario.DestinatarioSynolor + sFechaID

        Dim oBdgDaaControl As New BdgDAAControlEMCS
        Dim oGuardarFichero As New DataGrabarFichero(registroIE118, enumEMCSGrabarAduanetTipoFichero.CertifRecepcionInterno, False, "", False)
        oGuardarFichero.MessageIdentifierOrigen = sFechaID
        Dim resultGrabarFichero As DataGrabarFicheroResult = ProcessServer.ExecuteTask(Of DataGrabarFichero, DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, oGuardarFichero, services)

        'DAAControlEMCS
        Dim DatosControl As New DataDaaControlEMCS
        DatosControl.IDDaaControl = Guid.NewGuid
        ' The control row is linked to the DAA through data.IDDAA from the certificate data.
        DatosControl.IDDaa = data.IDDAA
        DatosControl.Fichero = resultGrabarFichero.RutaFicheroProcesado
        DatosControl.FicheroProcesado = resultGrabarFichero.RutaFicheroProcesado
        DatosControl.MessageIdentifierExpertis = sMessageIdentifier
        DatosControl.CodigoError = 0
        DatosControl.DescError = ParseFormatString("Generado Fichero para Envío de Aceptación de Mercancías Interno")
        Dim dtControl As DataTable = EMCSUtilidades.ObjectToDataTable(DatosControl, True)
        oBdgDaaControl.Update(dtControl)

        Dim urlserv As String
        urlserv = ProcessServer.ExecuteTask(Of Object, String)(AddressOf EMCSIE118VX_CertRecep_Inter.GetUrlService, Nothing, services)

        ' The returned MessageIdentifier is sMessageIdentifier, matching the control row, not
        ' registroIE118.Id.
        Return New DataCertificadoRecepcionMercanciasInternoResult(registroIE118, urlserv, resultGrabarFichero.RutaFicheroProcesado, sMessageIdentifier)
    End Function

    <Serializable()> _
    Public Class DataCertificadoRecepcionMercanciasInternoResult
        Public IE118 As IE118Tipo
        Public UrlServicio As String
        Public RutaFicheroProcesado As String
        Public MessageIdentifier As String

        Public Sub New(ByVal IE118 As IE118Tipo, ByVal UrlServicio As String, ByVal RutaFicheroProcesado As String, ByVal MessageIdentifier As String)
            Me.IE118 = IE118
            Me.UrlServicio = UrlServicio
            Me.RutaFicheroProcesado = RutaFicheroProcesado
            Me.MessageIdentifier = MessageIdentifier
        End Sub
    End Class

    ''' <summary>
    ''' Handles the response only when IE118 or IE104 is present. Inside,
    ''' GuardarCertificadoRecepcion runs only when DatosRecepcion is set and IE104 is Nothing. For
    ''' example, IE118 and DatosRecepcion set with IE104 Nothing saves the data and then runs the
    ''' handler. IE104 set skips the save but still runs the handler. With IE118 and IE104 both
    ''' Nothing nothing runs, even if DatosRecepcion is set, and the function returns Nothing.
    ''' </summary>
    <Task()> Public Shared Function TratarResultadoIE118(ByVal data As DataTratarResultadoIE118, ByVal services As ServiceProvider) As LogProcess

        If Not data.IE118 Is Nothing OrElse Not data.IE104 Is Nothing Then
            Dim log As LogProcess = services.GetService(Of LogProcess)()
            If Not data.DatosRecepcion Is Nothing AndAlso data.IE104 Is Nothing Then
                ProcessServer.ExecuteTask(Of DataCertificadoRecepcionMercancias)(AddressOf EMCSGeneral.GuardarCertificadoRecepcion, data.DatosRecepcion, services)
            End If

            ' The handler data for this message takes no NDAA: only the DAA id, the two objects,
            ' the path and a flag.
            Dim ie118 As New EMCSIE118VX_CertRecep_Inter.DataTratarFicheroAEAT_IE118(data.IDDAA, data.IE118, data.IE104, data.RutaFicheroEnvio, True)
            ie118.MessageIdentifierExpertis = data.MessageIdentifierExpertis

            ProcessServer.ExecuteTask(Of EMCSIE118VX_CertRecep_Inter.DataTratarFicheroAEAT_IE118)(AddressOf EMCSIE118VX_CertRecep_Inter.TratarFicheroAEAT_IE118, ie118, services)

            Return log
        End If

    End Function

    ''' <summary>
    ''' Input for TratarResultadoIE118. DatosRecepcion is the certificate data that may be saved,
    ''' and MessageIdentifierExpertis is assigned after construction.
    ''' </summary>
    <Serializable()> _
   Public Class DataTratarResultadoIE118
        Public IDDAA As Guid
        Public IE118 As IE118_CertRecep_Inter.IE118Tipo1
        Public IE104 As IE118_CertRecep_Inter.IE104Tipo
        Public DatosRecepcion As DataCertificadoRecepcionMercancias
        Public RutaFicheroEnvio As String
        Public MessageIdentifierExpertis As String

        Public Sub New(ByVal IDDAA As Guid, ByVal IE118 As IE118_CertRecep_Inter.IE118Tipo1, ByVal IE104 As IE118_CertRecep_Inter.IE104Tipo, ByVal DatosRecepcion As DataCertificadoRecepcionMercancias, ByVal RutaFicheroEnvio As String)
            Me.IDDAA = IDDAA
            Me.IE118 = IE118
            Me.IE104 = IE104
            Me.DatosRecepcion = DatosRecepcion
            Me.RutaFicheroEnvio = RutaFicheroEnvio
        End Sub
    End Class
#End Region

#Region " IE818 "

    ''' <summary>
    ''' Intracommunity receipt certificate. It matches the internal one except that the built
    ''' CD818AType keeps its own Id and the file kind is CertifRecepcionIntra. The DAA header is not
    ''' updated.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeCertificadoRecepcionMercanciasIntracomunitario(ByVal data As DataCertificadoRecepcionMercancias, ByVal services As ServiceProvider) As DataCertificadoRecepcionMercanciasIntracomunitarioResult
        Dim sMessageIdentifier As String = Format(Now(), ETIQ_General.FORMATO_FECHA_ID)
        Dim registroIE818 As CD818AType
        registroIE818 = ProcessServer.ExecuteTask(Of DataCertificadoRecepcionMercancias, CD818AType)(AddressOf EMCSIE818VX_CertRecep_Intra.PrepararMensajeCertificadoRecepcionMercancias, data, services)
        If registroIE818 Is Nothing Then ApplicationService.GenerateError("No se ha podido generar el objeto de Envío de Aceptación de Mercancías")

        ' Here sFechaID serves only as the file's origin identifier, since the message itself is
        ' not changed.
        Dim sFechaID As String = Format(Now(), ETIQ_General.FORMATO_FECHA_ID_NS)

        Dim oBdgDaaControl As New BdgDAAControlEMCS
        Dim oGuardarFichero As New DataGrabarFichero(registroIE818, enumEMCSGrabarAduanetTipoFichero.CertifRecepcionIntra, False, "", False)
        oGuardarFichero.MessageIdentifierOrigen = sFechaID
        Dim resultGrabarFichero As DataGrabarFicheroResult = ProcessServer.ExecuteTask(Of DataGrabarFichero, DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, oGuardarFichero, services)

        'DAAControlEMCS
        Dim DatosControl As New DataDaaControlEMCS
        DatosControl.IDDaaControl = Guid.NewGuid
        DatosControl.IDDaa = data.IDDAA
        DatosControl.Fichero = resultGrabarFichero.RutaFicheroProcesado
        DatosControl.FicheroProcesado = resultGrabarFichero.RutaFicheroProcesado
        DatosControl.MessageIdentifierExpertis = sMessageIdentifier
        DatosControl.CodigoError = 0
        DatosControl.DescError = ParseFormatString("Generado Fichero para Envío de Aceptación de Mercancías Intracomunitario")
        Dim dtControl As DataTable = EMCSUtilidades.ObjectToDataTable(DatosControl, True)
        oBdgDaaControl.Update(dtControl)

        Dim urlserv As String
        urlserv = ProcessServer.ExecuteTask(Of Object, String)(AddressOf EMCSIE818VX_CertRecep_Intra.GetUrlService, Nothing, services)

        ' As with the internal certificate, the result carries sMessageIdentifier, the value
        ' stored in the control row.
        Return New DataCertificadoRecepcionMercanciasIntracomunitarioResult(registroIE818, urlserv, resultGrabarFichero.RutaFicheroProcesado, sMessageIdentifier)
    End Function

    <Serializable()> _
    Public Class DataCertificadoRecepcionMercanciasIntracomunitarioResult
        Public IE818 As CD818AType
        Public UrlServicio As String
        Public RutaFicheroProcesado As String
        Public MessageIdentifier As String

        Public Sub New(ByVal IE818 As CD818AType, ByVal UrlServicio As String, ByVal RutaFicheroProcesado As String, ByVal MessageIdentifier As String)
            Me.IE818 = IE818
            Me.UrlServicio = UrlServicio
            Me.RutaFicheroProcesado = RutaFicheroProcesado
            Me.MessageIdentifier = MessageIdentifier
        End Sub
    End Class
    ''' <summary>
    ''' Differs from TratarResultadoIE118 in two ways. The log is always fetched and always
    ''' returned. DatosRecepcion is saved whenever present, whether or not IE704 is set and even
    ''' when both response objects are Nothing. For example, IE818 Nothing with IE704 and
    ''' DatosRecepcion set saves the certificate and then runs the handler. With all three Nothing,
    ''' it returns the log and does nothing else.
    ''' </summary>
    <Task()> Public Shared Function TratarResultadoIE818(ByVal data As DataTratarResultadoIE818, ByVal services As ServiceProvider) As LogProcess
        Dim log As LogProcess = services.GetService(Of LogProcess)()
        If Not data.DatosRecepcion Is Nothing Then
            ProcessServer.ExecuteTask(Of DataCertificadoRecepcionMercancias)(AddressOf EMCSGeneral.GuardarCertificadoRecepcion, data.DatosRecepcion, services)
        End If
        ' The handler runs when either response object is present, after any save above.
        If Not data.IE818 Is Nothing OrElse Not data.IE704 Is Nothing Then
            Dim ie818 As New EMCSIE818VX_CertRecep_Intra.DataTratarFicheroAEAT_IE818(data.IDDAA, data.IE818, data.IE704, data.RutaFicheroEnvio, True)
            ie818.MessageIdentifierExpertis = data.MessageIdentifierExpertis

            ProcessServer.ExecuteTask(Of EMCSIE818VX_CertRecep_Intra.DataTratarFicheroAEAT_IE818)(AddressOf EMCSIE818VX_CertRecep_Intra.TratarFicheroAEAT_IE818, ie818, services)

        End If
        Return log
    End Function

    ''' <summary>
    ''' Input for TratarResultadoIE818. DatosRecepcion is saved whenever set, and
    ''' MessageIdentifierExpertis is assigned after construction.
    ''' </summary>
    <Serializable()> _
    Public Class DataTratarResultadoIE818
        Public IDDAA As Guid
        Public IE818 As IE818_CertRecep_Intra.CD818AType1
        Public IE704 As IE818_CertRecep_Intra.CD704AType
        Public DatosRecepcion As DataCertificadoRecepcionMercancias
        Public RutaFicheroEnvio As String
        Public MessageIdentifierExpertis As String

        Public Sub New(ByVal IDDAA As Guid, ByVal IE818 As IE818_CertRecep_Intra.CD818AType1, ByVal IE704 As IE818_CertRecep_Intra.CD704AType, ByVal DatosRecepcion As DataCertificadoRecepcionMercancias, ByVal RutaFicheroEnvio As String)
            Me.IDDAA = IDDAA
            Me.IE818 = IE818
            Me.IE704 = IE704
            Me.DatosRecepcion = DatosRecepcion
            Me.RutaFicheroEnvio = RutaFicheroEnvio
        End Sub
    End Class

#End Region

#Region "IE871"
    'ENVIO PEL ESTE: LOS ENVIOS Y RECEPCIONES DE PnE SE REALIZAN UNICAMENTE PARA EL REMITENTE. PARA EL DESTINATARIO, EL LOTE QUEDA CERRADO, BLOQUEADO, Y PASA DIRECTAMENTE A HISTORICO
    '      PERO AL TENER QUE CONSERVARLO EN DESTINO POR CUESTION DE BLOQUEOS, HAY QUE CONSERVAR TODA LA GESTION DOCUMENTAL.
    <Task()> Public Shared Function PrepararMensajePerdidasExcesosDAAIntracomunitario(ByVal data As DataEnviosDAA, ByVal services As ServiceProvider) As DataDAAPerdidasExcesosIntraResult

        ' Builds the IE871 message from the DAA id alone. From here the flow matches the
        ' intracommunity DAA task, with file kind PerdidasExcesosIntra and
        ' Header.MessageIdentifier used for every identifier.
        Dim registroIE871 As IE871Type
        registroIE871 = ProcessServer.ExecuteTask(Of Guid, IE871Type)(AddressOf EMCSIE871VX_PE_DAA_Intra.PrepararMensajePerdidasExcesosDAAIntracomunitario, data.IDDaa, services)

        ' Reported before the file write, since the steps below read registroIE871.Header.
        If registroIE871 Is Nothing Then ApplicationService.GenerateError("No se ha podido generar el objeto de Envío de Perdidas/Excesos de DAA Intracomunitario")

        Dim oBdgDaaControl As New BdgDAAControlEMCS
        Dim oGuardarFichero As New DataGrabarFichero(registroIE871, enumEMCSGrabarAduanetTipoFichero.PerdidasExcesosIntra, False, "", False)
        oGuardarFichero.NDAA = data.NDaa
        oGuardarFichero.MessageIdentifierOrigen = registroIE871.Header.MessageIdentifier
        Dim resultGrabarFichero As DataGrabarFicheroResult = ProcessServer.ExecuteTask(Of DataGrabarFichero, DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, oGuardarFichero, services)

        'DAAControlEMCS
        Dim DatosControl As New DataDaaControlEMCS
        DatosControl.IDDaaControl = Guid.NewGuid
        DatosControl.IDDaa = data.IDDaa
        DatosControl.Fichero = resultGrabarFichero.RutaFicheroProcesado
        DatosControl.FicheroProcesado = resultGrabarFichero.RutaFicheroProcesado
        DatosControl.MessageIdentifierExpertis = registroIE871.Header.MessageIdentifier
        DatosControl.CodigoError = 0
        DatosControl.DescError = ParseFormatString("Generado fichero de PERDIDAS/EXCESOS de Documento de Acompañamiento Intracomunitario")
        Dim dtControl As DataTable = EMCSUtilidades.ObjectToDataTable(DatosControl, True)
        oBdgDaaControl.Update(dtControl)

        'Actualizamos el valor de los MessageIdentifier en la Cabecera
        Dim bdgCab As New BdgDAACabecera
        Dim dtCabecera As DataTable = bdgCab.SelOnPrimaryKey(data.IDDaa)
        If dtCabecera.Rows.Count > 0 Then
            ' Losses and excesses get their own header columns, leaving the send, cancellation and
            ' destination-change columns unchanged.
            dtCabecera.Rows(0)("UltimoMessageIdentifierPerdidasExcesos") = registroIE871.Header.MessageIdentifier
            dtCabecera.Rows(0)("UltimoFicheroEnviadoPerdidasExcesos") = Path.GetFileName(resultGrabarFichero.RutaFicheroProcesado)
            bdgCab.Update(dtCabecera)
        End If

        Dim urlserv As String
        urlserv = ProcessServer.ExecuteTask(Of Object, String)(AddressOf EMCSIE871VX_PE_DAA_Intra.GetUrlService, Nothing, services)

        Return New DataDAAPerdidasExcesosIntraResult(registroIE871, urlserv, resultGrabarFichero.RutaFicheroProcesado, registroIE871.Header.MessageIdentifier)

    End Function

    <Serializable()> _
    Public Class DataDAAPerdidasExcesosIntraResult
        Public IE871 As IE871Type
        Public UrlServicio As String
        Public RutaFicheroProcesado As String
        Public MessageIdentifier As String

        Public Sub New(ByVal IE871 As IE871Type, ByVal UrlServicio As String, ByVal RutaFicheroProcesado As String, ByVal MessageIdentifier As String)
            Me.IE871 = IE871
            Me.UrlServicio = UrlServicio
            Me.RutaFicheroProcesado = RutaFicheroProcesado
            Me.MessageIdentifier = MessageIdentifier
        End Sub
    End Class

    ''' <summary>
    ''' Handles the response only when IE871 or IE704 is present; otherwise it returns Nothing and
    ''' calls no handler.
    ''' </summary>
    <Task()> Public Shared Function TratarResultadoIE871(ByVal data As DataTratarResultadoIE871, ByVal services As ServiceProvider) As LogProcess

        If Not data.IE871 Is Nothing OrElse Not data.IE704 Is Nothing Then
            Dim log As LogProcess = services.GetService(Of LogProcess)()

            Dim ie871 As New EMCSIE871VX_PE_DAA_Intra.DataTratarFicheroAEAT_IE871(data.IDDAA, data.NDAA, data.IE871, data.IE704, data.RutaFicheroEnvio, True)
            ie871.MessageIdentifierExpertis = data.MessageIdentifierExpertis

            ProcessServer.ExecuteTask(Of EMCSIE871VX_PE_DAA_Intra.DataTratarFicheroAEAT_IE871)(AddressOf EMCSIE871VX_PE_DAA_Intra.TratarFicheroAEAT_IE871, ie871, services)

            Return log
        End If

    End Function

    ''' <summary>
    ''' IE871 holds IE871Type1, a type separate from the IE871Type that was sent.
    ''' MessageIdentifierExpertis is assigned after construction.
    ''' </summary>
    <Serializable()> _
     Public Class DataTratarResultadoIE871
        Public IDDAA As Guid
        Public NDAA As String
        Public IE871 As IE871_PE_Intra.IE871Type1
        Public IE704 As IE871_PE_Intra.CD704AType
        Public RutaFicheroEnvio As String
        Public MessageIdentifierExpertis As String

        Public Sub New(ByVal IDDAA As Guid, ByVal NDAA As String, ByVal IE871 As IE871_PE_Intra.IE871Type1, ByVal IE704 As IE871_PE_Intra.CD704AType, ByVal RutaFicheroEnvio As String)
            Me.IDDAA = IDDAA
            Me.NDAA = NDAA
            Me.IE871 = IE871
            Me.IE704 = IE704
            Me.RutaFicheroEnvio = RutaFicheroEnvio
        End Sub
    End Class
#End Region

End Class
