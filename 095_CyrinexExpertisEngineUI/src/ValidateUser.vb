' Collects a user name and password in a login dialog and exposes both through read-only
' properties, styling the two edit boxes from shared Settings. On load it clears both fields and,
' if a splash image exists, sizes the form to match it. OK closes the dialog with DialogResult.OK
' only when a user name was typed, and Alt+F4 is swallowed so the dialog cannot be closed that
' way.
Option Explicit On 
Imports System.Drawing
Imports System.Windows.Forms

Public Class ValidateUser

    Public Sub New()
        InitializeComponent()

        Me.txtPwd.BackColor = Settings.TextBoxBackColor
        Me.txtPwd.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPwd.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPwd.BorderStyle = Janus.Windows.GridEX.BorderStyle.Flat
        Me.txtPwd.FlatBorderColor = Settings.FlatBorderColor
        Me.txtPwd.Font = Settings.TextBoxFont
        Me.txtPwd.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near

        Me.txtUser.BackColor = Settings.TextBoxBackColor
        Me.txtUser.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtUser.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtUser.BorderStyle = Janus.Windows.GridEX.BorderStyle.Flat
        Me.txtUser.FlatBorderColor = Settings.FlatBorderColor
        Me.txtUser.Font = Settings.TextBoxFont
        Me.txtUser.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
    End Sub

    Public ReadOnly Property cUser() As String
        Get
            Return Me.txtUser.Text
        End Get
    End Property

    Public ReadOnly Property Password() As String
        Get
            Return Me.txtPwd.Text
        End Get
    End Property

    Private Sub ValidateUser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.txtUser.Text = Nothing
        Me.txtPwd.Text = Nothing

        Dim strImagePath As String = IO.Path.Combine(ExpertisApp.DefaultImagePath, "SplashImage.png")
        If IO.File.Exists(strImagePath) Then
            ' The file is opened inside Using and copied into a new Bitmap, so the file handle is
            ' released when the image is disposed while the background keeps its own copy.
            Using image As Image = Image.FromFile(strImagePath)
                Me.BackgroundImage = New Bitmap(image)
                Me.Width = image.Width
                Me.Height = image.Height
            End Using
        End If

    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOk.Click
        ' An empty user name leaves the dialog open with no message, while an empty password is
        ' accepted.
        If Len(Me.txtUser.Text) > 0 Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' One handler serves both boxes, so sender is cast to EditBox, and the LostFocus handler
    ''' restores the normal color.
    ''' </summary>
    Private Sub txtPwd_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPwd.GotFocus, txtUser.GotFocus
        CType(sender, Janus.Windows.GridEX.EditControls.EditBox).BackColor = Settings.GotFocusColor
    End Sub

    Private Sub txtPwd_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPwd.LostFocus, txtUser.LostFocus
        CType(sender, Janus.Windows.GridEX.EditControls.EditBox).BackColor = Settings.TextBoxBackColor
    End Sub

    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Returning True marks Alt+F4 as handled, so the base key processing never closes the
        ' form.
        If keyData = (Keys.Alt Or Keys.F4) Then
            Return True
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function


End Class
