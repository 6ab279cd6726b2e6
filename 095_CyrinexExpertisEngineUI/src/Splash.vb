' Shows a splash and login form with the host name, an optional background image and the user
' name. In user-and-password mode, Load or SetAuthenticationInfo switches it into credential
' entry, pre-filling remembered values. Go copies the typed credentials into Authentication, saves
' or clears the remembered ones and calls ExpertisApp.Login; success sets DialogResult to OK.
' Waiting instead shows the form non-modally as a status display, and each later activation hides
' the input controls. Alt+F4 is swallowed so the form cannot be closed that way.
Imports Cyrinex.Expertis.Engine
Imports System.IO

Friend Class Splash

    ''' <summary>
    ''' These fields are supplied by SetAuthenticationInfo and passed to ExpertisApp.Login in Go;
    ''' AllowCancel also decides the TopMost and taskbar state.
    ''' </summary>
    Public SessionInfo As SessionInfo
    Public CreateSession As Boolean = True
    Public AllowCancel As Boolean = True
    Public Authentication As AuthenticationInfo

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
        ' The style must be enabled before BackColor is set to Transparent, because otherwise
        ' Windows Forms rejects a transparent back color.
        SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        BackColor = Color.Transparent

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

        txtPwd.BackColor = Settings.TextBoxBackColor
        txtPwd.AutoScrollMargin = New System.Drawing.Size(0, 0)
        txtPwd.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        txtPwd.BorderStyle = Janus.Windows.GridEX.BorderStyle.Flat
        txtPwd.FlatBorderColor = Settings.FlatBorderColor
        txtPwd.Font = Settings.TextBoxFont
        txtPwd.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far


        txtUser.BackColor = Settings.TextBoxBackColor
        txtUser.AutoScrollMargin = New System.Drawing.Size(0, 0)
        txtUser.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        txtUser.BorderStyle = Janus.Windows.GridEX.BorderStyle.Flat
        txtUser.FlatBorderColor = Settings.FlatBorderColor
        txtUser.Font = Settings.TextBoxFont
        txtUser.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far


    End Sub

    ''' <summary>
    ''' Waiting sets this flag and nothing here clears it; the Activated handler checks it every
    ''' time the form activates.
    ''' </summary>
    Private m_Waiting As Boolean

    Public Sub SetInfo()
        lblUserName.Text = ExpertisApp.Token.UserName
    End Sub

    ''' <summary>
    ''' The input controls are hidden in the Activated handler rather than here, so they are hidden
    ''' again each time the form re-activates.
    ''' </summary>
    Public Sub Waiting()
        m_Waiting = True
        lblUserName.Text = ExpertisApp.Token.UserName
        lblUserName.Visible = True
        lblUser.Visible = True
        Me.Show()
    End Sub

    Private Sub Splash_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        If m_Waiting Then
            btnOk.Visible = False
            btnCancel.Visible = False
            lblPwd.Visible = False
            txtPwd.Visible = False
            txtUser.Visible = False
            lblRememberPass.Visible = False
            chkRememberPass.Visible = False
        End If
    End Sub

    Public Sub SetHostName(ByVal host As String)
        ' A null or empty host is shown as "Local". Refresh and DoEvents repaint at once, even
        ' while the UI thread is busy starting up.
        If Not String.IsNullOrEmpty(host) Then
            lblHostName.Text = host
        Else
            lblHostName.Text = "Local"
        End If
        Refresh()
        Application.DoEvents()
    End Sub

    Public Sub SetAuthenticationInfo(ByVal auth As AuthenticationInfo, ByVal session As SessionInfo, _
    ByVal allowCancelButton As Boolean, ByVal createNewSession As Boolean)
        ' A Nothing auth is ignored and leaves the earlier settings in place. Otherwise the fields
        ' are applied immediately, and Load applies them again.
        If (auth Is Nothing) Then Exit Sub
        Authentication = auth
        AllowCancel = allowCancelButton
        CreateSession = createNewSession
        SessionInfo = session
        SetAuthenticationFields()
    End Sub

    Private Sub SetAuthenticationFields()
        If (Authentication Is Nothing) Then Exit Sub
        lblUserName.Text = Authentication.UserName
        lblUserName.Visible = True

        ' Only user-and-password mode switches to credential entry; any other mode just shows the
        ' user name.
        If Authentication.Authentication = AuthenticationMode.UserPassword Then
            RememberPassword()
            lblUserName.Visible = False
            lblPwd.Visible = True
            txtUser.Visible = True
            txtPwd.Visible = True
            btnOk.Visible = True
            btnCancel.Visible = True
            btnCancel.Enabled = AllowCancel
            txtUser.Focus()
            Application.DoEvents()
            ' Without a Cancel button the form stays on top and is hidden from the taskbar.
            Me.TopMost = Not AllowCancel
            Me.ShowInTaskbar = AllowCancel
            ' When no new session is wanted, SessionInfo is reset to 0 before Go passes it to
            ' Login.
            If Not CreateSession Then
                SessionInfo = 0
            End If

        End If
        Refresh()
        Application.DoEvents()
    End Sub

    Private Sub Splash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetHostName(ExpertisApp.HostName)
        Dim ImageFile As String = Path.Combine(ExpertisApp.DefaultImagePath, "SplashImage.png")
        If System.IO.File.Exists(ImageFile) Then
            ' The image is copied into a new Bitmap so the file is no longer held open once the
            ' Using block disposes the loaded image.
            Using BackImage As Image = Image.FromFile(ImageFile)
                Me.BackgroundImage = New Bitmap(BackImage)
            End Using
            Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        End If
        SetAuthenticationFields()
    End Sub

    Private Sub RememberPassword()

        lblRememberPass.Visible = True
        chkRememberPass.Visible = True
        ' The stored user and password fill the boxes only when the stored remember-me flag is
        ' true.
        chkRememberPass.Checked = UserSettings.GetRememberMe
        If (chkRememberPass.Checked) Then
            txtUser.Text = UserSettings.GetUser
            txtPwd.Text = UserSettings.GetPassword
        End If

    End Sub

    ''' <summary>
    ''' This guard stops Go from running again while a login is still in progress, for example
    ''' through repeated clicks.
    ''' </summary>
    Private m_Go As Boolean = False
    Private Sub Go()
        If m_Go Then Exit Sub
        m_Go = True
        Authentication.UserName = txtUser.Text
        Authentication.Pwd = txtPwd.Text

        UserSettings.SetRememberMe(chkRememberPass.Checked)
        If (chkRememberPass.Checked) Then
            UserSettings.SetUser(txtUser.Text)
            UserSettings.SetPassword(txtPwd.Text)
        Else
            ' Unchecking remember-me overwrites the stored user and password with empty strings.
            UserSettings.SetUser("")
            UserSettings.SetPassword("")

        End If

        ' Setting DialogResult to OK closes a modally shown form; a failed login leaves it open so
        ' the user can try again.
        If (ExpertisApp.Login(Authentication, Me.SessionInfo, CreateSession)) Then
            Me.DialogResult = DialogResult.OK
        End If
        m_Go = False
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Go()
    End Sub

    Private Sub txtUser_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUser.GotFocus
        txtUser.BackColor = Settings.GotFocusColor
    End Sub

    Private Sub txtPwd_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPwd.GotFocus
        txtPwd.BackColor = Settings.GotFocusColor
    End Sub

    Private Sub txtUser_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUser.LostFocus
        txtUser.BackColor = Settings.TextBoxBackColor
    End Sub

    Private Sub txtPwd_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPwd.LostFocus
        txtPwd.BackColor = Settings.TextBoxBackColor
    End Sub

    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean

        ' Returning True marks Alt+F4 as handled, so it does not close the form; every other key
        ' gets the default processing.
        If keyData = (Keys.Alt Or Keys.F4) Then Return True
        Return MyBase.ProcessDialogKey(keyData)
    End Function

End Class
