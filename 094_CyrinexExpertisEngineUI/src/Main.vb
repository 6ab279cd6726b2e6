' Starts the application and runs its MDI shell. Main opens the session behind a splash, builds
' the shell's company menu, areas, special programs, alerts and status bar, then opens a file
' passed as an argument or the user's initial program before entering the message loop. State is
' shared: mShell is the single shell that every helper writes into, and mTmr is the idle timer
' whose Tick calls ChangeUser. InitializeShellForm needs mShell to be assigned, and ResetAreas
' clears the previous areas before they are rebuilt on a user or company change. SetDatabase and
' ChangeUser rebuild the same interface parts from the refreshed session descriptor and token.
Option Compare Text

Imports Janus.Windows.ButtonBar
Imports Cyrinex.Expertis.Engine.UI.My.Resources
Imports System.Windows.Forms

<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.MSInternal", "CA904")> Partial Public Class Main

    ''' <summary>
    ''' Assigned in Main before any helper runs. The other methods use it without checking for
    ''' Nothing, so none of them may run before Main assigns it.
    ''' </summary>
    Private Shared mShell As Shell
    ''' <summary>
    ''' Nothing when no idle timeout is configured or after DisposeSessionIdleTimer.
    ''' SetSessionIdleTimer creates a timer only while this is Nothing, so at most one timer exists
    ''' at a time.
    ''' </summary>
    Private Shared mTmr As Timer
    Public Shared mCancel As Boolean = False

    <STAThread()> Public Shared Sub Main(ByVal args() As String)
        ' An exception escaping any startup step here closes the session and is reported in an
        ' error message box.
        Try
            ExpertisApp.InitSplash()
            ' Runs before login. Registry errors are swallowed inside it, so a failure there never
            ' stops startup.
            RegisterMIMEType()

            ' When Open returns False nothing else runs and Main returns without ever showing the
            ' shell.
            If ExpertisApp.Open(True, SessionInfo.User, True, True) Then

                mShell = New Shell
                ' The shell is published as the MDI frame before InitializeShellForm fills its
                ' menus and areas.
                ExpertisApp.MDIFrame = mShell

                InitializeShellForm()

                Application.DoEvents()

                ' User switching, password change and the idle timer are set up here only for SQL
                ' Server authentication. With other modes these menu items keep their designer
                ' visibility and no timer starts at login.
                If (ExpertisApp.Token.Authentication = AuthenticationMode.SqlServer) Then
                    If Not ExpertisApp.IsSaasClient Then
                        mShell.mnuNewUser.Visible = Janus.Windows.UI.InheritableBoolean.True
                        AddHandler mShell.mnuNewUser.Click, AddressOf ChangeUserEvent
                    End If

                    If ExpertisApp.SessionDescriptor.AllowChangePwd Then
                        mShell.mnuNewPwd.Visible = Janus.Windows.UI.InheritableBoolean.True
                        AddHandler mShell.mnuNewPwd.Click, AddressOf ChangePasswordEvent
                    End If

                    ' Inicializa el timer.
                    SetSessionIdleTimer(ExpertisApp.SessionDescriptor.SessionIdleTimeout)
                End If

                ' For admin groups the translation menu keeps its designer visibility.
                If Not ExpertisApp.Token.Group.IsAdmin Then
                    mShell.mnuTranslation.Visible = Janus.Windows.UI.InheritableBoolean.False
                End If

                mShell.Show()

                Application.DoEvents()

                ShowStatusInfo()
                ExpertisApp.CloseSplash()
                If Not mShell Is Nothing Then
                    Dim [continue] As Boolean = True
                    ' An expired password must be changed before the shell is used. If the change
                    ' does not succeed, [continue] stays False, so the session closes and the
                    ' message loop never starts.
                    If ExpertisApp.Token.Authentication = AuthenticationMode.SqlServer AndAlso ExpertisApp.Token.MustChangePwd Then
                        MessageBox.Show("La contraseña de acceso está caducada.", ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        [continue] = ExpertisApp.MustChangePassword(ExpertisApp.Token.UserID, ExpertisApp.Token.UserName)
                    End If

                    If [continue] Then
                        ' The first argument is taken as a file path, as passed by the open
                        ' command that RegisterMIMEType registers. It takes precedence over the
                        ' configured initial program.
                        If Not args Is Nothing AndAlso args.Length > 0 Then
                            OpenItem(args(0))
                        Else
                            Dim programID As Guid = ExpertisApp.SessionDescriptor.InitialProgramID
                            ' Guid.Empty means no initial program is set. A lookup that yields
                            ' Nothing opens nothing.
                            If (Not programID.Equals(Guid.Empty)) Then
                                Dim program As engine.Program = ExpertisApp.SessionDescriptor.UserPrograms(programID)
                                If Not program Is Nothing Then
                                    ExpertisApp.OpenForm(program, Nothing, Nothing)
                                End If
                            End If
                        End If
                        ' Blocks until the shell closes. Main then returns and the process ends.
                        Application.Run(mShell)
                    Else
                        ExpertisApp.CloseSession()
                        MessageBox.Show("Debes modificar tu contraseña para continuar.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                End If
            End If
        Catch ex As Exception
            ExpertisApp.CloseSession()
            MessageBox.Show(ex.Message, ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Fills the user, role and company panels from the current token. It runs at startup and after
    ''' a user change, once the shell exists.
    ''' </summary>
    Private Shared Sub ShowStatusInfo()
        mShell.UiStatusBar.Panels.Item("pnluser").Text = ExpertisApp.Token.UserName

        If ExpertisApp.Token.Authentication = AuthenticationMode.Windows Then
            mShell.UiStatusBar.Panels.Item("pnluser").Icon = WindowsAutentic
        Else
            mShell.UiStatusBar.Panels.Item("pnluser").Icon = ExpertisAutentic
        End If

        mShell.UiStatusBar.Panels.Item("pnlRole").Icon = RoleIcon
        mShell.UiStatusBar.Panels.Item("pnlRole").Text = ExpertisApp.Token.Group.GroupName

        ShowDatabaseStatusInfo(ExpertisApp.Token.DataBase)

    End Sub

    ''' <summary>
    ''' Shows the company description in one of two ways. If the database has a status bar colour,
    ''' the description goes in a coloured Label hosted in the panel; otherwise it is plain panel
    ''' text. The colour is an ARGB integer: for example, -65536 (&amp;HFFFF0000) gives opaque red.
    ''' </summary>
    Private Shared Sub ShowDatabaseStatusInfo(ByVal databaseInfo As engine.DatabaseInfo)
        With mShell.UiStatusBar.Panels.Item("pnlDataBase")

            If databaseInfo.StatusBarColor.HasValue Then
                Dim backColor As Drawing.Color = drawing.Color.FromArgb(databaseInfo.StatusBarColor.Value)
                ' In ControlContainer mode the panel displays the hosted Label, not its own Text.
                .PanelType = Janus.Windows.UI.StatusBar.StatusBarPanelType.ControlContainer
                .Control = New Label() With {.Text = databaseInfo.DataBaseDescription, .BackColor = backColor, .AutoSize = False, .TextAlign = ContentAlignment.MiddleLeft, .ForeColor = Drawing.Color.Black}
            Else
                .PanelType = Janus.Windows.UI.StatusBar.StatusBarPanelType.Text
                .Text = databaseInfo.DataBaseDescription
            End If
        End With

        With mShell.UiStatusBar.Panels("pnlDataBaseIcon")
            ' A database without a stored icon falls back to the Enterpirse resource.
            If (databaseInfo.StatusBarIcon Is Nothing) Then
                .Icon = Enterpirse
            Else
                .Icon = ExpertisApp.GetIcon(databaseInfo.StatusBarIcon, Nothing)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Builds the company menu, the functional areas, the special programs and the alerts on
    ''' mShell. ChangeUser calls ResetAreas before this so the previous areas are cleared first.
    ''' </summary>
    Public Shared Sub InitializeShellForm()
        ' Lets pending window messages, such as painting the new shell, run before the loaders.
        Application.DoEvents()

        LoadUserDatabases()
        LoadAreas()
        LoadSpecialPrograms()

        LoadApplicationAlerts()

    End Sub
    ''' <summary>
    ''' Inserts cmd into UiParent's commands in ascending order. Each existing command's order comes
    ''' from its UserMenuProgram tag or its numeric tag, and cmd goes before the first command whose
    ''' order is greater than or equal to its own, or at the end if there is none. Example: with
    ''' orders 1, 3, 5, a new command of order 3 lands at index 1.
    ''' </summary>
    Private Shared Sub AddSubMenuMenu(ByVal UiParent As Janus.Windows.UI.CommandBars.UICommand, ByVal cmd As Janus.Windows.UI.CommandBars.UICommand)
        Dim i As Integer = 0
        Dim m As Integer = Nothing
        For Each comand As Janus.Windows.UI.CommandBars.UICommand In UiParent.Commands
            If TypeOf (comand.Tag) Is Engine.UserMenuProgram Then
                m = DirectCast(comand.Tag, engine.UserMenuProgram).Order
            Else
                ' Submenu commands created in LoadSubMenus carry their Order value directly in the
                ' tag.
                m = CType(comand.Tag, Integer)
            End If
            ' Using <= places a new submenu ahead of existing entries with an equal order.
            If CType(cmd.Tag, Integer) <= m Then
                UiParent.Commands.Insert(i, cmd)
                Return
            End If
            i += 1
        Next

        UiParent.Commands.Add(cmd)
    End Sub
    ''' <summary>
    ''' Adds one top-level command per child menu to UiParent. The key comes from the menu object's
    ''' GetHashCode (a hash of 12345 gives "mnu12345"), so a command already registered under that
    ''' key in the manager is reused instead of being rebuilt with its submenus. A Nothing group
    ''' adds nothing.
    ''' </summary>
    Friend Shared Sub LoadGroupMenu(ByVal group As Expertis.Engine.UserMenu, ByVal UiCmng As Janus.Windows.UI.CommandBars.UICommandManager, ByVal UiParent As Janus.Windows.UI.CommandBars.UICommandBar)
        Dim strKey As String
        Dim sMainMenu As Expertis.Engine.UserMenu
        Dim jCmd As Janus.Windows.UI.CommandBars.UICommand

        If group Is Nothing Then
            Return
        End If
        For Each sMainMenu In group.ChildMenu
            strKey = "mnu" & sMainMenu.GetHashCode()
            If UiCmng.Commands.Contains(strKey) Then

                UiParent.Commands.Add(UiCmng.Commands.Item(strKey))

            Else
                jCmd = New Janus.Windows.UI.CommandBars.UICommand(strKey, sMainMenu.Description)
                UiParent.Commands.Add(jCmd)
                LoadSubMenus(sMainMenu, jCmd)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Appends program entries in MenuPrograms order, skipping programs that are not in the
    ''' session's UserPrograms. It then inserts each child submenu by its order among those entries
    ''' and recurses into it.
    ''' </summary>
    Private Shared Sub LoadSubMenus(ByVal MenuItem As Expertis.Engine.UserMenu, ByVal UiParent As Janus.Windows.UI.CommandBars.UICommand)
        Dim menuProgram As Expertis.Engine.UserMenuProgram
        Dim jcmd As Janus.Windows.UI.CommandBars.UICommand
        Dim sainp As Expertis.Engine.Program

        For Each menuProgram In MenuItem.MenuPrograms
            sainp = ExpertisApp.SessionDescriptor.UserPrograms(menuProgram.ProgramID)

            If Not sainp Is Nothing Then
                If sainp.IsSeparator Then
                    ' Separators keep their UserMenuProgram as tag so AddSubMenuMenu can read
                    ' their order.
                    UiParent.Commands.AddSeparator.Tag = menuProgram
                Else
                    jcmd = New Janus.Windows.UI.CommandBars.UICommand(sainp.ProgramID.ToString, sainp.Caption)
                    ' SubMenuClickEvent reads the ProgramID from this tag to open the form.
                    jcmd.Tag = menuProgram
                    jcmd.Image = ExpertisApp.GetPicture(sainp.Icon, ExpertisApp.DefaultImagePath)
                    AddHandler jcmd.Click, AddressOf SubMenuClickEvent
                    UiParent.Commands.Add(jcmd)
                End If
            End If
        Next

        Dim oSubMenu As Expertis.Engine.UserMenu
        For Each oSubMenu In MenuItem.ChildMenu
            ' A new GUID gives each submenu a unique key, even when descriptions repeat.
            jcmd = New Janus.Windows.UI.CommandBars.UICommand(Guid.NewGuid.ToString(), oSubMenu.Description)
            jcmd.Tag = oSubMenu.Order
            AddSubMenuMenu(UiParent, jcmd)
            LoadSubMenus(oSubMenu, jcmd)
        Next
    End Sub

    Private Shared Sub SubMenuClickEvent(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        ' Only program commands built in LoadSubMenus get this handler, so Tag is a
        ' UserMenuProgram here.
        Dim programID As Guid = CType(e.Command.Tag, Expertis.Engine.UserMenuProgram).ProgramID
        ExpertisApp.OpenForm(ExpertisApp.SessionDescriptor.UserPrograms(programID), Nothing, Nothing)
        Return
    End Sub

    ''' <summary>
    ''' Rebuilds the File &gt; Enterprise submenu with one command per company the user can access.
    ''' Each command is keyed by its DataBaseID string, and only the token's current company is
    ''' checked.
    ''' </summary>
    Public Shared Sub LoadUserDatabases()

        Dim EnterpriseBar As Janus.Windows.UI.CommandBars.UICommand = mShell.UiCommandManager1.Commands("mnuFile").Commands("mnuEnterprise")
        ' Handlers are detached before Clear so repeated calls do not keep SetDatabase attached to
        ' discarded commands.
        For Each oldCmd As Janus.Windows.UI.CommandBars.UICommand In EnterpriseBar.Commands
            RemoveHandler oldCmd.Click, AddressOf SetDatabase
        Next

        EnterpriseBar.Commands.Clear()

        Dim jCmd As Janus.Windows.UI.CommandBars.UICommand

        Dim oDatabaseInfo As engine.DatabaseInfo
        For Each oDatabaseInfo In ExpertisApp.SessionDescriptor.UserDatabases
            jCmd = New Janus.Windows.UI.CommandBars.UICommand(oDatabaseInfo.DataBaseID.ToString, oDatabaseInfo.DataBaseDescription)
            jCmd.Icon = CardsIcon
            jCmd.IsChecked = ExpertisApp.Token.DataBase.DataBaseID.Equals(oDatabaseInfo.DataBaseID)
            EnterpriseBar.Commands.Add(jCmd)
            AddHandler jCmd.Click, AddressOf SetDatabase
        Next
    End Sub

    Private Shared Sub SetDatabase(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        ' The key is the DataBaseID string set in LoadUserDatabases, parsed back into a Guid.
        Dim databaseID As New Guid(e.Command.Key)
        SetDatabase(databaseID)
    End Sub

    ''' <summary>
    ''' Refuses the switch while any MDI child is open. Otherwise it tries the switch, and then
    ''' refreshes the check marks, the background, the company panel and the role text whether or
    ''' not the switch succeeded.
    ''' </summary>
    Private Shared Sub SetDatabase(ByVal databaseID As Guid)

        If mShell.MdiChildren.Length > 0 Then
            ExpertisApp.GenerateMessage("Cierre todas las pantallas para poder realizar el cambio de empresa correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ' Menus and areas are rebuilt only when the group or menu changes with the company.
            ' ResetAreas first removes the panels of the previous company.
            If ExpertisApp.SetDataBase(databaseID) = True Then
                ExpertisApp.GetSessionDescriptor(SessionInfo.User)
                ResetAreas()
                LoadAreas()
            End If
            ' The company the session is on: the chosen one, or the old one when the
            ' switch did not take place (a company that is not the user's).
            databaseID = ExpertisApp.Token.DataBase.DataBaseID

            LoadBackgroundImage()

            For Each jCmd As Janus.Windows.UI.CommandBars.UICommand In mShell.UiCommandManager1.Commands("mnuFile").Commands("mnuEnterprise").Commands
                ' The check mark follows the company actually in use, so a refused switch leaves
                ' the previous company checked.
                jCmd.IsChecked = New Guid(jCmd.Key).Equals(databaseID)
            Next


            ' The company descriptor is looked up by ID in the user's database list.
            ShowDatabaseStatusInfo((From database In ExpertisApp.SessionDescriptor.UserDatabases Where database.DataBaseID.Equals(databaseID) Select database).FirstOrDefault())
            mShell.UiStatusBar.Panels.Item("pnlRole").Text = ExpertisApp.Token.Group.GroupName
        End If

    End Sub

    ' Cargo la imagen de fondo del mdi
    Public Shared Sub LoadBackgroundImage()

        ' The old image is kept aside and disposed only after its replacement is assigned, so the
        ' control never holds a disposed bitmap. An empty or Nothing image name, or a failed load,
        ' clears the background.
        If Not mShell.MDIControl Is Nothing Then
            Dim oldImage As Image = mShell.MDIControl.BackgroundImage

            If Len(ExpertisApp.UserBackgroundImage) > 0 Then
                Dim pic As Image = ExpertisApp.GetPicture(ExpertisApp.UserBackgroundImage, ExpertisApp.DefaultImagePath)
                If Not pic Is Nothing Then

                    ' MosaicExtended stretches a copy to the MDI area's size at the time of this
                    ' call; every other mode copies the picture at its own size.
                    If (ExpertisApp.UserBackgroundImageMode = engine.BackgroundImageMode.MosaicExtended) Then
                        mShell.MDIControl.BackgroundImage = New Bitmap(pic, mShell.MDIControl.Width, mShell.MDIControl.Height)
                    Else
                        mShell.MDIControl.BackgroundImage = New Bitmap(pic)
                    End If
                Else
                    mShell.MDIControl.BackgroundImage = Nothing
                End If
            Else
                mShell.MDIControl.BackgroundImage = Nothing
            End If
            If Not oldImage Is Nothing Then oldImage.Dispose()

        End If

    End Sub


#Region " Carga de programas especiales "

    Public Shared Sub LoadSpecialPrograms()
        ' Delegates to the DocSearch1 control on the shell.
        mShell.DocSearch1.LoadSpecialPrograms()
    End Sub

    ''' <summary>
    ''' Carga las alertas de la sesión
    ''' </summary>
    Private Shared Sub LoadApplicationAlerts()
        mShell.LoadApplicationAlerts()
    End Sub

#End Region

#Region " Carga de áreas funcionales "

    ''' <summary>
    ''' Adds one ButtonBarGroup per menu, tagged with its UserMenu, and fills it with that menu's
    ''' programs. The small-icon style is applied inside the loop, so it takes effect only when
    ''' groups is non-empty.
    ''' </summary>
    Private Shared Sub LoadGroups(ByRef groups As List(Of Expertis.Engine.UserMenu), ByVal objButtonBar As Janus.Windows.ButtonBar.ButtonBar)
        Dim objBarGrpProgramas As ButtonBarGroup

        For Each objUserMenu As Expertis.Engine.UserMenu In groups
            objBarGrpProgramas = New ButtonBarGroup(objUserMenu.Description)
            objBarGrpProgramas.Tag = objUserMenu
            objButtonBar.Groups.Add(objBarGrpProgramas)

            If ExpertisApp.SessionDescriptor.ViewSmallMenuIcon Then
                objButtonBar.SetButtonBarStyle(Janus.Windows.ButtonBar.ButtonBarStyle.ToolbarS3Label)
            End If

            LoadGroupPrograms(objBarGrpProgramas, objUserMenu)
        Next
    End Sub


    Private Shared Sub LoadGroupPrograms(ByVal jlbGroup As ButtonBarGroup, ByVal Menu As Expertis.Engine.UserMenu)
        Dim menuProgram As Expertis.Engine.UserMenuProgram
        Dim aip As Expertis.Engine.Program

        For Each menuProgram In Menu.MenuPrograms
            ' Programs missing from UserPrograms yield Nothing and are skipped by
            ' LoadGroupProgram.
            aip = ExpertisApp.SessionDescriptor.UserPrograms(menuProgram.ProgramID)
            LoadGroupProgram(jlbGroup, aip)
        Next
    End Sub

    Private Shared Sub LoadGroupProgram(ByVal jlbGroup As ButtonBarGroup, ByVal oProgram As Expertis.Engine.Program)
        If Not oProgram Is Nothing Then
            Dim nProgram As New ButtonBarItem
            nProgram.Text = oProgram.Caption
            ' The item key is the program ID string, and the tag holds the Program itself.
            nProgram.Key = oProgram.ProgramID.ToString
            nProgram.Tag = oProgram
            nProgram.Image = ExpertisApp.GetPicture(oProgram.Icon, ExpertisApp.DefaultImagePath)
            jlbGroup.Items.Add(nProgram)
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Clears the main menu bar, every area panel and the groups and items of each panel's button
    ''' bar. All of this happens between BeginInit/EndInit with layout suspended, so the shell is
    ''' not laid out again after every removal.
    ''' </summary>
    Public Shared Sub ResetAreas()
        mShell.UiPanelManager1.BeginInit()
        mShell.MenuGroupPanel.BeginInit()
        mShell.MenuGroupPanel.SuspendLayout()
        mShell.SuspendLayout()

        mShell.UiCommandManager1.CommandBars("MenuBar").Commands.Clear()
        For Each area As Janus.Windows.UI.Dock.UIPanel In mShell.MenuGroupPanel.Panels
            ' The first control of each area's inner container is taken as its ButtonBar.
            Dim bar As Janus.Windows.ButtonBar.ButtonBar = area.InnerContainer.Controls(0)
            For Each group As ButtonBarGroup In bar.Groups
                group.Items.Clear()
            Next
            bar.Groups.Clear()
        Next
        mShell.MenuGroupPanel.Panels.Clear()
        mShell.UiPanelManager1.EndInit()
        mShell.MenuGroupPanel.EndInit()
        mShell.MenuGroupPanel.ResumeLayout(False)
        mShell.ResumeLayout(False)
    End Sub


    Private Shared Sub ChangeUserEvent(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        ChangeUser()
    End Sub

    ''' <summary>
    ''' Continues only when every open form that does not implement IUserChangeNotification could be
    ''' closed. Forms that implement it stay open and are notified after the new login. The idle
    ''' timer is disposed before the login and recreated afterwards, so it cannot fire during the
    ''' login.
    ''' </summary>
    Public Shared Sub ChangeUser()
        If CloseNotUserChangeAwarePrograms() Then
            DisposeSessionIdleTimer()
            ExpertisApp.CloseSession()

            ' The full-screen form covers the shell while the session is closed and reopened.
            FullScreen.Show()

            If ExpertisApp.Open(True, SessionInfo.User, False, False) Then
                NotifyUserChangeAwarePrograms()

                ResetAreas()
                InitializeShellForm()
                ShowStatusInfo()
                ExpertisApp.CloseSplash()
            Else
                ' Exit asks every form to close and returns, so the lines after it still run.
                Application.Exit()
            End If

            FullScreen.Close()
            ' A fresh timer is created only if the new session has a positive timeout, because
            ' DisposeSessionIdleTimer already set mTmr to Nothing.
            SetSessionIdleTimer(ExpertisApp.SessionDescriptor.SessionIdleTimeout)
        End If
    End Sub

    Private Shared Sub NotifyUserChangeAwarePrograms()
        For Each child As Form In mShell.MdiChildren
            If TypeOf child Is IUserChangeNotification Then
                DirectCast(child, IUserChangeNotification).UserChanged()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Closes each child that is not aware of user changes, then returns False if any such child is
    ''' still open, which aborts the user change. A child can stay open, for example, if its closing
    ''' was cancelled. MdiChildren returns a new array on each call, so closing forms inside the
    ''' loop is allowed and the second loop sees only the forms that remain.
    ''' </summary>
    Private Shared Function CloseNotUserChangeAwarePrograms() As Boolean
        For Each child As Form In mShell.MdiChildren
            If Not TypeOf child Is IUserChangeNotification Then
                child.Close()
            End If
        Next

        For Each child As Form In mShell.MdiChildren
            If Not TypeOf child Is IUserChangeNotification Then
                Return False
            End If
        Next
        Return True
    End Function

    Private Shared Sub ChangePasswordEvent(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        ExpertisApp.ChangePassword(ExpertisApp.Token.UserID, ExpertisApp.Token.UserName)
    End Sub

#Region " Manejo del tiempo de desconexion "

    Private Shared Sub SetSessionIdleTimer(ByVal SessionIdleTimeOut As Integer)
        ' Timer para controlar el tiempo de desconexión por inactividad
        ' Si se excede el tiempo de espera (SessionIdleTimeOut, definido en las propiedades de la 
        ' aplicación) se realiza un cambio de usuario

        If SessionIdleTimeOut > 0 And mTmr Is Nothing Then 'Sólo hay timer si hay tiempo de desconexión
            mTmr = New Timer
            mTmr.Interval = 1000 'Cada segundo
            AddHandler mTmr.Tick, AddressOf Tick
            mTmr.Enabled = True
        End If
    End Sub

    Public Shared Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        ' The timeout is multiplied by 60*1000, so it is compared as minutes against milliseconds
        ' of idle time: a timeout of 15 fires once the idle time reaches 900000.
        If ActivityTimeOut.GetIdleTime >= ExpertisApp.SessionDescriptor.SessionIdleTimeout * 60 * 1000 Then
            ' ChangeUser disposes mTmr and may replace it with a new timer or leave it Nothing, so
            ' each access checks it first.
            If Not mTmr Is Nothing Then mTmr.Enabled = False
            ChangeUser()
            If Not mTmr Is Nothing Then mTmr.Enabled = True
        End If
    End Sub

    Private Shared Sub DisposeSessionIdleTimer()
        ' Operaciones 'opuestas' a las hechas en SetSessionIdleTimer() 
        'Timer para controlar la desconexión por inactividad
        If Not mTmr Is Nothing Then
            RemoveHandler mTmr.Tick, AddressOf Tick
            mTmr.Enabled = False
            mTmr.Dispose()
            mTmr = Nothing
        End If
    End Sub
#End Region


    ''' <summary>
    ''' A missing file produces an information message. An exception while reading or opening the
    ''' file is shown in a message box instead of being propagated.
    ''' </summary>
    Public Shared Sub OpenItem(ByVal fileName As String)
        If IO.File.Exists(fileName) Then
            Try
                OpenItem(ExpertisItem.FromFile(fileName))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            ExpertisApp.GenerateMessage("No se ha encontrado el fichero '{0}'.", MessageBoxButtons.OK, MessageBoxIcon.Information, fileName)
        End If
    End Sub

    ''' <summary>
    ''' For an item from another company, a switch is attempted first. The second comparison then
    ''' opens the program only if the session is now on the item's company, so a refused switch
    ''' opens nothing. SimpleMnto forms are moved to the item's EntityID as a one-value primary key.
    ''' </summary>
    Public Shared Sub OpenItem(ByVal item As ExpertisItem)
        If Not item Is Nothing Then

            If Not item.DatabaseID.Equals(ExpertisApp.SessionDescriptor.ConnectionInfo.IDDataBase) Then
                SetDatabase(item.DatabaseID)
            End If

            If item.DatabaseID.Equals(ExpertisApp.SessionDescriptor.ConnectionInfo.IDDataBase) Then
                Dim program As Expertis.Engine.Program = ExpertisApp.SessionDescriptor.UserPrograms(item.ProgramID)

                If Not (program Is Nothing) Then
                    Dim form As Form = ExpertisApp.OpenForm(program, Nothing, Nothing)
                    If TypeOf form Is SimpleMnto Then
                        CType(form, SimpleMnto).NavigateToPrimaryKey(New Object() {item.EntityID})
                    End If
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Registers, under the current user's classes, the .expertis extension for the
    ''' application/x-expertis+xml content type. It also registers an open command that runs this
    ''' executable with the quoted file path, which Main receives as args(0).
    ''' </summary>
    Private Shared Sub RegisterMIMEType()

        Try
            Dim baseKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser

            Using baseSoftwareKey As Microsoft.Win32.RegistryKey = baseKey.OpenSubKey("Software\Classes", True)
                Using key As Microsoft.Win32.RegistryKey = baseSoftwareKey.CreateSubKey("MIME\Database\Content Type\application/x-expertis+xml")
                    key.SetValue("Extension", ".expertis")
                End Using

                Using key As Microsoft.Win32.RegistryKey = baseSoftwareKey.CreateSubKey(".expertis\shell\open\command")
                    ' The result has the form "<executable path>" "%1", with both parts quoted so
                    ' paths containing spaces survive.
                    key.SetValue("", String.Format("""{0}"" ""%1""", Application.ExecutablePath))
                End Using
            End Using
        Catch
            'errores capturados: cuando el usuario no ha hecho log in con la cuenta administrativa
        End Try

    End Sub
End Class
