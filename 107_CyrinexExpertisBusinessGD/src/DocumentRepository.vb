' Stores and reads document bytes behind one abstract contract: copy a document to a destination
' path, read it back, and test whether it is there. Create maps a RepositoryType to a concrete
' store and returns Nothing for any type it does not list, so callers must check the result. The
' file-system store works on the path itself. The Azure store turns the same Windows-style path
' into a blob container and blob name, and uses account settings read from the parameter table
' when it is constructed.
Option Compare Text
Option Strict Off

Imports Cyrinex.Expertis.Business.Cloud
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports System.IO

Friend MustInherit Class DocumentRepository
    Public MustOverride Sub CopyToRepository(data As AddDocumentoServidorData)
    Public MustOverride Function GetDocument(URLDestino As String) As Byte()
    Public MustOverride Function Exists(URLDestino As String) As Boolean

    Public Shared Function Create(type As RepositoryType) As DocumentRepository
        Dim p As DocumentRepository
        Select Case type
            Case RepositoryType.FileSystem
                p = New FileSystemRepository()
            Case RepositoryType.Azure
                p = New AzureRepository()
            Case RepositoryType.SqlServer
                p = New SqlServerRepository()
            Case Else
                p = Nothing
        End Select

        Return p
    End Function
End Class

Friend Class FileSystemRepository
    Inherits DocumentRepository

    ''' <summary>
    ''' Creates the folder when needed and replaces any existing file. The attribute is reset to
    ''' Normal first because File.Delete fails on read-only files, which this method itself produces
    ''' when SoloLectura is set.
    ''' </summary>
    Public Overrides Sub CopyToRepository(data As AddDocumentoServidorData)
        Dim carpeta As String = Path.GetDirectoryName(data.URLDestino)
        If Not Directory.Exists(carpeta) Then Directory.CreateDirectory(carpeta)

        If Exists(data.URLDestino) Then
            FileSystem.SetAttr(data.URLDestino, FileAttribute.Normal)
            File.Delete(data.URLDestino)
        End If

        File.WriteAllBytes(data.URLDestino, data.Documento)
        If data.SoloLectura Then FileSystem.SetAttr(data.URLDestino, FileAttribute.ReadOnly)
    End Sub

    Public Overrides Function GetDocument(URLDestino As String) As Byte()
        Return File.ReadAllBytes(URLDestino)
    End Function

    Public Overrides Function Exists(URLDestino As String) As Boolean
        Return File.Exists(URLDestino)
    End Function
End Class

Friend Class AzureRepository
    Inherits DocumentRepository

    Private Const DefaultContainerName As String = "expertis-gd"
    Private Const ContainerNameSeparator As String = "-"
    Private _storageProvider As Lornezo.Business.Cloud.CloudStorageProvider

    ''' <summary>
    ''' Account name and key are loaded once per instance; a missing parameter leaves that property
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        Me._storageProvider = New Lornezo.Business.Cloud.CloudStorageProvider()
        Me._storageProvider.AccountName = Me.GetParameter("GDAzrAccnt")
        Me._storageProvider.AccountKey = Me.GetParameter("GDAzrKey")
    End Sub

    ''' <summary>
    ''' Uploads to the container and blob derived from the destination path; SoloLectura plays no
    ''' part here.
    ''' </summary>
    Public Overrides Sub CopyToRepository(data As AddDocumentoServidorData)
        Dim containerBlob = Me.GetContainerBlob(data.URLDestino)
        Me._storageProvider.UploadDocument(containerBlob.ContainerName, containerBlob.BlobName, data.Documento)
    End Sub

    Public Overrides Function GetDocument(URLDestino As String) As Byte()
        Dim containerBlob = Me.GetContainerBlob(URLDestino)
        Dim documentData = Me._storageProvider.DownloadDocument(containerBlob.ContainerName, containerBlob.BlobName)
        Return documentData
    End Function

    Private Structure ContainerBlob
        Public ContainerName As String
        Public BlobName As String
    End Structure
    ''' <summary>
    ''' Splits a path: the root chooses the container, and the rest, with leading backslashes
    ''' removed and backslashes turned into slashes, is the blob name. For example, C:\Docs\a.pdf
    ''' gives container expertis-gd-c and blob Docs/a.pdf, and \\srv\share\x\a.pdf gives srv-share
    ''' and x/a.pdf. A path without a root uses the default container and the whole path as blob.
    ''' </summary>
    Private Shared Function GetContainerBlob(fullFileName As String) As ContainerBlob
        Dim root As String = IO.Path.GetPathRoot(fullFileName)
        Dim file As String = fullFileName
        If Not String.IsNullOrEmpty(root) Then
            file = fullFileName.Substring(root.Length)
        End If
        Dim result As New ContainerBlob With {.BlobName = file.TrimStart("\"c).Replace("\", "/")}
        Dim containerName As String = GetContainerName(root)
        result.ContainerName = IIf(String.IsNullOrEmpty(containerName), DefaultContainerName, containerName)
        Return result
    End Function
    ''' <summary>
    ''' Lower-cases the root, drops colons, joins segments with hyphens and trims hyphens at the
    ''' ends. Results of one or two characters get the default name as a prefix, so the name reaches
    ''' three characters. An empty root returns Nothing.
    ''' </summary>
    Private Shared Function GetContainerName(pathRoot As String) As String
        Dim containerName As String
        If Not String.IsNullOrEmpty(pathRoot) Then
            containerName = pathRoot.TrimStart("\"c) _
                .Replace(":", Nothing) _
                .Replace("\", ContainerNameSeparator) _
                .ToLower() _
                .Trim("-"c)
            If containerName.Length >= 1 AndAlso containerName.Length < 3 Then
                containerName = DefaultContainerName & "-" & containerName
            End If
        End If
        Return containerName
    End Function

    ''' <summary>
    ''' Reads the Valor column of the Parametro row with this key, and returns Nothing when no row
    ''' exists.
    ''' </summary>
    Private Function GetParameter(parameterId As String) As String
        Dim boParameter As New General.Parametro
        Dim dt As DataTable = boParameter.SelOnPrimaryKey(parameterId)
        If (dt.Rows.Count = 0) Then
            Return Nothing
        Else
            Return dt.Rows(0)("Valor").ToString()
        End If
    End Function

    Public Overrides Function Exists(URLDestino As String) As Boolean
        Dim containerBlob = Me.GetContainerBlob(URLDestino)
        Return Me._storageProvider.Exists(containerBlob.ContainerName, containerBlob.BlobName)
    End Function
End Class

Friend Class SqlServerRepository
    Inherits DocumentRepository

    Public Overrides Sub CopyToRepository(data As AddDocumentoServidorData)
        Throw New NotImplementedException()
    End Sub

    Public Overrides Function GetDocument(URLDestino As String) As Byte()
        Throw New NotImplementedException()
    End Function

    Public Overrides Function Exists(URLDestino As String) As Boolean
        Throw New NotImplementedException()
    End Function
End Class
