' Hosts an embedded browser control (wb) in a form whose toolbar commands drive it. Assigning Url
' stores the main page, navigates to it, and enables the mail-export command only when that
' address resolves to an existing local file. The back, forward, refresh, stop and home commands
' each pass straight to the browser. The browser's navigation events switch the cursor through
' wait, app-starting and default as a page loads. Export attaches the main page's local file to a
' new mail message.
Imports System.IO
Imports Janus.Windows.UI.CommandBars

Public Class WebBrowser

#Region "Atributos"

    ''' <summary>
    ''' Stays Nothing until Url is first assigned, so the Url getter returns an empty string before
    ''' then.
    ''' </summary>
    Private m_Uri As UriBuilder
    ''' <summary>
    ''' The address the home command returns to and the file path that mail export attaches; both
    ''' depend on the last Url assignment.
    ''' </summary>
    Private m_MainPageUri As Uri

#End Region

#Region "Propiedades"

    Public Property Url() As String
        Get
            If m_Uri Is Nothing Then
                Return String.Empty
            End If
            Return m_Uri.Uri.AbsoluteUri
        End Get
        Set(ByVal value As String)
            m_Uri = New UriBuilder(value)
            Try
                ' The main page is stored before navigating, so the home command targets the new
                ' address even if navigation then fails.
                m_MainPageUri = m_Uri.Uri
                wb.Url = m_MainPageUri
            Catch ex As System.UriFormatException
                ' Si lanza la excepción es que no tiene un formato válido
                ExpertisApp.GenerateMessage("La dirección URL asociada al programa no tiene un formato válido.", _
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
                wb.Stop()
            End Try

            Try
                ' The command is disabled first so that it does not stay enabled from a previous
                ' local file after Url is switched to an address with no file behind it.
                Me.ExportToMail.Enabled = Janus.Windows.UI.InheritableBoolean.False
                ' For a file address such as C:\docs\help.htm, LocalPath is C:\docs\help.htm, so
                ' if that file exists the command is enabled. The bare Catch below swallows any
                ' error here, such as a Nothing main page, and leaves the command disabled.
                If String.IsNullOrEmpty(m_MainPageUri.LocalPath) = False Then
                    If File.Exists(m_MainPageUri.LocalPath) = True Then
                        ' Si el programa apunta a un programa local, habilitamos el enviar por correo.
                        Me.ExportToMail.Enabled = Janus.Windows.UI.InheritableBoolean.True
                    End If
                End If

            Catch
            End Try

        End Set
    End Property

#End Region

#Region "Constructor"

    ''' <summary>
    ''' Each toolbar text is cleared so that only the icons show. Export starts disabled until a Url
    ''' assignment finds a local file.
    ''' </summary>
    Public Sub New()
        Me.InitializeComponent()
        Me.Icon = Resources.ExpertisRelieveIcon
        ' Setup commandbar icons.
        Me.GoMainPage.Icon = Resources.Enterpirse
        Me.GoMainPage.Text = String.Empty
        Me.GoBack.Icon = Resources.GoLeftIcon
        Me.GoBack.Text = String.Empty
        Me.GoForward.Icon = Resources.GoRightIcon
        Me.GoForward.Text = String.Empty
        Me.RefreshPage.Icon = Resources.RefreshIcon
        Me.RefreshPage.Text = String.Empty
        Me.StopPage.Icon = Resources.CancelIcon
        Me.StopPage.Text = String.Empty
        Me.ExportToMail.Icon = Resources.ExportIcon
        Me.ExportToMail.Text = String.Empty
        Me.ExportToMail.Enabled = Janus.Windows.UI.InheritableBoolean.False
    End Sub

#End Region

#Region "Métodos Manejadores"

    Private Sub GoBack_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles GoBack.Click
        Me.wb.GoBack()
    End Sub

    Private Sub GoForward_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles GoForward.Click
        Me.wb.GoForward()
    End Sub

    Private Sub RefreshPage_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles RefreshPage.Click
        Me.wb.Refresh()
    End Sub

    Private Sub Stop1_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles StopPage.Click
        Me.wb.Stop()
    End Sub

    Private Sub GoMainPage_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles GoMainPage.Click
        Me.wb.Navigate(m_MainPageUri)
    End Sub

    Private Sub wb_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wb.DocumentCompleted
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub wb_Navigated(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles wb.Navigated
        Me.Cursor = System.Windows.Forms.Cursors.AppStarting
    End Sub

    ''' <summary>
    ''' Together with Navigated and DocumentCompleted, this handler shows a wait cursor while a
    ''' request starts, the app-starting cursor once the response arrives, and the default cursor
    ''' when the page has loaded.
    ''' </summary>
    Private Sub wb_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles wb.Navigating
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
    End Sub

    Private Sub ExportToMail_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) _
        Handles ExportToMail.Click
        ' Clicks made before Url is set, or on an address with no local path, do nothing.
        If m_MainPageUri Is Nothing = False Then

            If String.IsNullOrEmpty(m_MainPageUri.LocalPath) Then
                Exit Sub
            End If

            Dim oMessage As New MapiMailMessage
            oMessage.Files.Add(m_MainPageUri.LocalPath)
            oMessage.ShowMailAsync()

        End If
    End Sub

#End Region

End Class
