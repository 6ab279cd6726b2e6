' Builds the main MDI window: it wires the menu and button bars, keeps the saved panel layout and
' watches for new alerts. The constructor restores the per-user layout from an XML file before the
' form loads. Load then translates the menus, shows the host in the status bar and finds the
' MdiClient that later refreshes rely on. Picking a panel or group in the button bar rebuilds the
' menu bar through LoadGroupSubMenus, and clicking an item opens a form. m_LastAlertDate is shared
' by the 30-second alert timer and the DocSearch1 alert events. Option Compare Text makes every
' string = comparison here case-insensitive.
Option Compare Text

Imports System.IO
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI.Translation

Public Class Shell

    Public Sub New()
        ' InitializeComponent must run before any control is touched. LoadShellLayout also runs
        ' here, before Shell_Load, so saved panel states are applied before the form is first
        ' shown.
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Muestra los nombres de las barras de herramientas y barras de menu
        MenuBar.CommandsStyle = CType(2, Janus.Windows.UI.CommandBars.CommandStyle)
        ToolBar.CommandsStyle = CType(1, Janus.Windows.UI.CommandBars.CommandStyle)
        Me.mnuExit.Icon = My.Resources.StopIcon
        Me.ViewButtonBar.Icon = My.Resources.ShowButtonBarIcon
        Me.ViewMenuBar.Icon = My.Resources.HideSelectionIcon
        Me.mnuEnterprise.Icon = My.Resources.Enterpirse
        Me.Icon = My.Resources.ExpertisIcon
        Me.mnuCascade.Icon = My.Resources.OnTopIcon
        Me.mnuHorizontally.Icon = My.Resources.HideSelectionIcon
        Me.mnuVertical.Icon = My.Resources.ColumnsIcon
        Me.mnuSaveShellLayout.Icon = My.Resources.ShowButtonBarIcon
        Me.mnuOpen.Icon = My.Resources.OpenItemIcon

        ' Exceptions that escape UI-thread event handlers go to ThreadException, which shows them
        ' and lets the application keep running.
        AddHandler System.Windows.Forms.Application.ThreadException, AddressOf Me.ThreadException

        ' A failure while loading the layout is reported through GenerateMessage inside
        ' LoadShellLayout, so the constructor still finishes.
        Me.LoadShellLayout()

        Me.uipSearchDoc.Image = My.Resources.DesignIcon.ToBitmap
        Me.mnuSearch.Image = My.Resources.DesignIcon.ToBitmap

        Me.Text = My.Resources.ProductName
        Me.mnuAbout.Text = "Acerca de " & My.Resources.ProductName
    End Sub

    ''' <summary>
    ''' Reassigned each time a group panel is selected. The Handles clauses below follow whatever
    ''' instance the field holds, so only the current panel's button bar reaches ItemClick,
    ''' MouseDown and GroupClick.
    ''' </summary>
    Private WithEvents objButtonBar As Janus.Windows.ButtonBar.ButtonBar

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuExit.Click

        Me.Close()

    End Sub

    Private Sub Shell_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objControl As Control

        ' Translation runs on Load rather than in the constructor, after the command bars and
        ' DocSearch1 are fully built.
        ExpertisApp.TraslateCommandBars(Me.UiCommandManager1.CommandBars)

        ExpertisApp.TraslateCommand(Me.mnuFile)
        ExpertisApp.TraslateCommand(Me.mnuView)
        ExpertisApp.TraslateCommand(Me.mnuWindow)
        ExpertisApp.TraslateCommand(Me.mnuHelp)

        Me.DocSearch1.Traslate()

        ' With no host name only the icon changes; the panel text keeps its designer value.
        If ExpertisApp.HostName Is Nothing Then
            Me.UiStatusBar.Panels.Item("pnlHost").Icon = My.Resources.HostNoConnectedIcon
        Else
            Me.UiStatusBar.Panels.Item("pnlHost").Icon = My.Resources.HostIcon
            Me.UiStatusBar.Panels.Item("pnlHost").Text = ExpertisApp.HostName
        End If

        ' The MdiClient is created by the form itself, so it is found by type among the controls.
        ' ViewButtonBar_Click, mnuSearch_Click and the Resize handler all call MDIControl.Refresh
        ' and depend on this lookup.
        For Each objControl In Me.Controls
            If TypeOf objControl Is MdiClient Then
                Me.MDIControl = CType(objControl, System.Windows.Forms.MdiClient)
            End If
        Next

        Main.LoadBackgroundImage()
        ' Runs after the constructor has restored the layout, so the View check marks match the
        ' restored MenuGroupPanel.Closed and MenuBar.Visible.
        Me.SetButtonsState()

    End Sub

    Private Sub MenuGroupPanel_SelectedPanelChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Dock.PanelActionEventArgs) Handles MenuGroupPanel.SelectedPanelChanged
        If e.Panel IsNot Nothing Then
            ' Expects each group panel to hold a container whose first child is a ButtonBar. The
            ' cast throws otherwise.
            Me.objButtonBar = CType(e.Panel.Controls(0).Controls(0), Janus.Windows.ButtonBar.ButtonBar)
            If Me.objButtonBar.SelectedGroup IsNot Nothing Then
                ' The menu bar is rebuilt only when the new panel's bar already has a group
                ' selected.
                Me.LoadGroupSubMenus(CType(Me.objButtonBar.SelectedGroup.Tag, UserMenu))
            End If
        End If
    End Sub

    Private Sub UiPanelManager1_PanelActivated(ByVal sender As Object, ByVal e As Janus.Windows.UI.Dock.PanelActionEventArgs)

        ' Keeps both the activated panel and its button bar, which is found by the same
        ' first-child path used in MenuGroupPanel_SelectedPanelChanged.
        objActivePanel = CType(e.Panel, Janus.Windows.UI.Dock.UIPanel)
        Me.objButtonBar = CType(e.Panel.Controls(0).Controls(0), Janus.Windows.ButtonBar.ButtonBar)

    End Sub

    Private WithEvents objActivePanel As Janus.Windows.UI.Dock.UIPanel

    Private Sub objButtonBar_ItemClick(ByVal sender As Object, ByVal e As Janus.Windows.ButtonBar.ItemEventArgs) Handles objButtonBar.ItemClick

        ' The item's Tag is handed to OpenForm as is. MouseDown below expects the same Tag to be
        ' an Engine.Program.
        ExpertisApp.OpenForm(e.Item.Tag)

    End Sub

    Private Sub objButtonBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles objButtonBar.MouseDown
        Dim objButtonBarItem As Janus.Windows.ButtonBar.ButtonBarItem

        ' Only a right click over an item opens the favourites menu; a click on empty space does
        ' nothing.
        If e.Button = MouseButtons.Right Then
            objButtonBarItem = Me.objButtonBar.GetItemFromPoint(e.X, e.Y)

            If objButtonBarItem IsNot Nothing Then
                ' The caption names the item, for example "Añadir a Favoritos (Clientes)" after
                ' translation, and the Tag carries the Program so cmdAddToFavorite_Click can use
                ' it.
                Me.cmdAddToFavorite.Text = ExpertisApp.Traslate("Añadir a Favoritos") & " (" & objButtonBarItem.Text & ")"
                Me.cmdAddToFavorite.Tag = objButtonBarItem.Tag

                ' cmdSetInitialProgram_Click only acts when this Tag is a Guid, so the ProgramID's
                ' type decides whether "set initial program" works from this menu.
                Me.cmdSetInitialProgram.Tag = CType(objButtonBarItem.Tag, Engine.Program).ProgramID

                Me.ctmFavorite.Show()
            End If
        End If
    End Sub

    Private Sub cmdAddToFavorite_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles cmdAddToFavorite.Click
        ' Reads the Program stored in the command Tag by the last right click in
        ' objButtonBar_MouseDown.
        Me.DocSearch1.AddItemToFavorite(CType(e.Command.Tag, Engine.Program))
    End Sub

    Private Sub ViewButtonBar_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ViewButtonBar.Click

        ' Toggles the docking panel and then repaints the MDI client area so the child windows
        ' redraw in the space that changed.
        Me.MenuGroupPanel.Closed = Not Me.MenuGroupPanel.Closed
        Me.MDIControl.Refresh()

    End Sub

    Private Sub ViewMenuBar_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ViewMenuBar.Click

        Me.MenuBar.Visible = Not Me.MenuBar.Visible

    End Sub

    Private Sub Shell_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Closed

        Try
            ' Any error from CloseSession is swallowed so closing the window never raises.
            ExpertisApp.CloseSession()
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' The outer Try/Catch means a failure while reporting an exception is ignored, so this handler
    ''' never raises a second exception of its own.
    ''' </summary>
    Private Sub ThreadException(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)
        Try
            Dim strMessage As String
            Dim blnWithDetails As Boolean
            Dim strWithDetails As String

            'Metemos el bloque try-catch para que si hay alguna excepcion durante el tratamiento de un excepcion la capturemos y seguir procesando la que ha provocado el evento...
            'El motivo aunque parece raro es:  que la propiedad "InnerException" no esta disponible di se lanza en un contexto diferente (un thread diferente) y queremos mostrar un error 
            'que indique claramente este comportamiento....

            strWithDetails = System.Configuration.ConfigurationManager.AppSettings.Get("ExceptionDetails")
            ' blnWithDetails stays False when the ExceptionDetails setting is missing or
            ' empty. Any text other than True or False also leaves it False.
            blnWithDetails = False
            If Not String.IsNullOrEmpty(strWithDetails) Then
                ' Boolean.TryParse ignores case and surrounding spaces, so "true" or " TRUE " both
                ' turn details on.
                Boolean.TryParse(strWithDetails, blnWithDetails)
            End If

            strMessage = e.Exception.Message
            ' With details on, the message is the outer text, then the inner exception's text if
            ' there is one, then a blank line and the stack trace.
            If blnWithDetails Then
                If e.Exception.InnerException IsNot Nothing Then
                    strMessage = strMessage & vbCrLf & e.Exception.InnerException.Message
                End If
                strMessage = strMessage & vbCrLf & vbCrLf & e.Exception.StackTrace
            End If

            System.Windows.Forms.MessageBox.Show(strMessage, ExpertisApp.Title(), MessageBoxButtons.OK, MessageBoxIcon.Stop)

            'Nos aseguramos de que quitamos el modo transaccional...
            ExpertisApp.SetContext()

            If Me.ActiveMdiChild IsNot Nothing Then
                ' Resets the cursor on the active child, for example a wait cursor set before the
                ' failing call.
                Me.ActiveMdiChild.Cursor = Cursors.Default
            End If
        Catch
        End Try
    End Sub

    Public Sub SetStatusInfo(ByVal strMessage As String)

        ' The status panel is looked up by key, so a panel named pnlProgress must exist in
        ' UiStatusBar.
        Me.UiStatusBar.Panels("pnlProgress").Text = strMessage

    End Sub

#Region " Menú: Favoritos "

    Private Sub objButtonBar_GroupClick(ByVal sender As Object, ByVal e As Janus.Windows.ButtonBar.GroupEventArgs) Handles objButtonBar.GroupClick
        ' A group's Tag must hold a UserMenu; it is cast directly and passed to LoadGroupSubMenus.
        Me.LoadGroupSubMenus(CType(e.Group.Tag, UserMenu))
    End Sub

#End Region

    Private Sub mnuJobsViewer_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuJobsViewer.Click

        ' Opens the form registered under the key "ASYNCJOB" with no further arguments.
        ExpertisApp.OpenForm("ASYNCJOB", Nothing, Nothing, Nothing)

    End Sub

    Private Sub mnuCascade_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuCascade.Click

        Me.LayoutMdi(MdiLayout.Cascade)

    End Sub

    Private Sub mnuHorizontally_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuHorizontally.Click

        Me.LayoutMdi(MdiLayout.TileHorizontal)

    End Sub

    Private Sub mnuVertical_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuVertical.Click

        Me.LayoutMdi(MdiLayout.TileVertical)

    End Sub

    ''' <summary>
    ''' Public so it can be attached to other controls' MouseDown. Only the right button opens
    ''' ctmOutlookBar.
    ''' </summary>
    Public Sub OpenOutLookBarContextMenu(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        'Abre el Menu Contextual para visualizar la barra en Outlook o en LateralBar
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            Me.ctmOutlookBar.Show()
        End If

    End Sub

    Private Sub mnuSaveShellLayout_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuSaveShellLayout.Click

        Me.SaveShellLayout()

    End Sub

    ''' <summary>
    ''' Root object written by SaveShellLayout and read back by LoadShellLayout. Each nested layout
    ''' class exposes read/write auto-properties and a public parameterless constructor.
    ''' </summary>
    Public Class ShellLayout
        Public Property OutlookBar() As OutlookBarLayout
        Public Property SideBar() As SideBarLayout
        Public Property ViewProgramsBar() As Boolean
    End Class

    Public Class SideBarLayout
        Public Property AutoHide() As Boolean
        Public Property Closed() As Boolean
        ''' <summary>
        ''' DockState and DockStyle are kept as plain integers and cast back to the Janus dock enums
        ''' in LoadShellLayout.
        ''' </summary>
        Public Property DockState() As Integer
        Public Property DockStyle() As Integer
        Public Property FloatingLocationX() As Integer
        Public Property FloatingLocationY() As Integer
        Public Property Width() As Integer
        Public Property Height() As Integer
        Public Property ExploreBar() As ExploreBarLayout
    End Class

    Public Class ExploreBarLayout
        Public Property ExploreBarItems() As ExploreBarItemsLayout
    End Class

    ''' <summary>
    ''' A typed wrapper over CollectionBase's inner List. Remove ignores Nothing, while Add and
    ''' Insert pass values straight through.
    ''' </summary>
    Public Class ExploreBarItemsLayout
        Inherits CollectionBase

        Public Sub New()

        End Sub

        Private Sub New(ByVal Items() As ExploreBatItemLayout)

            Dim o As ExploreBatItemLayout

            For Each o In Items
                Me.Add(o)
            Next
        End Sub

        Default Public Property Item(ByVal index As Integer) As ExploreBatItemLayout
            Get
                Return CType(List(index), ExploreBatItemLayout)
            End Get
            Set(ByVal Value As ExploreBatItemLayout)
                List(index) = Value
            End Set
        End Property

        Public Function Add(ByVal value As ExploreBatItemLayout) As Integer
            Return (List.Add(value))
        End Function
        Public Function IndexOf(ByVal value As ExploreBatItemLayout) As Integer
            Return (List.IndexOf(value))
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As ExploreBatItemLayout)
            List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As ExploreBatItemLayout)
            If Not (value Is Nothing) Then
                List.Remove(value)
            End If
        End Sub

        Function Contains(ByVal value As ExploreBatItemLayout) As Boolean
            Return (List.Contains(value))
        End Function
    End Class

    ''' <summary>
    ''' Key holds an ExplorerBar group key. LoadShellLayout uses it both to find the group and to
    ''' find the DocSearch1 command with the same key.
    ''' </summary>
    Public Class ExploreBatItemLayout

        Public Sub New()
        End Sub

        Public Sub New(ByVal Key As String, ByVal Visible As Boolean, ByVal Expanded As Boolean)
            Me.New()
            Me.Key = Key
            Me.Visible = Visible
            Me.Expanded = Expanded
        End Sub

        Public Property Key() As String
        Public Property Visible() As Boolean
        Public Property Expanded() As Boolean
    End Class

    Public Class OutlookBarLayout
        ''' <summary>
        ''' Width is a Double here, while SaveShellLayout copies an integer panel width into it and
        ''' LoadShellLayout assigns it back to the panel.
        ''' </summary>
        Public Property Width() As Double
        Public Property Hidden() As Boolean
        Public Property Closed() As Boolean
    End Class

    Private Sub SaveShellLayout()

        Dim strName As String = Me.Name
        ' The file is the form's Name plus ".xml" inside the user layout folder, so a form named
        ' Shell is saved as Shell.xml. LoadShellLayout builds the same path.
        Dim strFileName As String = Path.Combine(ExpertisApp.UserLayoutFolder, strName & ".xml")

        Dim objShellLayout As New ShellLayout
        Dim objOutlookBarLayout = New OutlookBarLayout
        Dim objSideBarLayout = New SideBarLayout
        Dim objExploreBarGroup As Janus.Windows.ExplorerBar.ExplorerBarGroup

        ' InheritableBoolean also has values other than True and False, so only an explicit True
        ' is saved as True.
        objShellLayout.ViewProgramsBar = (Me.mnuViewProgramsBar.Checked = Janus.Windows.UI.InheritableBoolean.True)

        objShellLayout.OutlookBar = objOutlookBarLayout
        objShellLayout.SideBar = objSideBarLayout

        'BackBarLayout
        objOutlookBarLayout.Hidden = Me.MenuGroupPanel.AutoHide
        objOutlookBarLayout.Width = Me.MenuGroupPanel.Width
        objOutlookBarLayout.Closed = Me.MenuGroupPanel.Closed

        'SideBarLayout
        objSideBarLayout.AutoHide = Me.MenuSearchPanel.AutoHide
        objSideBarLayout.Closed = Me.MenuSearchPanel.Closed
        objSideBarLayout.DockState = Me.MenuSearchPanel.DockState
        objSideBarLayout.DockStyle = Me.MenuSearchPanel.DockStyle
        objSideBarLayout.FloatingLocationX = Me.MenuSearchPanel.FloatingLocation.X
        objSideBarLayout.FloatingLocationY = Me.MenuSearchPanel.FloatingLocation.Y
        objSideBarLayout.Width = Me.MenuSearchPanel.Size.Width
        objSideBarLayout.Height = Me.MenuSearchPanel.Size.Height

        'Estado de los ExploreBar Item
        objSideBarLayout.ExploreBar = New ExploreBarLayout
        objSideBarLayout.ExploreBar.ExploreBarItems = New ExploreBarItemsLayout
        ' Saves one entry per explorer bar group, in the group collection's order, with its key,
        ' visibility and expansion.
        For Each objExploreBarGroup In Me.DocSearch1.ExplorerBar1.Groups
            objSideBarLayout.ExploreBar.ExploreBarItems.Add(New ExploreBatItemLayout(objExploreBarGroup.Key, objExploreBarGroup.Visible, objExploreBarGroup.Expanded))
        Next

        [Global].SerializeToXmlFile(strFileName, objShellLayout)

    End Sub

    ''' <summary>
    ''' Leaves the designer layout as it is when the user layout folder is empty or Nothing; Len of
    ''' Nothing is 0.
    ''' </summary>
    Private Sub LoadShellLayout()

        Dim strName As String = Me.Name
        Dim strFileName As String

        Dim strUserFolder = ExpertisApp.UserLayoutFolder
        If Len(strUserFolder) = 0 Then
            Return
        End If
        strFileName = Path.Combine(strUserFolder, strName & ".xml")

        Try
            If System.IO.File.Exists(strFileName) Then
                Dim objShellLayout As ShellLayout
                ' When the file deserializes to Nothing, no settings are applied and the default
                ' side-panel state in the Else branch is not applied either.
                objShellLayout = [Global].DeserializeFromXmlFile(Of ShellLayout)(strFileName)
                If objShellLayout IsNot Nothing Then
                    'Ver programas
                    Me.openFormsPanel.Enabled = objShellLayout.ViewProgramsBar
                    ' IIf returns Object, which is converted to InheritableBoolean on assignment,
                    ' so the menu check matches the panel's Enabled state.
                    Me.mnuViewProgramsBar.Checked = IIf(objShellLayout.ViewProgramsBar, Janus.Windows.UI.InheritableBoolean.True, Janus.Windows.UI.InheritableBoolean.False)

                    'Barra de menú
                    Me.MenuGroupPanel.Width = objShellLayout.OutlookBar.Width
                    Me.MenuGroupPanel.AutoHide = objShellLayout.OutlookBar.Hidden
                    Me.MenuGroupPanel.Closed = objShellLayout.OutlookBar.Closed

                    If objShellLayout.SideBar IsNot Nothing Then
                        Me.MenuSearchPanel.AutoHide = objShellLayout.SideBar.AutoHide
                        Me.MenuSearchPanel.Closed = objShellLayout.SideBar.Closed
                        ' Casts the integers saved by SaveShellLayout back to the Janus dock
                        ' enums.
                        Me.MenuSearchPanel.DockState = CType(objShellLayout.SideBar.DockState, Janus.Windows.UI.Dock.PanelDockState)
                        Me.MenuSearchPanel.DockStyle = CType(objShellLayout.SideBar.DockStyle, Janus.Windows.UI.Dock.PanelDockStyle)
                        Me.MenuSearchPanel.FloatingLocation = New Point(objShellLayout.SideBar.FloatingLocationX, objShellLayout.SideBar.FloatingLocationY)
                        Me.MenuSearchPanel.Size = New Size(objShellLayout.SideBar.Width, objShellLayout.SideBar.Height)

                        If objShellLayout.SideBar.ExploreBar IsNot Nothing Then
                            If objShellLayout.SideBar.ExploreBar.ExploreBarItems IsNot Nothing Then
                                Dim objExploreBarItemLayout As ExploreBatItemLayout
                                For Each objExploreBarItemLayout In objShellLayout.SideBar.ExploreBar.ExploreBarItems
                                    ' Each saved key is looked up in the current group collection,
                                    ' so visibility and expansion are restored by key rather than
                                    ' by position.
                                    Me.DocSearch1.ExplorerBar1.Groups(objExploreBarItemLayout.Key).Visible = objExploreBarItemLayout.Visible
                                    Me.DocSearch1.ExplorerBar1.Groups(objExploreBarItemLayout.Key).Expanded = objExploreBarItemLayout.Expanded

                                    'Comprobamos que estamos manejando la visualización del Busqueda de Documentos y de las ALERTAS
                                    If Not (objExploreBarItemLayout.Key = "grpSearch") And Not (objExploreBarItemLayout.Key = "grpAlerts") Then
                                        If objExploreBarItemLayout.Visible Then
                                            Me.DocSearch1.UiCommandManager1.Commands(objExploreBarItemLayout.Key).Checked = Janus.Windows.UI.InheritableBoolean.True
                                        Else
                                            Me.DocSearch1.UiCommandManager1.Commands(objExploreBarItemLayout.Key).Checked = Janus.Windows.UI.InheritableBoolean.False
                                        End If
                                    End If
                                Next
                            End If
                        End If

                    End If
                    ' Skips the Else branch, so a restored layout is never overwritten by the
                    ' defaults.
                    Return
                End If
            Else
                ' With no saved file the search side panel starts closed and not auto-hidden.
                Me.MenuSearchPanel.AutoHide = False
                Me.MenuSearchPanel.Closed = True
            End If
        Catch ex As Exception
            ' The exception text is passed as the extra argument after the message and its "|"
            ' marker.
            ExpertisApp.GenerateMessage("LoadShellLayout: Error Cargando el Diseño de la Barra de Menú: |", MessageBoxButtons.OK, MessageBoxIcon.Error, ex.Message)
        End Try

    End Sub

    Private Sub mnuSearch_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuSearch.Click

        ' Reopens the search panel in auto-hide mode and slides it out at once, then repaints the
        ' MDI area.
        Me.MenuSearchPanel.Closed = False
        Me.MenuSearchPanel.AutoHide = True
        Me.MenuSearchPanel.AutoHideActive = True

        Me.MDIControl.Refresh()

    End Sub

    Private Sub Shell_MdiChildActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MdiChildActivate
        Dim intlProgramID As Guid
        If Not Me.ActiveMdiChild Is Nothing Then
            Try
                ' Only children whose Name is a GUID string are recorded; for any other name the
                ' Guid constructor throws and the method returns without updating the last-used
                ' list.
                intlProgramID = New Guid(Me.ActiveMdiChild.Name)
            Catch ex As Exception
                Return
            End Try

            ExpertisApp.AddLastUsedProgram(intlProgramID, True)

            ' The DocSearch1 list is reloaded after each recorded activation, so it reflects the
            ' program just brought to the front.
            Me.DocSearch1.LoadLastUsedPrograms()
        End If

    End Sub

    Private Sub MDIControl_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MDIControl.Resize
        Me.MDIControl.Refresh()

    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuAbout.Click
        Dim oAbout As AboutForm

        oAbout = New AboutForm
        ' Shown modally with this form as owner.
        oAbout.ShowDialog(Me)

    End Sub

    Private Sub mnuTranslation_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuTranslation.Click

        Dim oForm As System.Windows.Forms.Form = Me.ActiveMdiChild

        If oForm Is Nothing Then Return

        ' Only FormBase children can be translated. A child whose Name is a GUID is translated by
        ' that program id, and any other by the form instance.
        If TypeOf oForm Is FormBase Then
            If [Global].IsGUID(oForm.Name) Then
                TranslationHelper.Translate(New Guid(oForm.Name))
            Else
                TranslationHelper.Translate(oForm)
            End If
        End If

    End Sub

    Public Sub ChangeUser()
        ' Delegates entirely to Main.ChangeUser.
        Main.ChangeUser()
    End Sub

    ''' <summary>
    ''' Keeps the View menu check marks in step with the panel and menu bar. The toggle handlers
    ''' above do not call it, so their checks stay with the command's own toggle state.
    ''' </summary>
    Private Sub SetButtonsState()

        If Me.MenuGroupPanel.Closed Then
            Me.ViewButtonBar.Checked = Janus.Windows.UI.InheritableBoolean.False
        Else
            Me.ViewButtonBar.Checked = Janus.Windows.UI.InheritableBoolean.True
        End If

        If Me.MenuBar.Visible Then
            Me.ViewMenuBar.Checked = Janus.Windows.UI.InheritableBoolean.True
        Else
            Me.ViewMenuBar.Checked = Janus.Windows.UI.InheritableBoolean.False
        End If
    End Sub

    Public Property OutlookBarVisible() As Boolean
        Get
            Return Not (Me.MenuGroupPanel.Closed)
        End Get
        Set(ByVal Value As Boolean)
            ' Visible is the inverse of Closed, and the setter resyncs the check marks; the
            ' AutoHide property below has no check mark to resync.
            Me.MenuGroupPanel.Closed = Not (Value)
            Me.SetButtonsState()
        End Set
    End Property

    Public Property OutlookBarAutoHide() As Boolean
        Get
            Return Me.MenuGroupPanel.AutoHide
        End Get
        Set(ByVal Value As Boolean)
            Me.MenuGroupPanel.AutoHide = Value
        End Set
    End Property

    Public Property MenuBarVisible() As Boolean
        Get
            Return (Me.MenuBar.Visible)
        End Get
        Set(ByVal Value As Boolean)
            Me.MenuBar.Visible = Value
            Me.SetButtonsState()
        End Set
    End Property

    ''' <summary>
    ''' The order of the Add calls sets the menu order: File and View first, then the group's menus
    ''' added by Main.LoadGroupMenu, then Window and Help last.
    ''' </summary>
    Private Sub LoadGroupSubMenus(ByVal group As Engine.UserMenu)

        ' Clearing first drops the previous group's menus so they do not pile up when the user
        ' switches groups.
        Me.MenuBar.Commands.Clear()

        Me.MenuBar.Commands.Add(Me.mnuFile)
        Me.MenuBar.Commands.Add(Me.mnuView)

        Main.LoadGroupMenu(group, Me.UiCommandManager1, Me.MenuBar)

        Me.MenuBar.Commands.Add(Me.mnuWindow)
        Me.MenuBar.Commands.Add(Me.mnuHelp)
    End Sub

    Private Sub cmdSetInitialProgram_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles cmdSetInitialProgram.Click
        Dim strMessage As String
        Dim intlResult As DialogResult

        ' The Tag is set either by objButtonBar_MouseDown or by cmdSetInitialProgram1_Click. A Tag
        ' that is Nothing or not a Guid makes the command do nothing.
        If Not e.Command.Tag Is Nothing AndAlso TypeOf e.Command.Tag Is Guid Then
            strMessage = ExpertisApp.Traslate("Esta acción cambiará la pantalla de inicio la próxima vez que arranque la aplicación. ¿Desea continuar?")
            intlResult = MessageBox.Show(strMessage, Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            ' The start program changes only after the user answers Yes.
            If intlResult = DialogResult.Yes Then
                ExpertisApp.SetInitialProgram(CType(e.Command.Tag, Guid))
            End If
        End If

    End Sub

    Private Sub cmdSetInitialProgram1_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles cmdSetInitialProgram1.Click

        ' Clearing first means a stale program id from an earlier right click is not reused when
        ' the active child has no GUID name.
        Me.cmdSetInitialProgram.Tag = Nothing

        If Not Me.ActiveMdiChild Is Nothing AndAlso [Global].IsGUID(Me.ActiveMdiChild.Name) Then
            Me.cmdSetInitialProgram.Tag = New Guid(Me.ActiveMdiChild.Name)
        End If

    End Sub

    Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuOpen.Click
        Dim objItem As ExpertisItem

        ' Main.OpenItem receives whatever FromFile returns.
        objItem = ExpertisItem.FromFile()
        Main.OpenItem(objItem)

    End Sub

#Region "Code for Load upd New Alert"
    ''' <summary>
    ''' Holds the SendDate of the newest alert seen. It is set by LoadApplicationAlerts and by both
    ''' DocSearch1 alert events, and it is read by WatchAlerts. It stays DateTime.MinValue until an
    ''' alert is seen.
    ''' </summary>
    Dim m_LastAlertDate As DateTime
    Private m_AlertWatcher As Timer
    Private Sub StartAlertWatcher()

        ' A Tick-based Windows Forms timer raises its events on the UI thread, so WatchAlerts can
        ' touch DocSearch1 directly. Interval is in milliseconds, so 30000 means every 30 seconds.
        Me.m_AlertWatcher = New Timer
        AddHandler m_AlertWatcher.Tick, AddressOf WatchAlerts
        Me.m_AlertWatcher.Interval = 30000
        Me.m_AlertWatcher.Start()

    End Sub

    Friend Sub LoadApplicationAlerts()

        Dim dt As DataTable
        dt = ExpertisApp.GetAlert
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            ' Sorting the view by SendDate descending puts the newest alert at view row 0. For
            ' example, alerts sent at 10:00 and 11:30 give m_LastAlertDate = 11:30.
            dt.DefaultView.Sort = "SendDate DESC"

            Me.m_LastAlertDate = DirectCast(dt.DefaultView.Item(0)("SendDate"), Date)

        End If

        ' A table that is Nothing or empty still goes to DocSearch1, and the watcher still starts,
        ' with the last date left unchanged.
        Me.DocSearch1.LoadApplicationAlerts(dt)
        Me.StartAlertWatcher()
    End Sub

    Private Sub WatchAlerts()
        Dim dt As DataTable

        ' Asks only for alerts newer than the last date and merges them into the existing alert
        ' data. The date moves forward through the DocSearch1 events below.
        dt = ExpertisApp.CheckUpNewAlert(Me.m_LastAlertDate)
        Me.DocSearch1.AlertManager1.MergeData(dt)

    End Sub

    Private Sub DocSearch1_AlertDataRefreshed(ByVal sender As Object, ByVal e As Engine.UI.RefreshedDataEventArgs) Handles DocSearch1.AlertDataRefreshed
        Me.m_LastAlertDate = e.LastDate
    End Sub

    Private Sub DocSearch1_NewAlertWarning(ByVal sender As Object, ByVal e As Engine.UI.NewAlertWarningEventArgs) Handles DocSearch1.NewAlertWarning
        Dim strTitle As String
        Dim strMessage As String

        Dim intlPoint As Drawing.Point

        ' Advances the shared date so the next timer tick does not report the same alerts again.
        Me.m_LastAlertDate = e.LastDate

        strTitle = ExpertisApp.Traslate("Alertas y mensajes de Expertis")

        ' Picks the singular or plural text; the "|" in the text is filled with Count, for example
        ' "Hay 3 alertas nuevas."
        If e.Count = 1 Then
            strMessage = ExpertisApp.Traslate("Hay | alerta nueva.", e.Count)
        Else
            strMessage = ExpertisApp.Traslate("Hay | alertas nuevas.", e.Count)
        End If

        strMessage &= Environment.NewLine & Environment.NewLine
        ' The dddd pattern writes the weekday name in the current culture, followed by
        ' day/month/year and the 24-hour time.
        strMessage &= ExpertisApp.Traslate("Ultima alerta") & ": " & Format(e.LastDate, "dddd dd/MM/yyyy HH:mm")

        ' 100 pixels in from the right and bottom of the primary screen's working area; a
        ' 1920x1040 area gives (1820, 940). Show takes this point relative to this form.
        intlPoint = New Point(System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - 100, System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height - 100)

        Me.NewAlertToolTip.ToolTipTitle = strTitle
        Me.NewAlertToolTip.ShowAlways = True
        Me.NewAlertToolTip.ToolTipIcon = ToolTipIcon.Info

        ' The balloon stays for 20000 ms, that is 20 seconds.
        Me.NewAlertToolTip.Show(strMessage, Me, intlPoint, 20000)

    End Sub

#End Region

    ''' <summary>
    ''' Assigned in Shell_Load by searching the form's controls. It stays Nothing until then, and
    ''' its Resize event repaints the MDI area.
    ''' </summary>
    Friend WithEvents MDIControl As System.Windows.Forms.MdiClient

    Private Sub mnuViewProgramsBar_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuViewProgramsBar.Click
        ' The programs panel is enabled only while the command is checked True. SaveShellLayout
        ' stores this same check state.
        Me.openFormsPanel.Enabled = (Me.mnuViewProgramsBar.Checked = Janus.Windows.UI.InheritableBoolean.True)
    End Sub
End Class
