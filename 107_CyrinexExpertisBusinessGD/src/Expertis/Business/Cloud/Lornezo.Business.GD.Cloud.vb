' Stores and fetches documents as byte arrays in Azure Blob Storage, addressed by container name
' and blob name. The storage account and blob client are built lazily on first use from
' AccountName and AccountKey and then cached. Both properties must therefore be set before the
' first call, and changing them afterwards has no effect. Uploads create the container on demand
' with public access off. Downloads and existence checks assume the container is already there.
Option Compare Text
Imports Microsoft.WindowsAzure.Storage.Blob
Imports Microsoft.Win32

Imports Microsoft.WindowsAzure.Storage
Imports Microsoft.WindowsAzure.Storage.Auth


Namespace Global.Lornezo.Business.Cloud

    Public Class CloudStorageProvider

        Public Property AccountName() As String

        Public Property AccountKey() As String
        ''' <summary>
        ''' The whole blob is buffered in memory before its bytes are returned. No existence check
        ''' is made here, so a missing blob surfaces as the storage client's error. Call Exists
        ''' first when absence is a normal case.
        ''' </summary>
        Public Function DownloadDocument(ByVal containerName As String, ByVal blobName As String) As Byte()

            Dim blobContainer = BlobClient.GetContainerReference(containerName)
            Dim blob = blobContainer.GetBlobReference(blobName)

            Dim ms As New IO.MemoryStream
            blob.DownloadToStream(ms)
            Return ms.ToArray()

        End Function
        ''' <summary>
        ''' blob must not be Nothing because its Length is read. An existing block blob with the
        ''' same name is replaced by the new content.
        ''' </summary>
        Public Sub UploadDocument(ByVal containerName As String, ByVal blobName As String, ByVal blob() As Byte)


            VerifyContainer(containerName)

            Dim blobContainer = BlobClient.GetContainerReference(containerName)
            Dim cloudBlob = blobContainer.GetBlockBlobReference(blobName)
            cloudBlob.UploadFromByteArray(blob, 0, blob.Length)

        End Sub
        Public Function Exists(ByVal containerName As String, ByVal blobName As String) As Boolean

            Dim blobContainer = BlobClient.GetContainerReference(containerName)
            Dim blob = blobContainer.GetBlobReference(blobName)

            Return Exists(blob)

        End Function

        ''' <summary>
        ''' Backing field for the account, created once and reused by BlobClient.
        ''' </summary>
        Dim _storageAccount As CloudStorageAccount
        Private ReadOnly Property StorageAccount() As CloudStorageAccount
            Get
                If _storageAccount Is Nothing Then
                    ' The True argument selects HTTPS endpoints for the account.
                    _storageAccount = New CloudStorageAccount(New StorageCredentials(AccountName, AccountKey), True)
                End If
                Return _storageAccount
            End Get
        End Property


        Dim _blobClient As CloudBlobClient
        Private ReadOnly Property BlobClient() As CloudBlobClient
            Get
                If _blobClient Is Nothing Then
                    _blobClient = StorageAccount.CreateCloudBlobClient()
                End If
                Return _blobClient
            End Get
        End Property

        Private Sub VerifyContainer(ByVal containerName As String)

            Dim blobContainer = BlobClient.GetContainerReference(containerName)

            ' CreateIfNotExists returns True only when it actually created the container.
            ' Permissions are therefore set only on new containers, and the access level of
            ' existing ones is left untouched.
            If blobContainer.CreateIfNotExists() Then

                blobContainer.SetPermissions( _
                        New BlobContainerPermissions() With { _
                            .PublicAccess = BlobContainerPublicAccessType.Off})

            End If

        End Sub
        ''' <summary>
        ''' FetchAttributes makes a metadata-only request. A 404, meaning the blob or its container
        ''' is absent, becomes False. Any other storage failure is rethrown unchanged.
        ''' </summary>
        Private Shared Function Exists(ByVal blob As CloudBlob) As Boolean
            Try
                blob.FetchAttributes()
                Return True
            Catch ex As StorageException
                If ex.RequestInformation.HttpStatusCode = 404 Then
                    Return False
                Else
                    Throw
                End If
            End Try
        End Function

    End Class

End Namespace
