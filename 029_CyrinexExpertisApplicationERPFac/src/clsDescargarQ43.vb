' Downloads Q43 documents from the GAIA platform after the user confirms and a login succeeds. It
' lists the documents in state OPEN, then picks the save folder. The folder is the first
' GAIADirectorios row with format CSB43, or else one the user chooses in a dialog. It then builds
' one request entry per listed document. The download runs through a delegate inside a progress
' form, and its log is processed before a completion message. The single MyClsDI instance is
' passed to the login, the filter and the request.
#Region "Imports"

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.UI

Imports LorraVel
Imports System
Imports Cyrinex.Expertis.Application.ERP.FactElecCorreo.GaiaNetExchange

#End Region

Public Class clsDescargarQ43
    Implements IAction

    ''' <summary>
    ''' Matches GetDocumentGaia's signature so the progress form can invoke it with an object array
    ''' of arguments.
    ''' </summary>
    Private Delegate Function GetDocs(ByVal DataDoc As GaiaGetDocument) As LogProcessGAIA
    Private MyClsDI As New ElvanorInterface2

    Public Sub Execute(entityName As String, programID As Guid, ByVal record As System.Data.DataTable) Implements Engine.IAction.Execute
        ' blnResult gates each stage in turn; answering No ends the method before any platform
        ' call.
        Dim blnResult = ExpertisApp.GenerateMessage("¿Desea obtener los ficheros Q43 de la plataforma GAIA?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes

        If blnResult Then
            Dim dataLogin As GaiaNetExchange.LoginGaiaResponse = GaiaNetExchange.LoginGaia(Me.MyClsDI, Nothing, False)

            ' A cancelled login stops here, so no listing or download is attempted.
            blnResult = (Not (dataLogin.Cancelado))
            If blnResult Then
                'obtenemos los parametros de inicialización
                Dim intTipoDocumento As Integer
                Dim strFromCodEmp, strToCodEmp, strFromCodCli, strEstado, strNewState As String
                Dim dtbDocuments As System.Data.DataTable

                intTipoDocumento = 0

                ' The "*" values fill the from/to company and client bounds of the filter;
                ' strEstado and strNewState are its last two arguments.
                strFromCodEmp = "*"
                strToCodEmp = "*"
                strFromCodCli = "*"

                strEstado = "OPEN"
                strNewState = "NEW"

                Dim InfoDocs As FilterGAIAInfo

                ' Loaded first because the filter constructor takes the state table as an
                ' argument.
                Dim dtbEstados As System.Data.DataTable = GaiaNetExchange.GetGAIAEstadosDoc()

                InfoDocs = New FilterGAIAInfo(Me.MyClsDI, dtbEstados, intTipoDocumento, "Q43", strFromCodEmp, strToCodEmp, strFromCodCli, strEstado, strNewState)

                dtbDocuments = GaiaNetExchange.GetListDocumentsGaia(InfoDocs)
                ' A null or empty list skips everything after it, including the final message.
                If Not (dtbDocuments Is Nothing) AndAlso (dtbDocuments.Rows.Count > 0) Then
                    Dim GetdataDocs As New GaiaGetDocument
                    GetdataDocs.ClsDI = Me.MyClsDI
                    ' The upper bound is Rows.Count - 1, giving one slot per row; for example, 3
                    ' rows give indices 0 to 2.
                    ReDim GetdataDocs.Documentos(dtbDocuments.Rows.Count - 1)

                    Dim strRutaDirectorio As String = String.Empty
                    Dim strPathFicheros As String = String.Empty
                    Dim dtbDirectorios As System.Data.DataTable = New Cyrinex.Expertis.Business.General.GAIADirectorios().Filter()

                    If Not (dtbDirectorios Is Nothing) AndAlso (dtbDirectorios.Rows.Count > 0) Then
                        ' Only the first matching row's RutaDirectorio is used when several rows
                        ' have the CSB43 format.
                        Dim rowsDir() As System.Data.DataRow = dtbDirectorios.Select("FormatoFichero = " & enumGAIAFormatoFichero.CSB43)
                        If rowsDir.Length > 0 Then
                            strRutaDirectorio = CStr(rowsDir(0).Item("RutaDirectorio"))
                        End If
                    End If

                    ' The dialog appears only without a configured directory; Cancel exits with
                    ' nothing downloaded, and Using disposes the form on both paths.
                    If strRutaDirectorio.Length = 0 Then
                        Using frm As New frmRutaDescargaFicheros()
                        If frm.ShowDialog() = DialogResult.OK Then
                            strPathFicheros = frm.PathFicheros
                        Else
                            Exit Sub
                        End If
                        End Using
                    End If

                    'Inicializamos los datos para obtener los documentos.
                    For intIndice As Integer = 0 To dtbDocuments.Rows.Count - 1 Step 1
                        GetdataDocs.Documentos(intIndice) = New GaiaInfoDoc()
                        GetdataDocs.Documentos(intIndice).IDDocumento = CStr(dtbDocuments.Rows(intIndice).Item("IDDocumento"))
                        GetdataDocs.Documentos(intIndice).FormatoDoc = CStr(dtbDocuments.Rows(intIndice).Item("DocFormat"))

                        ' Every document gets the same path, and the configured directory takes
                        ' precedence over the dialog choice.
                        If (Cyrinex.Expertis.Engine.Length(strRutaDirectorio) > 0) Then
                            GetdataDocs.Documentos(intIndice).RutaDoc = strRutaDirectorio
                        Else
                            GetdataDocs.Documentos(intIndice).RutaDoc = strPathFicheros
                        End If

                    Next

                    'obtenemos los doceumntos
                    Dim GDGD As New GetDocs(AddressOf GaiaNetExchange.GetDocumentGaia)
                    Dim EnvDocsGaia As New FrmProgressGAIA
                    ' The single request object is wrapped in the argument array that Start hands
                    ' to the delegate, and the resulting log is returned.
                    Dim DataRecepsDocsGAIA As LogProcessGAIA = EnvDocsGaia.Start(GDGD, New Object() {GetdataDocs}, "Obteniendo Documentos Q43...")
                    GaiaNetExchange.TratarGAIALog(DataRecepsDocsGAIA, False)
                    ' Shown after the log is handled, whatever the log contains.
                    ExpertisApp.GenerateMessage("Ficheros Q43 descargados de la plataforma GAIA.", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If
            End If
        End If

    End Sub

End Class
