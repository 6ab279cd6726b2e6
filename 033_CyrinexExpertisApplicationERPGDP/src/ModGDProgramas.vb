''' <summary>
''' What the document screens share: sending a local file to the documents repository (107
''' DcmMaestroDocumento's AddDocumentoServidor, in the folder or store the GDRepoType parameter
''' names), reading it back, checking that it is there and opening a document with the program its
''' type is associated with.
''' </summary>
Public Module ModGDProgramas

    ''' <summary>
    ''' What a screen hands to AddDocumentoServidor (the local file, the repository folder, the
    ''' description, its properties, how to name it, read-only) and what it gets back: the
    ''' repository path (URLDestino), the state and its description, whether the user has the
    ''' permission and whether the step was cancelled.
    ''' </summary>
    Public Class infoAddDocumentoServidor
        Public URL As String
        Public URLDestino As String
        Public DescDocumento As String
        Public dtPropiedades As DataTable
        Public NombreComoDesc As Boolean
        Public SoloLectura As Boolean
        Public esMasivo As Boolean

        Public Estado As Cyrinex.Expertis.Business.BusinessEnum.enumEstadoDoc
        Public DescEstado As String
        Public TienePermiso As Boolean
        Public Cancel As Boolean
    End Class

    ''' <summary>
    ''' Copies the local file URL into the repository folder URLDestino, named as the file or, with
    ''' NombreComoDesc, as the description plus the file's extension. On success URLDestino holds
    ''' the document's path in the repository and Estado is Generado. A missing file or folder, or
    ''' a user who does not replace a document already there, cancels the step (Cancel). In a mass
    ''' load (esMasivo) nothing is asked and an existing document is replaced.
    ''' </summary>
    Public Sub AddDocumentoServidor(ByVal info As infoAddDocumentoServidor)
        info.Cancel = True
        info.TienePermiso = CanMoveFile()

        If Length(info.URL) = 0 OrElse Not IO.File.Exists(info.URL) Then
            ExpertisApp.GenerateMessage("No existe el fichero |.", MessageBoxButtons.OK, MessageBoxIcon.Warning, info.URL & String.Empty)
            Exit Sub
        End If
        If Length(info.URLDestino) = 0 Then
            ExpertisApp.GenerateMessage("Indique el directorio destino del documento.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim strNombre As String
        If info.NombreComoDesc AndAlso Length(info.DescDocumento) > 0 Then
            strNombre = info.DescDocumento & IO.Path.GetExtension(info.URL)
        Else
            strNombre = IO.Path.GetFileName(info.URL)
        End If
        Dim strDestino As String = IO.Path.Combine(info.URLDestino, strNombre)

        If Not info.esMasivo AndAlso ExisteEnRepositorio(strDestino) Then
            If ExpertisApp.GenerateMessage("Ya existe el documento '|'. ¿Desea reemplazarlo?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, strDestino) <> DialogResult.Yes Then
                Exit Sub
            End If
        End If

        Dim data As New Cyrinex.Expertis.Business.GD.AddDocumentoServidorData
        data.URLDestino = strDestino
        data.Documento = IO.File.ReadAllBytes(info.URL)
        data.SoloLectura = info.SoloLectura
        ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.GD.AddDocumentoServidorData)(AddressOf Cyrinex.Expertis.Business.GD.DcmMaestroDocumento.AddDocumentoServidor, data)

        info.URLDestino = strDestino
        info.Estado = Cyrinex.Expertis.Business.BusinessEnum.enumEstadoDoc.Generado
        info.DescEstado = Cyrinex.Expertis.Application.ERP.CommonClasses.CommonMembers.RecuperarDescripcionEnumerado("enumEstadoDoc", info.Estado)
        info.Cancel = False
    End Sub

    ''' <summary>The bytes of the document kept in the repository at URLDestino.</summary>
    Public Function GetDocumentoServidor(ByVal URLDestino As String) As Byte()
        Return ExpertisApp.ExecuteTask(Of String, Byte())(AddressOf Cyrinex.Expertis.Business.GD.DcmMaestroDocumento.GetDocumentoServidor, URLDestino)
    End Function

    ''' <summary>Whether the repository holds a document at URLDestino.</summary>
    Public Function ExisteEnRepositorio(ByVal URLDestino As String) As Boolean
        If Length(URLDestino) = 0 Then Return False
        Return ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf Cyrinex.Expertis.Business.GD.DcmMaestroDocumento.ExisteDocumento, URLDestino)
    End Function

    ''' <summary>
    ''' Whether the session's user may move documents between the repository and the local folders:
    ''' users of an administrators' group.
    ''' </summary>
    Public Function CanMoveFile() As Boolean
        Dim grupo As Role = ExpertisApp.UserGroup()
        Return grupo IsNot Nothing AndAlso grupo.IsAdmin
    End Function

    ''' <summary>
    ''' Makes sure the folder exists, creating it if needed. False when it can't be created; the
    ''' reason is shown only with blnMostrarError.
    ''' </summary>
    Public Function CrearDirectorio(ByVal strDirectorio As String, ByVal blnMostrarError As Boolean) As Boolean
        Try
            If Length(strDirectorio) = 0 Then Return False
            If Not IO.Directory.Exists(strDirectorio) Then IO.Directory.CreateDirectory(strDirectorio)
            Return True
        Catch ex As Exception
            If blnMostrarError Then ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End Try
    End Function

    ''' <summary>Whether the local file exists.</summary>
    Public Function ExisteFichero(ByVal strFichero As String) As Boolean
        Return Length(strFichero) > 0 AndAlso IO.File.Exists(strFichero)
    End Function

    ''' <summary>
    ''' Whether the document exists where its state keeps it: in the repository (Servidor,
    ''' Generado) or as a local file.
    ''' </summary>
    Public Function ExisteFichero(ByVal estado As Cyrinex.Expertis.Business.BusinessEnum.enumEstadoDoc, ByVal strURL As String) As Boolean
        If EnRepositorio(estado) Then
            Return ExisteEnRepositorio(strURL)
        Else
            Return ExisteFichero(strURL)
        End If
    End Function

    ''' <summary>Opens a local file with the program its type is associated with.</summary>
    Public Sub AbrirDocumento(ByVal strFichero As String)
        If Not ExisteFichero(strFichero) Then
            ExpertisApp.GenerateMessage("No existe el fichero |.", MessageBoxButtons.OK, MessageBoxIcon.Warning, strFichero & String.Empty)
            Exit Sub
        End If
        Diagnostics.Process.Start(strFichero)
    End Sub

    ''' <summary>
    ''' Opens a document: one kept in the repository (Servidor, Generado) is read from URLDestino
    ''' into a temporary file of the same name, which is opened; any other is the local file URL.
    ''' </summary>
    Public Sub AbrirDocumento(ByVal estado As Cyrinex.Expertis.Business.BusinessEnum.enumEstadoDoc, ByVal strURL As String, ByVal strURLDestino As String)
        If EnRepositorio(estado) Then
            If Not ExisteEnRepositorio(strURLDestino) Then
                ExpertisApp.GenerateMessage("No existe el fichero |.", MessageBoxButtons.OK, MessageBoxIcon.Warning, strURLDestino & String.Empty)
                Exit Sub
            End If
            Dim strTemporal As String = CopiaTemporal(strURLDestino)
            Diagnostics.Process.Start(strTemporal)
        Else
            AbrirDocumento(strURL)
        End If
    End Sub

    ''' <summary>
    ''' Writes the repository document into the user's temporary folder (under GD, with its own
    ''' file name) and returns that path.
    ''' </summary>
    Public Function CopiaTemporal(ByVal strURLDestino As String) As String
        Dim strCarpeta As String = IO.Path.Combine(IO.Path.GetTempPath(), "GD")
        IO.Directory.CreateDirectory(strCarpeta)
        Dim strNombre As String = strURLDestino.Replace("/", "\")
        strNombre = strNombre.Substring(strNombre.LastIndexOf("\"c) + 1)
        Dim strTemporal As String = IO.Path.Combine(strCarpeta, strNombre)
        If IO.File.Exists(strTemporal) Then
            IO.File.SetAttributes(strTemporal, IO.FileAttributes.Normal)
        End If
        IO.File.WriteAllBytes(strTemporal, GetDocumentoServidor(strURLDestino))
        Return strTemporal
    End Function

    Private Function EnRepositorio(ByVal estado As Cyrinex.Expertis.Business.BusinessEnum.enumEstadoDoc) As Boolean
        Return estado = Cyrinex.Expertis.Business.BusinessEnum.enumEstadoDoc.Servidor OrElse estado = Cyrinex.Expertis.Business.BusinessEnum.enumEstadoDoc.Generado
    End Function

    ''' <summary>
    ''' The key of a record of the entity: a table with the entity's key columns and one row with
    ''' their values, taken from the first row of dt (a row of the screen that holds the record).
    ''' </summary>
    Public Function ClavesRegistro(ByVal strEntidad As String, ByVal dt As DataTable) As DataTable
        Dim bo As Cyrinex.Expertis.Engine.BE.BusinessHelper = Cyrinex.Expertis.Engine.BE.BusinessHelper.CreateBusinessObject(strEntidad)
        Dim dtPK As DataTable = bo.PrimaryKeyTable.Clone
        Dim dr As DataRow = dtPK.NewRow
        For Each dc As DataColumn In dtPK.Columns
            dr(dc.ColumnName) = dt.Rows(0)(dc.ColumnName)
        Next
        dtPK.Rows.Add(dr)
        Return dtPK
    End Function

End Module
