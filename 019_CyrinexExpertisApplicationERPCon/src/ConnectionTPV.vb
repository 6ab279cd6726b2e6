' Loads the remote and local paths for disconnected TPV operation from an XML config file,
' returning an empty ConnectionTPVInfo when the file is absent.
Option Compare Text

Imports System.Xml
Imports System.IO

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE

Public Class ConnectionTPVInfo
    Friend Property RemotePath() As String
        Get
            Return mRemotePath
        End Get
        Set(ByVal value As String)
            mRemotePath = value
        End Set
    End Property

    Friend Property LocalPath() As String
        Get
            Return mLocalPath
        End Get
        Set(ByVal value As String)
            mLocalPath = value
        End Set
    End Property

    Public mRemotePath As String
    Public mLocalPath As String

    Public Sub New()

    End Sub

    Public Sub New(ByVal RemotePath As String, ByVal LocalPath As String)
        Me.RemotePath = RemotePath
        Me.LocalPath = LocalPath
    End Sub
End Class

Public Class ConnectionTPV

#Region " MiembrosPrivados "
    Private Const CONFIG_FILE_TPV_DESCONECTADO As String = "Expertis.TPVDisconnected.config"
    Private Const RemotePath As String = "RemotePath"
    Private Const LocalPath As String = "LocalPath"

#End Region

#Region " Métodos Privados "
    ''' <summary>
    ''' The file name is relative, so it is looked up in the process's current working directory; if
    ''' the file is missing, both paths stay Nothing.
    ''' </summary>
    Friend Function ReadTPVConfigFile() As ConnectionTPVInfo
        Dim lConnectionTPVInfo As New ConnectionTPVInfo
        Dim lFileStream As FileStream
        Dim lXmlTextReader As XmlTextReader

        If File.Exists(CONFIG_FILE_TPV_DESCONECTADO) Then
            lFileStream = New FileStream(CONFIG_FILE_TPV_DESCONECTADO, FileMode.Open, FileAccess.Read)
            Try
            lXmlTextReader = New XmlTextReader(lFileStream)
            ' Clearing the resolver keeps the reader from fetching external DTDs or entities
            ' referenced by the file.
            lXmlTextReader.XmlResolver = Nothing

            While lXmlTextReader.Read
                If lXmlTextReader.HasAttributes Then
                    ' Option Compare Text makes these matches case-insensitive. A node counts when
                    ' its first attribute's value names the key, and the path is taken from its
                    ' second attribute. If several nodes match, the last one read wins.
                    If lXmlTextReader.Item(0) = RemotePath Then
                        lConnectionTPVInfo.RemotePath = lXmlTextReader.Item(1)
                    ElseIf lXmlTextReader.Item(0) = LocalPath Then
                        lConnectionTPVInfo.LocalPath = lXmlTextReader.Item(1)
                    End If
                End If
            End While

            Finally
                lFileStream.Close()
                If lXmlTextReader IsNot Nothing Then lXmlTextReader.Close()
            End Try

        End If

        Return lConnectionTPVInfo
    End Function
#End Region

End Class
