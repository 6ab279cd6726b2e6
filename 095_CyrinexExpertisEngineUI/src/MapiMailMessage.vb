Imports System.Runtime.InteropServices

''' <summary>
''' Mensaje de correo que se abre en el cliente de correo del usuario, con sus destinatarios y
''' ficheros adjuntos, para que el usuario lo revise y lo envíe. Con Simple MAPI (Windows) se
''' usa MAPISendMail; donde no hay MAPI, el compositor de correo del escritorio (xdg-email).
''' </summary>
Public Class MapiMailMessage

    ''' <summary>Clase de destinatario; los valores son los de MAPI.</summary>
    Public Enum RecipientType As Integer
        [To] = 1
        CC = 2
        BCC = 3
    End Enum

    Private ReadOnly mSubject As String
    Private ReadOnly mBody As String
    Private ReadOnly mRecipients As New RecipientCollection
    Private ReadOnly mFiles As New List(Of String)

    Public Sub New()
    End Sub

    Public Sub New(ByVal subject As String, ByVal body As String)
        mSubject = subject
        mBody = body
    End Sub

    Public ReadOnly Property Subject() As String
        Get
            Return mSubject
        End Get
    End Property

    Public ReadOnly Property Body() As String
        Get
            Return mBody
        End Get
    End Property

    Public ReadOnly Property Recipients() As RecipientCollection
        Get
            Return mRecipients
        End Get
    End Property

    Public ReadOnly Property Files() As List(Of String)
        Get
            Return mFiles
        End Get
    End Property

    ''' <summary>Abre el mensaje en el cliente de correo.</summary>
    Public Sub ShowMail()
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then
            ShowMapiMail()
        Else
            ShowDesktopMail()
        End If
    End Sub

    ''' <summary>
    ''' Abre el mensaje en el cliente de correo desde otro hilo, sin esperar a que el usuario lo
    ''' envíe o lo descarte.
    ''' </summary>
    Public Sub ShowMailAsync()
        Dim t As New Threading.Thread(AddressOf ShowMail)
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.IsBackground = True
        t.Start()
    End Sub

    Private Sub ShowMapiMail()
        Dim message As New MAPIHelperInterop.MapiMessage
        Using recipients As RecipientCollection.InteropRecipientCollection = mRecipients.GetInteropRepresentation()
            message.Subject = mSubject
            message.NoteText = mBody
            message.Recipients = recipients.Handle
            message.RecipientCount = mRecipients.Count

            Dim fileSize As Integer = Marshal.SizeOf(GetType(MAPIHelperInterop.MapiFileDesc))
            Dim filesHandle As IntPtr = IntPtr.Zero
            If mFiles.Count > 0 Then
                filesHandle = Marshal.AllocHGlobal(mFiles.Count * fileSize)
                For i As Integer = 0 To mFiles.Count - 1
                    Dim fd As New MAPIHelperInterop.MapiFileDesc
                    fd.Position = -1
                    fd.Path = mFiles(i)
                    fd.Name = IO.Path.GetFileName(mFiles(i))
                    Marshal.StructureToPtr(fd, New IntPtr(filesHandle.ToInt64 + i * fileSize), False)
                Next
            End If
            message.Files = filesHandle
            message.FileCount = mFiles.Count

            Try
                Dim result As Integer = MAPIHelperInterop.MAPISendMail(IntPtr.Zero, IntPtr.Zero, message, MAPIHelperInterop.MAPI_DIALOG Or MAPIHelperInterop.MAPI_LOGON_UI, 0)
                ' 0 is success and 1 is the user cancelling the dialog; anything else is an error.
                If result > 1 Then
                    Throw New InvalidOperationException("No se ha podido abrir el mensaje de correo (MAPI " & result & ").")
                End If
            Finally
                If filesHandle <> IntPtr.Zero Then
                    For i As Integer = 0 To mFiles.Count - 1
                        Marshal.DestroyStructure(New IntPtr(filesHandle.ToInt64 + i * fileSize), GetType(MAPIHelperInterop.MapiFileDesc))
                    Next
                    Marshal.FreeHGlobal(filesHandle)
                End If
            End Try
        End Using
    End Sub

    Private Sub ShowDesktopMail()
        Dim args As New System.Text.StringBuilder
        If Len(mSubject) > 0 Then args.Append(" --subject ").Append(Quote(mSubject))
        If Len(mBody) > 0 Then args.Append(" --body ").Append(Quote(mBody))
        For Each f As String In mFiles
            args.Append(" --attach ").Append(Quote(f))
        Next
        For Each r As Recipient In mRecipients
            Select Case r.RecipientType
                Case RecipientType.CC
                    args.Append(" --cc ").Append(Quote(r.Address))
                Case RecipientType.BCC
                    args.Append(" --bcc ").Append(Quote(r.Address))
            End Select
        Next
        For Each r As Recipient In mRecipients
            If r.RecipientType = RecipientType.To Then args.Append(" ").Append(Quote(r.Address))
        Next
        Dim psi As New ProcessStartInfo("xdg-email", args.ToString.Trim)
        psi.UseShellExecute = False
        Process.Start(psi)
    End Sub

    Private Shared Function Quote(ByVal value As String) As String
        Return """" & value.Replace("\", "\\").Replace("""", "\""") & """"
    End Function

    ''' <summary>Estructuras y llamada de Simple MAPI.</summary>
    Public Class MAPIHelperInterop

        Friend Const MAPI_LOGON_UI As Integer = &H1
        Friend Const MAPI_DIALOG As Integer = &H8

        <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)> _
        Public Structure MapiRecipDesc
            Public Reserved As Integer
            Public RecipientClass As Integer
            Public Name As String
            Public Address As String
            Public EIDSize As Integer
            Public EntryID As IntPtr
        End Structure

        <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)> _
        Public Structure MapiFileDesc
            Public Reserved As Integer
            Public Flags As Integer
            Public Position As Integer
            Public Path As String
            Public Name As String
            Public FileType As IntPtr
        End Structure

        <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)> _
        Public Class MapiMessage
            Public Reserved As Integer
            Public Subject As String
            Public NoteText As String
            Public MessageType As String
            Public DateReceived As String
            Public ConversationID As String
            Public Flags As Integer
            Public Originator As IntPtr
            Public RecipientCount As Integer
            Public Recipients As IntPtr
            Public FileCount As Integer
            Public Files As IntPtr
        End Class

        <DllImport("MAPI32.DLL", CharSet:=CharSet.Ansi)> _
        Friend Shared Function MAPISendMail(ByVal session As IntPtr, ByVal hwnd As IntPtr, <[In]()> ByVal message As MapiMessage, ByVal flags As Integer, ByVal reserved As Integer) As Integer
        End Function

    End Class

End Class
