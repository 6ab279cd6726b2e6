<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIGestionRecursos

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ButtonBarGroup1 As Janus.Windows.ButtonBar.ButtonBarGroup = New Janus.Windows.ButtonBar.ButtonBarGroup
        Dim ButtonBarItem1 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem
        Dim ButtonBarItem2 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem
        Dim ButtonBarItem3 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem
        Dim ButtonBarItem4 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIGestionRecursos))
        Me.FraCriterios = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ULblDescRecurso = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblRecurso = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvRecurso = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.SchdTareas = New Janus.Windows.Schedule.Schedule
        Me.UIPnlCalendario = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.imagelist1 = New System.Windows.Forms.ImageList(Me.components)
        Me.UIPnlPrincipal = New Janus.Windows.UI.Dock.UIPanelGroup
        Me.uiPanelOpciones = New Janus.Windows.UI.Dock.UIPanel
        Me.activeControl = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.FrmOpciones = New Cyrinex.Expertis.Engine.UI.Frame
        Me.BtnBarOptions = New Janus.Windows.ButtonBar.ButtonBar
        Me.CldMesTarea = New Janus.Windows.Schedule.Calendar
        Me.FrmIrAFecha = New Cyrinex.Expertis.Engine.UI.Frame
        Me.BtnIrAFecha = New Cyrinex.Expertis.Engine.UI.Button
        Me.ClbIrAFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.UIPnlTareas = New Janus.Windows.UI.Dock.UIPanel
        Me.UIPnlTareasContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.FrmSolicitud = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtTexto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblTexto = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtRecurso = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblRecursoInfo = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtEmpresa = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblCuenta = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtOperario = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TxtFecha = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TxtSituacionActividad = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TxtTipoActividad = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblIDVendedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFecha = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblSituacionActividad = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblTipoActividad = New Cyrinex.Expertis.Engine.UI.Label
        Me.CtxCalendario = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.AltaRecurso1 = New Janus.Windows.UI.CommandBars.UICommand("AltaRecurso")
        Me.VerVendedor1 = New Janus.Windows.UI.CommandBars.UICommand("ModificarRecurso")
        Me.BorrarRecurso1 = New Janus.Windows.UI.CommandBars.UICommand("BorrarRecurso")
        Me.Separator2 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.OpcionesCalendario1 = New Janus.Windows.UI.CommandBars.UICommand("OpcionesCalendario")
        Me.InformacionRapida1 = New Janus.Windows.UI.CommandBars.UICommand("InformacionRapida")
        Me.Separator3 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.VerDia1 = New Janus.Windows.UI.CommandBars.UICommand("VerDia")
        Me.VerSemanaLaboral1 = New Janus.Windows.UI.CommandBars.UICommand("VerSemanaLaboral")
        Me.VerSemana1 = New Janus.Windows.UI.CommandBars.UICommand("VerSemana")
        Me.VerMes1 = New Janus.Windows.UI.CommandBars.UICommand("VerMes")
        Me.ModificarRecurso = New Janus.Windows.UI.CommandBars.UICommand("ModificarRecurso")
        Me.OpcionesCalendario = New Janus.Windows.UI.CommandBars.UICommand("OpcionesCalendario")
        Me.InformacionRapida = New Janus.Windows.UI.CommandBars.UICommand("InformacionRapida")
        Me.VerDia = New Janus.Windows.UI.CommandBars.UICommand("VerDia")
        Me.VerSemanaLaboral = New Janus.Windows.UI.CommandBars.UICommand("VerSemanaLaboral")
        Me.VerSemana = New Janus.Windows.UI.CommandBars.UICommand("VerSemana")
        Me.VerMes = New Janus.Windows.UI.CommandBars.UICommand("VerMes")
        Me.AltaRecurso = New Janus.Windows.UI.CommandBars.UICommand("AltaRecurso")
        Me.BorrarRecurso = New Janus.Windows.UI.CommandBars.UICommand("BorrarRecurso")
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.FraCriterios.SuspendLayout()
        CType(Me.SchdTareas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UIPnlCalendario, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UIPnlPrincipal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UIPnlPrincipal.SuspendLayout()
        CType(Me.uiPanelOpciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanelOpciones.SuspendLayout()
        Me.activeControl.SuspendLayout()
        Me.FrmOpciones.SuspendLayout()
        CType(Me.BtnBarOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CldMesTarea, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmIrAFecha.SuspendLayout()
        CType(Me.UIPnlTareas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UIPnlTareas.SuspendLayout()
        Me.UIPnlTareasContainer.SuspendLayout()
        Me.FrmSolicitud.SuspendLayout()
        CType(Me.CtxCalendario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.ModificarRecurso, Me.OpcionesCalendario, Me.InformacionRapida, Me.VerDia, Me.VerSemanaLaboral, Me.VerSemana, Me.VerMes, Me.AltaRecurso, Me.BorrarRecurso})
        Me.UiCommandManager1.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.CtxCalendario})
        '
        'CheckAll
        '
        Me.CheckAll.Icon = CType(resources.GetObject("CheckAll.Icon"), System.Drawing.Icon)
        Me.CheckAll.Text = ""
        '
        'UncheckAll
        '
        Me.UncheckAll.Icon = CType(resources.GetObject("UncheckAll.Icon"), System.Drawing.Icon)
        Me.UncheckAll.Text = ""
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Icon = CType(resources.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
        Me.ExecuteQuery.Text = ""
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Icon = CType(resources.GetObject("ShowAllCheckedItems.Icon"), System.Drawing.Icon)
        Me.ShowAllCheckedItems.Text = ""
        '
        'ClearFilter
        '
        Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        Me.ClearFilter.Text = ""
        '
        'Export
        '
        Me.Export.Icon = CType(resources.GetObject("Export.Icon"), System.Drawing.Icon)
        Me.Export.Text = ""
        '
        'Toolbar
        '
        Me.Toolbar.Location = New System.Drawing.Point(49, 0)
        Me.Toolbar.Size = New System.Drawing.Size(222, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.SchdTareas)
        Me.MainPanel.Controls.Add(Me.FraCriterios)
        Me.MainPanel.Size = New System.Drawing.Size(485, 449)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(485, 449)
        '
        'FraCriterios
        '
        Me.FraCriterios.Controls.Add(Me.ULblDescRecurso)
        Me.FraCriterios.Controls.Add(Me.LblRecurso)
        Me.FraCriterios.Controls.Add(Me.AdvRecurso)
        Me.FraCriterios.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraCriterios.Location = New System.Drawing.Point(0, 382)
        Me.FraCriterios.Name = "FraCriterios"
        Me.FraCriterios.Size = New System.Drawing.Size(485, 67)
        Me.FraCriterios.TabIndex = 0
        Me.FraCriterios.TabStop = False
        Me.FraCriterios.Text = "Criterios de Seleccción"
        '
        'ULblDescRecurso
        '
        Me.ULblDescRecurso.Location = New System.Drawing.Point(201, 26)
        Me.ULblDescRecurso.Name = "ULblDescRecurso"
        Me.ULblDescRecurso.Size = New System.Drawing.Size(279, 23)
        Me.ULblDescRecurso.TabIndex = 17
        '
        'LblRecurso
        '
        Me.LblRecurso.Location = New System.Drawing.Point(11, 31)
        Me.LblRecurso.Name = "LblRecurso"
        Me.LblRecurso.Size = New System.Drawing.Size(53, 13)
        Me.LblRecurso.TabIndex = 16
        Me.LblRecurso.Text = "Recurso"
        '
        'AdvRecurso
        '
        Me.AdvRecurso.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescRecurso", Me.ULblDescRecurso)})
        Me.AdvRecurso.DisabledBackColor = System.Drawing.Color.White
        Me.AdvRecurso.EntityName = "Recurso"
        Me.AdvRecurso.Location = New System.Drawing.Point(80, 27)
        Me.AdvRecurso.Name = "AdvRecurso"
        Me.AdvRecurso.SecondaryDataFields = "IDRecurso"
        Me.AdvRecurso.Size = New System.Drawing.Size(115, 23)
        Me.AdvRecurso.TabIndex = 15
        '
        'SchdTareas
        '
        Me.SchdTareas.AllowAppointmentDrag = Janus.Windows.Schedule.AllowAppointmentDrag.None
        Me.SchdTareas.AllowDayResize = False
        Me.SchdTareas.AllowDelete = False
        Me.SchdTareas.AllowEdit = False
        Me.UiCommandManager1.SetContextMenu(Me.SchdTareas, Me.CtxCalendario)
        Me.SchdTareas.DayNavigationButtons = True
        Me.SchdTareas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SchdTareas.FirstDayOfWeek = Janus.Windows.Schedule.ScheduleDayOfWeek.Monday
        Me.SchdTareas.FirstVisibleTime = System.TimeSpan.Parse("00:00:00")
        Me.SchdTareas.Location = New System.Drawing.Point(0, 0)
        Me.SchdTareas.Name = "SchdTareas"
        Me.SchdTareas.ShowTimeHintOnAppointments = Janus.Windows.Schedule.TimeHintOnAppointments.TimeRange
        Me.SchdTareas.Size = New System.Drawing.Size(485, 382)
        Me.SchdTareas.TabIndex = 1
        Me.SchdTareas.TimeFormat = Janus.Windows.Schedule.TimeFormat.Hour24
        Me.SchdTareas.VerticalScrollPosition = 0
        Me.SchdTareas.VisualStyle = Janus.Windows.Schedule.VisualStyle.Office2003
        Me.SchdTareas.WorkEndTime = System.TimeSpan.Parse("18:00:00")
        Me.SchdTareas.WorkingHourBackgroundStyle.BackColor = System.Drawing.Color.LemonChiffon
        '
        'UIPnlCalendario
        '
        Me.UIPnlCalendario.ContainerControl = Me
        Me.UIPnlCalendario.ImageList = Me.imagelist1
        Me.UIPnlPrincipal.Id = New System.Guid("bd56f26d-5eb3-45b6-ac1e-0f50b0d06057")
        Me.UIPnlPrincipal.StaticGroup = True
        Me.uiPanelOpciones.Id = New System.Guid("2c3ea916-ad5d-4d84-9053-ec4e6b29fa4f")
        Me.UIPnlPrincipal.Panels.Add(Me.uiPanelOpciones)
        Me.UIPnlTareas.Id = New System.Guid("065adc15-a323-4835-b39a-67b81e1c949a")
        Me.UIPnlPrincipal.Panels.Add(Me.UIPnlTareas)
        Me.UIPnlCalendario.Panels.Add(Me.UIPnlPrincipal)
        '
        'UI_PnlCalendario_Panels
        '
        Me.UIPnlCalendario.BeginPanelInfo()
        Me.UIPnlCalendario.AddDockPanelInfo(New System.Guid("bd56f26d-5eb3-45b6-ac1e-0f50b0d06057"), Janus.Windows.UI.Dock.PanelGroupStyle.OutlookNavigationPane, Janus.Windows.UI.Dock.PanelDockStyle.Right, True, New System.Drawing.Size(233, 480), True)
        Me.UIPnlCalendario.AddDockPanelInfo(New System.Guid("2c3ea916-ad5d-4d84-9053-ec4e6b29fa4f"), New System.Guid("bd56f26d-5eb3-45b6-ac1e-0f50b0d06057"), -1, True)
        Me.UIPnlCalendario.AddDockPanelInfo(New System.Guid("065adc15-a323-4835-b39a-67b81e1c949a"), New System.Guid("bd56f26d-5eb3-45b6-ac1e-0f50b0d06057"), -1, True)
        Me.UIPnlCalendario.AddFloatingPanelInfo(New System.Guid("bd56f26d-5eb3-45b6-ac1e-0f50b0d06057"), Janus.Windows.UI.Dock.PanelGroupStyle.OutlookNavigationPane, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UIPnlCalendario.AddFloatingPanelInfo(New System.Guid("2c3ea916-ad5d-4d84-9053-ec4e6b29fa4f"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UIPnlCalendario.AddFloatingPanelInfo(New System.Guid("065adc15-a323-4835-b39a-67b81e1c949a"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UIPnlCalendario.EndPanelInfo()
        '
        'imagelist1
        '
        Me.imagelist1.ImageStream = CType(resources.GetObject("imagelist1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imagelist1.TransparentColor = System.Drawing.Color.Transparent
        Me.imagelist1.Images.SetKeyName(0, "")
        Me.imagelist1.Images.SetKeyName(1, "")
        Me.imagelist1.Images.SetKeyName(2, "")
        Me.imagelist1.Images.SetKeyName(3, "")
        Me.imagelist1.Images.SetKeyName(4, "")
        Me.imagelist1.Images.SetKeyName(5, "")
        Me.imagelist1.Images.SetKeyName(6, "")
        Me.imagelist1.Images.SetKeyName(7, "")
        Me.imagelist1.Images.SetKeyName(8, "")
        Me.imagelist1.Images.SetKeyName(9, "")
        Me.imagelist1.Images.SetKeyName(10, "")
        Me.imagelist1.Images.SetKeyName(11, "")
        Me.imagelist1.Images.SetKeyName(12, "")
        Me.imagelist1.Images.SetKeyName(13, "element_run.ico")
        '
        'UIPnlPrincipal
        '
        Me.UIPnlPrincipal.AutoHideButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.UIPnlPrincipal.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.UIPnlPrincipal.Cursor = System.Windows.Forms.Cursors.Default
        Me.UIPnlPrincipal.GroupStyle = Janus.Windows.UI.Dock.PanelGroupStyle.OutlookNavigationPane
        Me.UIPnlPrincipal.Location = New System.Drawing.Point(493, 60)
        Me.UIPnlPrincipal.Name = "UIPnlPrincipal"
        Me.UIPnlPrincipal.SelectedPanel = Me.uiPanelOpciones
        Me.UIPnlPrincipal.Size = New System.Drawing.Size(233, 480)
        Me.UIPnlPrincipal.TabIndex = 4
        Me.UIPnlPrincipal.Text = "Panel 0"
        Me.UIPnlPrincipal.VisibleOutlookButtons = 0
        '
        'uiPanelOpciones
        '
        Me.uiPanelOpciones.Cursor = System.Windows.Forms.Cursors.Default
        Me.uiPanelOpciones.ImageIndex = 2
        Me.uiPanelOpciones.InnerContainer = Me.activeControl
        Me.uiPanelOpciones.Location = New System.Drawing.Point(4, 0)
        Me.uiPanelOpciones.Name = "uiPanelOpciones"
        Me.uiPanelOpciones.Size = New System.Drawing.Size(229, 442)
        Me.uiPanelOpciones.TabIndex = 4
        Me.uiPanelOpciones.Text = "Opciones Calendario"
        '
        'activeControl
        '
        Me.activeControl.Controls.Add(Me.FrmOpciones)
        Me.activeControl.Controls.Add(Me.FrmIrAFecha)
        Me.activeControl.Location = New System.Drawing.Point(1, 24)
        Me.activeControl.Name = "activeControl"
        Me.activeControl.Size = New System.Drawing.Size(227, 418)
        Me.activeControl.TabIndex = 0
        '
        'frmOpciones
        '
        Me.FrmOpciones.Controls.Add(Me.BtnBarOptions)
        Me.FrmOpciones.Controls.Add(Me.CldMesTarea)
        Me.FrmOpciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmOpciones.Location = New System.Drawing.Point(0, 57)
        Me.FrmOpciones.Name = "FrmOpciones"
        Me.FrmOpciones.Size = New System.Drawing.Size(227, 361)
        Me.FrmOpciones.TabIndex = 2
        Me.FrmOpciones.TabStop = False
        Me.FrmOpciones.Text = "Cambiar Fecha / Vista"
        '
        'BtnBarOptions
        '
        Me.BtnBarOptions.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonBarItem1.Key = "PorDia"
        ButtonBarItem1.SmallImageIndex = 5
        ButtonBarItem1.StateStyles.FormatStyle.FontSize = 10.0!
        ButtonBarItem1.Text = "Por Día"
        ButtonBarItem2.Key = "PorSemanaLab"
        ButtonBarItem2.SmallImageIndex = 6
        ButtonBarItem2.StateStyles.FormatStyle.FontSize = 10.0!
        ButtonBarItem2.StateStyles.FormatStyle.ForeColor = System.Drawing.Color.Red
        ButtonBarItem2.Text = "Por Semana Laboral"
        ButtonBarItem3.Key = "PorSemana"
        ButtonBarItem3.SmallImageIndex = 7
        ButtonBarItem3.StateStyles.FormatStyle.FontSize = 10.0!
        ButtonBarItem3.Text = "Por Semana"
        ButtonBarItem4.Key = "PorMes"
        ButtonBarItem4.SmallImageIndex = 8
        ButtonBarItem4.StateStyles.FormatStyle.FontSize = 10.0!
        ButtonBarItem4.Text = "Por Mes"
        ButtonBarGroup1.Items.AddRange(New Janus.Windows.ButtonBar.ButtonBarItem() {ButtonBarItem1, ButtonBarItem2, ButtonBarItem3, ButtonBarItem4})
        ButtonBarGroup1.Key = "GrpPeriodos"
        ButtonBarGroup1.StateStyles.FormatStyle.FontBold = Janus.Windows.ButtonBar.TriState.True
        ButtonBarGroup1.Text = "Ver Calendario Por..."
        ButtonBarGroup1.TextAlignment = Janus.Windows.ButtonBar.Alignment.Near
        ButtonBarGroup1.View = Janus.Windows.ButtonBar.ButtonBarView.ExplorerBarLargeIcons
        Me.BtnBarOptions.Groups.AddRange(New Janus.Windows.ButtonBar.ButtonBarGroup() {ButtonBarGroup1})
        Me.BtnBarOptions.Location = New System.Drawing.Point(6, 193)
        Me.BtnBarOptions.Name = "BtnBarOptions"
        Me.BtnBarOptions.Size = New System.Drawing.Size(209, 119)
        Me.BtnBarOptions.SmallImageList = Me.imagelist1
        Me.BtnBarOptions.TabIndex = 1
        Me.BtnBarOptions.Text = "ButtonBar1"
        Me.BtnBarOptions.VisualStyle = Janus.Windows.ButtonBar.VisualStyle.Office2003
        '
        'CldMesTarea
        '
        Me.CldMesTarea.AutoSize = False
        Me.CldMesTarea.FirstDayOfWeek = Janus.Windows.Schedule.CalendarDayOfWeek.Monday
        Me.CldMesTarea.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CldMesTarea.Location = New System.Drawing.Point(6, 20)
        Me.CldMesTarea.Name = "CldMesTarea"
        Me.CldMesTarea.Schedule = Me.SchdTareas
        Me.CldMesTarea.SelectionStyle = Janus.Windows.Schedule.CalendarSelectionStyle.MultipleWeeks
        Me.CldMesTarea.Size = New System.Drawing.Size(209, 156)
        Me.CldMesTarea.TabIndex = 0
        Me.CldMesTarea.TodayRectColor = System.Drawing.Color.Blue
        Me.CldMesTarea.VisualStyle = Janus.Windows.Schedule.VisualStyle.Office2003
        Me.CldMesTarea.WeekNumbers = True
        '
        'frmIrAFecha
        '
        Me.FrmIrAFecha.Controls.Add(Me.BtnIrAFecha)
        Me.FrmIrAFecha.Controls.Add(Me.ClbIrAFecha)
        Me.FrmIrAFecha.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmIrAFecha.Location = New System.Drawing.Point(0, 0)
        Me.FrmIrAFecha.Name = "FrmIrAFecha"
        Me.FrmIrAFecha.Size = New System.Drawing.Size(227, 57)
        Me.FrmIrAFecha.TabIndex = 0
        Me.FrmIrAFecha.TabStop = False
        Me.FrmIrAFecha.Text = "Ir a fecha"
        '
        'BtnIrAFecha
        '
        Me.BtnIrAFecha.ImageIndex = 13
        Me.BtnIrAFecha.ImageList = Me.imagelist1
        Me.BtnIrAFecha.Location = New System.Drawing.Point(145, 18)
        Me.BtnIrAFecha.Name = "BtnIrAFecha"
        Me.BtnIrAFecha.Size = New System.Drawing.Size(76, 23)
        Me.BtnIrAFecha.TabIndex = 1
        Me.BtnIrAFecha.Text = "&IR"
        '
        'ClbIrAFecha
        '
        Me.ClbIrAFecha.DisabledBackColor = System.Drawing.Color.White
        Me.ClbIrAFecha.Location = New System.Drawing.Point(6, 20)
        Me.ClbIrAFecha.Name = "ClbIrAFecha"
        Me.ClbIrAFecha.Size = New System.Drawing.Size(125, 21)
        Me.ClbIrAFecha.TabIndex = 0
        '
        'UI_PnlTareas
        '
        Me.UIPnlTareas.Cursor = System.Windows.Forms.Cursors.Default
        Me.UIPnlTareas.ImageIndex = 12
        Me.UIPnlTareas.InnerContainer = Me.UIPnlTareasContainer
        Me.UIPnlTareas.Location = New System.Drawing.Point(4, 0)
        Me.UIPnlTareas.Name = "UIPnlTareas"
        Me.UIPnlTareas.Size = New System.Drawing.Size(229, 442)
        Me.UIPnlTareas.TabIndex = 4
        Me.UIPnlTareas.Text = "Información Rápida Solicitud"
        '
        'UIPnlTareasContainer
        '
        Me.UIPnlTareasContainer.Controls.Add(Me.FrmSolicitud)
        Me.UIPnlTareasContainer.Location = New System.Drawing.Point(1, 24)
        Me.UIPnlTareasContainer.Name = "UIPnlTareasContainer"
        Me.UIPnlTareasContainer.Size = New System.Drawing.Size(227, 418)
        Me.UIPnlTareasContainer.TabIndex = 0
        '
        'frmSolicitud
        '
        Me.FrmSolicitud.Controls.Add(Me.TxtTexto)
        Me.FrmSolicitud.Controls.Add(Me.LblTexto)
        Me.FrmSolicitud.Controls.Add(Me.TxtRecurso)
        Me.FrmSolicitud.Controls.Add(Me.LblRecursoInfo)
        Me.FrmSolicitud.Controls.Add(Me.TxtEmpresa)
        Me.FrmSolicitud.Controls.Add(Me.LblCuenta)
        Me.FrmSolicitud.Controls.Add(Me.TxtOperario)
        Me.FrmSolicitud.Controls.Add(Me.TxtFecha)
        Me.FrmSolicitud.Controls.Add(Me.TxtSituacionActividad)
        Me.FrmSolicitud.Controls.Add(Me.TxtTipoActividad)
        Me.FrmSolicitud.Controls.Add(Me.LblIDVendedor)
        Me.FrmSolicitud.Controls.Add(Me.LblFecha)
        Me.FrmSolicitud.Controls.Add(Me.LblSituacionActividad)
        Me.FrmSolicitud.Controls.Add(Me.LblTipoActividad)
        Me.FrmSolicitud.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmSolicitud.Location = New System.Drawing.Point(0, 0)
        Me.FrmSolicitud.Name = "FrmSolicitud"
        Me.FrmSolicitud.Size = New System.Drawing.Size(227, 418)
        Me.FrmSolicitud.TabIndex = 0
        Me.FrmSolicitud.TabStop = False
        Me.FrmSolicitud.Text = "Datos Solicitud"
        '
        'TxtTexto
        '
        Me.TxtTexto.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTexto.Location = New System.Drawing.Point(6, 375)
        Me.TxtTexto.Multiline = True
        Me.TxtTexto.Name = "TxtTexto"
        Me.TxtTexto.ReadOnly = True
        Me.TxtTexto.Size = New System.Drawing.Size(215, 40)
        Me.TxtTexto.TabIndex = 11
        '
        'LblTexto
        '
        Me.LblTexto.Location = New System.Drawing.Point(3, 356)
        Me.LblTexto.Name = "LblTexto"
        Me.LblTexto.Size = New System.Drawing.Size(73, 13)
        Me.LblTexto.TabIndex = 10
        Me.LblTexto.Text = "Descripción"
        '
        'TxtRecurso
        '
        Me.TxtRecurso.DisabledBackColor = System.Drawing.Color.White
        Me.TxtRecurso.Location = New System.Drawing.Point(5, 323)
        Me.TxtRecurso.Name = "TxtRecurso"
        Me.TxtRecurso.ReadOnly = True
        Me.TxtRecurso.Size = New System.Drawing.Size(216, 21)
        Me.TxtRecurso.TabIndex = 9
        '
        'LblRecursoInfo
        '
        Me.LblRecursoInfo.Location = New System.Drawing.Point(3, 307)
        Me.LblRecursoInfo.Name = "LblRecursoInfo"
        Me.LblRecursoInfo.Size = New System.Drawing.Size(53, 13)
        Me.LblRecursoInfo.TabIndex = 8
        Me.LblRecursoInfo.Text = "Recurso"
        '
        'TxtEmpresa
        '
        Me.TxtEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.TxtEmpresa.Location = New System.Drawing.Point(6, 263)
        Me.TxtEmpresa.Name = "TxtEmpresa"
        Me.TxtEmpresa.ReadOnly = True
        Me.TxtEmpresa.Size = New System.Drawing.Size(216, 21)
        Me.TxtEmpresa.TabIndex = 7
        '
        'LblCuenta
        '
        Me.LblCuenta.Location = New System.Drawing.Point(3, 247)
        Me.LblCuenta.Name = "LblCuenta"
        Me.LblCuenta.Size = New System.Drawing.Size(48, 13)
        Me.LblCuenta.TabIndex = 6
        Me.LblCuenta.Text = "Cuenta"
        '
        'TxtOperario
        '
        Me.TxtOperario.DisabledBackColor = System.Drawing.Color.White
        Me.TxtOperario.Location = New System.Drawing.Point(6, 203)
        Me.TxtOperario.Name = "TxtOperario"
        Me.TxtOperario.ReadOnly = True
        Me.TxtOperario.Size = New System.Drawing.Size(216, 21)
        Me.TxtOperario.TabIndex = 5
        '
        'TxtFecha
        '
        Me.TxtFecha.DisabledBackColor = System.Drawing.Color.White
        Me.TxtFecha.Location = New System.Drawing.Point(6, 151)
        Me.TxtFecha.Name = "TxtFecha"
        Me.TxtFecha.ReadOnly = True
        Me.TxtFecha.Size = New System.Drawing.Size(215, 21)
        Me.TxtFecha.TabIndex = 4
        '
        'TxtSituacionActividad
        '
        Me.TxtSituacionActividad.DisabledBackColor = System.Drawing.Color.White
        Me.TxtSituacionActividad.Location = New System.Drawing.Point(6, 93)
        Me.TxtSituacionActividad.Name = "TxtSituacionActividad"
        Me.TxtSituacionActividad.ReadOnly = True
        Me.TxtSituacionActividad.Size = New System.Drawing.Size(216, 21)
        Me.TxtSituacionActividad.TabIndex = 2
        '
        'TxtTipoActividad
        '
        Me.TxtTipoActividad.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTipoActividad.Location = New System.Drawing.Point(6, 34)
        Me.TxtTipoActividad.Name = "TxtTipoActividad"
        Me.TxtTipoActividad.ReadOnly = True
        Me.TxtTipoActividad.Size = New System.Drawing.Size(216, 21)
        Me.TxtTipoActividad.TabIndex = 1
        '
        'LblIDVendedor
        '
        Me.LblIDVendedor.Location = New System.Drawing.Point(3, 187)
        Me.LblIDVendedor.Name = "LblIDVendedor"
        Me.LblIDVendedor.Size = New System.Drawing.Size(66, 13)
        Me.LblIDVendedor.TabIndex = 4
        Me.LblIDVendedor.Text = "Solicitante"
        '
        'LblFecha
        '
        Me.LblFecha.Location = New System.Drawing.Point(3, 135)
        Me.LblFecha.Name = "LblFecha"
        Me.LblFecha.Size = New System.Drawing.Size(40, 13)
        Me.LblFecha.TabIndex = 3
        Me.LblFecha.Text = "Fecha"
        '
        'LblSituacionActividad
        '
        Me.LblSituacionActividad.Location = New System.Drawing.Point(3, 74)
        Me.LblSituacionActividad.Name = "LblSituacionActividad"
        Me.LblSituacionActividad.Size = New System.Drawing.Size(115, 13)
        Me.LblSituacionActividad.TabIndex = 1
        Me.LblSituacionActividad.Text = "Situación Actividad"
        '
        'LblTipoActividad
        '
        Me.LblTipoActividad.Location = New System.Drawing.Point(6, 18)
        Me.LblTipoActividad.Name = "LblTipoActividad"
        Me.LblTipoActividad.Size = New System.Drawing.Size(87, 13)
        Me.LblTipoActividad.TabIndex = 0
        Me.LblTipoActividad.Text = "Tipo Actividad"
        '
        'ctxCalendario
        '
        Me.CtxCalendario.CommandManager = Me.UiCommandManager1
        Me.CtxCalendario.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.AltaRecurso1, Me.VerVendedor1, Me.BorrarRecurso1, Me.Separator2, Me.OpcionesCalendario1, Me.InformacionRapida1, Me.Separator3, Me.VerDia1, Me.VerSemanaLaboral1, Me.VerSemana1, Me.VerMes1})
        Me.CtxCalendario.Key = "CtxCalendario"
        '
        'AltaRecurso1
        '
        Me.AltaRecurso1.Key = "AltaRecurso"
        Me.AltaRecurso1.Name = "AltaRecurso1"
        '
        'VerVendedor1
        '
        Me.VerVendedor1.Key = "ModificarRecurso"
        Me.VerVendedor1.Name = "VerVendedor1"
        Me.VerVendedor1.Text = "Modificar Recurso"
        '
        'BorrarRecurso1
        '
        Me.BorrarRecurso1.Key = "BorrarRecurso"
        Me.BorrarRecurso1.Name = "BorrarRecurso1"
        '
        'Separator2
        '
        Me.Separator2.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator2.Key = "Separator"
        Me.Separator2.Name = "Separator2"
        '
        'OpcionesCalendario1
        '
        Me.OpcionesCalendario1.Key = "OpcionesCalendario"
        Me.OpcionesCalendario1.Name = "OpcionesCalendario1"
        '
        'InformacionRapida1
        '
        Me.InformacionRapida1.Key = "InformacionRapida"
        Me.InformacionRapida1.Name = "InformacionRapida1"
        '
        'Separator3
        '
        Me.Separator3.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator3.Key = "Separator"
        Me.Separator3.Name = "Separator3"
        '
        'VerDia1
        '
        Me.VerDia1.Key = "VerDia"
        Me.VerDia1.Name = "VerDia1"
        '
        'VerSemanaLaboral1
        '
        Me.VerSemanaLaboral1.Key = "VerSemanaLaboral"
        Me.VerSemanaLaboral1.Name = "VerSemanaLaboral1"
        '
        'VerSemana1
        '
        Me.VerSemana1.Key = "VerSemana"
        Me.VerSemana1.Name = "VerSemana1"
        '
        'VerMes1
        '
        Me.VerMes1.Key = "VerMes"
        Me.VerMes1.Name = "VerMes1"
        '
        'ModificarRecurso
        '
        Me.ModificarRecurso.Icon = CType(resources.GetObject("ModificarRecurso.Icon"), System.Drawing.Icon)
        Me.ModificarRecurso.Key = "ModificarRecurso"
        Me.ModificarRecurso.Name = "ModificarRecurso"
        Me.ModificarRecurso.Text = "Modificar Recurso"
        '
        'OpcionesCalendario
        '
        Me.OpcionesCalendario.Key = "OpcionesCalendario"
        Me.OpcionesCalendario.Name = "OpcionesCalendario"
        Me.OpcionesCalendario.Text = "Opciones Calendario"
        '
        'InformacionRapida
        '
        Me.InformacionRapida.Key = "InformacionRapida"
        Me.InformacionRapida.Name = "InformacionRapida"
        Me.InformacionRapida.Text = "Ver Información Rápida Recurso"
        '
        'VerDia
        '
        Me.VerDia.Key = "VerDia"
        Me.VerDia.Name = "VerDia"
        Me.VerDia.Text = "Ver por Día"
        '
        'VerSemanaLaboral
        '
        Me.VerSemanaLaboral.Key = "VerSemanaLaboral"
        Me.VerSemanaLaboral.Name = "VerSemanaLaboral"
        Me.VerSemanaLaboral.Text = "Ver por Semana Laboral"
        '
        'VerSemana
        '
        Me.VerSemana.Key = "VerSemana"
        Me.VerSemana.Name = "VerSemana"
        Me.VerSemana.Text = "Ver por Semana"
        '
        'VerMes
        '
        Me.VerMes.Key = "VerMes"
        Me.VerMes.Name = "VerMes"
        Me.VerMes.Text = "Ver por Mes"
        '
        'AltaRecurso
        '
        Me.AltaRecurso.Icon = CType(resources.GetObject("AltaRecurso.Icon"), System.Drawing.Icon)
        Me.AltaRecurso.Key = "AltaRecurso"
        Me.AltaRecurso.Name = "AltaRecurso"
        Me.AltaRecurso.Text = "Solicitar Recurso"
        '
        'BorrarRecurso
        '
        Me.BorrarRecurso.Icon = CType(resources.GetObject("BorrarRecurso.Icon"), System.Drawing.Icon)
        Me.BorrarRecurso.Key = "BorrarRecurso"
        Me.BorrarRecurso.Name = "BorrarRecurso"
        Me.BorrarRecurso.Text = "Eliminar Recurso"
        '
        'CIGestionRecursos
        '
        Me.ClientSize = New System.Drawing.Size(732, 543)
        Me.Controls.Add(Me.UIPnlPrincipal)
        Me.Name = "CIGestionRecursos"
        Me.Controls.SetChildIndex(Me.UIPnlPrincipal, 0)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.FraCriterios.ResumeLayout(False)
        Me.FraCriterios.PerformLayout()
        CType(Me.SchdTareas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UIPnlCalendario, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UIPnlPrincipal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UIPnlPrincipal.ResumeLayout(False)
        CType(Me.uiPanelOpciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanelOpciones.ResumeLayout(False)
        Me.activeControl.ResumeLayout(False)
        Me.FrmOpciones.ResumeLayout(False)
        CType(Me.BtnBarOptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CldMesTarea, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmIrAFecha.ResumeLayout(False)
        Me.FrmIrAFecha.PerformLayout()
        CType(Me.UIPnlTareas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UIPnlTareas.ResumeLayout(False)
        Me.UIPnlTareasContainer.ResumeLayout(False)
        Me.FrmSolicitud.ResumeLayout(False)
        Me.FrmSolicitud.PerformLayout()
        CType(Me.CtxCalendario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

#Region " Declaraciones "

    Protected WithEvents FraCriterios As Cyrinex.Expertis.Engine.UI.Frame
    Protected WithEvents SchdTareas As Janus.Windows.Schedule.Schedule
    Protected WithEvents UIPnlCalendario As Janus.Windows.UI.Dock.UIPanelManager
    Protected WithEvents UIPnlPrincipal As Janus.Windows.UI.Dock.UIPanelGroup
    Protected WithEvents uiPanelOpciones As Janus.Windows.UI.Dock.UIPanel
    Protected activeControl As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Protected WithEvents imagelist1 As System.Windows.Forms.ImageList
    Protected WithEvents FrmIrAFecha As Cyrinex.Expertis.Engine.UI.Frame
    Protected WithEvents FrmOpciones As Cyrinex.Expertis.Engine.UI.Frame
    Protected WithEvents BtnBarOptions As Janus.Windows.ButtonBar.ButtonBar
    Protected WithEvents CldMesTarea As Janus.Windows.Schedule.Calendar
    Protected WithEvents BtnIrAFecha As Cyrinex.Expertis.Engine.UI.Button
    Protected WithEvents ClbIrAFecha As Cyrinex.Expertis.Engine.UI.CalendarBox
    Protected WithEvents LblRecurso As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents AdvRecurso As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents ModificarRecurso As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents OpcionesCalendario As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents InformacionRapida As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents VerDia As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents VerSemanaLaboral As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents VerSemana As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents VerMes As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents CtxCalendario As Janus.Windows.UI.CommandBars.UIContextMenu
    Protected WithEvents VerRecurso1 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents Separator2 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents OpcionesCalendario1 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents InformacionRapida1 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents Separator3 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents VerDia1 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents VerSemanaLaboral1 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents VerSemana1 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents VerMes1 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents UIPnlTareas As Janus.Windows.UI.Dock.UIPanel
    Protected WithEvents UIPnlTareasContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Protected WithEvents FrmSolicitud As Cyrinex.Expertis.Engine.UI.Frame
    Protected WithEvents TxtSituacionActividad As Cyrinex.Expertis.Engine.UI.TextBox
    Protected WithEvents TxtTipoActividad As Cyrinex.Expertis.Engine.UI.TextBox
    Protected WithEvents LblIDVendedor As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents LblFecha As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents LblSituacionActividad As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents LblTipoActividad As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents TxtOperario As Cyrinex.Expertis.Engine.UI.TextBox
    Protected WithEvents TxtFecha As Cyrinex.Expertis.Engine.UI.TextBox
    Protected WithEvents TxtRecurso As Cyrinex.Expertis.Engine.UI.TextBox
    Protected WithEvents LblRecursoInfo As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents TxtEmpresa As Cyrinex.Expertis.Engine.UI.TextBox
    Protected WithEvents LblCuenta As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents AltaRecurso As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents AltaRecurso1 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents ULblDescRecurso As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Protected WithEvents VerVendedor1 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents BorrarRecurso As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents BorrarRecurso1 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents TxtTexto As Cyrinex.Expertis.Engine.UI.TextBox
    Protected WithEvents LblTexto As Cyrinex.Expertis.Engine.UI.Label

#End Region

End Class
