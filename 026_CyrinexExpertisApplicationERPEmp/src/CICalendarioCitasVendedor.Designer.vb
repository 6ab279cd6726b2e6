<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CICalendarioCitasVendedor
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GrpPeriodos As Janus.Windows.ButtonBar.ButtonBarGroup = New Janus.Windows.ButtonBar.ButtonBarGroup
        Dim PorDia As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem
        Dim PorSemanaLab As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem
        Dim PorSemana As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem
        Dim PorMes As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CICalendarioCitasVendedor))
        Me.FraCriterios = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ClbFechaCita = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaCita = New Cyrinex.Expertis.Engine.UI.Label
        Me.SchdTareas = New Janus.Windows.Schedule.Schedule
        Me.UIPnlCalendario = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.imagelist1 = New System.Windows.Forms.ImageList(Me.components)
        Me.UIPnlPrincipal = New Janus.Windows.UI.Dock.UIPanelGroup
        Me.uiPanelOpciones = New Janus.Windows.UI.Dock.UIPanel
        Me.UIPnlFechasContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.FrmOpciones = New Cyrinex.Expertis.Engine.UI.Frame
        Me.BtnBarOptions = New Janus.Windows.ButtonBar.ButtonBar
        Me.CldMesTarea = New Janus.Windows.Schedule.Calendar
        Me.UIPnlTareas = New Janus.Windows.UI.Dock.UIPanel
        Me.UIPnlTareasContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.FrmTarea = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtCampaña = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblCampaña = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtProducto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblProducto = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtEmpresa = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtOperario = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TxtFecha = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TxtSituacionActividad = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TxtTipoActividad = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblIDOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFecha = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblSituacionActividad = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblTipoActividad = New Cyrinex.Expertis.Engine.UI.Label
        Me.CtxCalendario = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.AltaCita1 = New Janus.Windows.UI.CommandBars.UICommand("AltaCita")
        Me.Separator4 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.VerVendedor1 = New Janus.Windows.UI.CommandBars.UICommand("VerVendedor")
        Me.Separator2 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.OpcionesCalendario1 = New Janus.Windows.UI.CommandBars.UICommand("OpcionesCalendario")
        Me.InformacionRapida1 = New Janus.Windows.UI.CommandBars.UICommand("InformacionRapida")
        Me.Separator3 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.VerDia1 = New Janus.Windows.UI.CommandBars.UICommand("VerDia")
        Me.VerSemanaLaboral1 = New Janus.Windows.UI.CommandBars.UICommand("VerSemanaLaboral")
        Me.VerSemana1 = New Janus.Windows.UI.CommandBars.UICommand("VerSemana")
        Me.VerMes1 = New Janus.Windows.UI.CommandBars.UICommand("VerMes")
        Me.VerVendedor = New Janus.Windows.UI.CommandBars.UICommand("VerVendedor")
        Me.OpcionesCalendario = New Janus.Windows.UI.CommandBars.UICommand("OpcionesCalendario")
        Me.InformacionRapida = New Janus.Windows.UI.CommandBars.UICommand("InformacionRapida")
        Me.VerDia = New Janus.Windows.UI.CommandBars.UICommand("VerDia")
        Me.VerSemanaLaboral = New Janus.Windows.UI.CommandBars.UICommand("VerSemanaLaboral")
        Me.VerSemana = New Janus.Windows.UI.CommandBars.UICommand("VerSemana")
        Me.VerMes = New Janus.Windows.UI.CommandBars.UICommand("VerMes")
        Me.AltaCita = New Janus.Windows.UI.CommandBars.UICommand("AltaCita")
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
        Me.UIPnlFechasContainer.SuspendLayout()
        Me.FrmOpciones.SuspendLayout()
        CType(Me.BtnBarOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CldMesTarea, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UIPnlTareas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UIPnlTareas.SuspendLayout()
        Me.UIPnlTareasContainer.SuspendLayout()
        Me.FrmTarea.SuspendLayout()
        CType(Me.CtxCalendario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.VerVendedor, Me.OpcionesCalendario, Me.InformacionRapida, Me.VerDia, Me.VerSemanaLaboral, Me.VerSemana, Me.VerMes, Me.AltaCita})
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
        Me.FraCriterios.Controls.Add(Me.ClbFechaCita)
        Me.FraCriterios.Controls.Add(Me.LblFechaCita)
        Me.FraCriterios.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraCriterios.Location = New System.Drawing.Point(0, 382)
        Me.FraCriterios.Name = "FraCriterios"
        Me.FraCriterios.Size = New System.Drawing.Size(485, 67)
        Me.FraCriterios.TabIndex = 0
        Me.FraCriterios.TabStop = False
        Me.FraCriterios.Text = "Criterios de Seleccción"
        '
        'ClbFechaCita
        '
        Me.ClbFechaCita.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaCita.Location = New System.Drawing.Point(65, 29)
        Me.ClbFechaCita.Name = "ClbFechaCita"
        Me.ClbFechaCita.Size = New System.Drawing.Size(141, 21)
        Me.ClbFechaCita.TabIndex = 17
        '
        'LblFechaCita
        '
        Me.LblFechaCita.Location = New System.Drawing.Point(11, 31)
        Me.LblFechaCita.Name = "LblFechaCita"
        Me.LblFechaCita.Size = New System.Drawing.Size(40, 13)
        Me.LblFechaCita.TabIndex = 16
        Me.LblFechaCita.Text = "Fecha"
        '
        'SchdTareas
        '
        Me.SchdTareas.AllowAppointmentDrag = CType(0, Janus.Windows.Schedule.AllowAppointmentDrag)
        Me.SchdTareas.AllowDayResize = False
        Me.SchdTareas.AllowDelete = False
        Me.SchdTareas.AllowEdit = False
        Me.UiCommandManager1.SetContextMenu(Me.SchdTareas, Me.CtxCalendario)
        Me.SchdTareas.DayNavigationButtons = True
        Me.SchdTareas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SchdTareas.FirstDayOfWeek = Janus.Windows.Schedule.ScheduleDayOfWeek.Monday
        Me.SchdTareas.FirstVisibleTime = System.TimeSpan.Parse("00:00:00")
        Me.SchdTareas.HideSelection = CType(0, Janus.Windows.Schedule.HideSelection)
        Me.SchdTareas.HighlightCurrentTime = CType(2, Janus.Windows.Schedule.TriState)
        Me.SchdTareas.Location = New System.Drawing.Point(0, 0)
        Me.SchdTareas.Name = "SchdTareas"
        Me.SchdTareas.ShowTimeHintOnAppointments = CType(2, Janus.Windows.Schedule.TimeHintOnAppointments)
        Me.SchdTareas.Size = New System.Drawing.Size(485, 382)
        Me.SchdTareas.TabIndex = 1
        Me.SchdTareas.TimeFormat = CType(1, Janus.Windows.Schedule.TimeFormat)
        Me.SchdTareas.VerticalScrollPosition = 0
        Me.SchdTareas.VisualStyle = CType(2, Janus.Windows.Schedule.VisualStyle)
        Me.SchdTareas.WorkEndTime = System.TimeSpan.Parse("20:00:00")
        Me.SchdTareas.WorkingHourBackgroundStyle.BackColor = System.Drawing.Color.LemonChiffon
        Me.SchdTareas.WorkStartTime = System.TimeSpan.Parse("07:00:00")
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
        'Design Time Panel Info:
        '
        Me.UIPnlCalendario.BeginPanelInfo()
        Me.UIPnlCalendario.AddDockPanelInfo(New System.Guid("bd56f26d-5eb3-45b6-ac1e-0f50b0d06057"), CType(Janus.Windows.UI.Dock.PanelGroupStyle.Tab, Janus.Windows.UI.Dock.PanelGroupStyle), CType(Janus.Windows.UI.Dock.PanelDockStyle.Right, Janus.Windows.UI.Dock.PanelDockStyle), True, New System.Drawing.Size(233, 480), True)
        Me.UIPnlCalendario.AddDockPanelInfo(New System.Guid("2c3ea916-ad5d-4d84-9053-ec4e6b29fa4f"), New System.Guid("bd56f26d-5eb3-45b6-ac1e-0f50b0d06057"), -1, True)
        Me.UIPnlCalendario.AddDockPanelInfo(New System.Guid("065adc15-a323-4835-b39a-67b81e1c949a"), New System.Guid("bd56f26d-5eb3-45b6-ac1e-0f50b0d06057"), -1, True)
        Me.UIPnlCalendario.AddFloatingPanelInfo(New System.Guid("bd56f26d-5eb3-45b6-ac1e-0f50b0d06057"), CType(Janus.Windows.UI.Dock.PanelGroupStyle.Tab, Janus.Windows.UI.Dock.PanelGroupStyle), True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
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
        Me.UIPnlPrincipal.AutoHideButtonVisible = CType(2, Janus.Windows.UI.InheritableBoolean)
        Me.UIPnlPrincipal.CloseButtonVisible = CType(2, Janus.Windows.UI.InheritableBoolean)
        Me.UIPnlPrincipal.Cursor = System.Windows.Forms.Cursors.Default
        Me.UIPnlPrincipal.GroupStyle = Janus.Windows.UI.Dock.PanelGroupStyle.Tab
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
        Me.uiPanelOpciones.InnerContainer = Me.UIPnlFechasContainer
        Me.uiPanelOpciones.Location = New System.Drawing.Point(4, 0)
        Me.uiPanelOpciones.Name = "uiPanelOpciones"
        Me.uiPanelOpciones.Size = New System.Drawing.Size(229, 442)
        Me.uiPanelOpciones.TabIndex = 4
        Me.uiPanelOpciones.Text = "Opciones Calendario"
        '
        'UIPnlFechasContainer
        '
        Me.UIPnlFechasContainer.Controls.Add(Me.FrmOpciones)
        Me.UIPnlFechasContainer.Location = New System.Drawing.Point(1, 24)
        Me.UIPnlFechasContainer.Name = "activeControl"
        Me.UIPnlFechasContainer.Size = New System.Drawing.Size(227, 418)
        Me.UIPnlFechasContainer.TabIndex = 0
        '
        'FrmOpciones
        '
        Me.FrmOpciones.Controls.Add(Me.BtnBarOptions)
        Me.FrmOpciones.Controls.Add(Me.CldMesTarea)
        Me.FrmOpciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmOpciones.Location = New System.Drawing.Point(0, 0)
        Me.FrmOpciones.Name = "FrmOpciones"
        Me.FrmOpciones.Size = New System.Drawing.Size(227, 418)
        Me.FrmOpciones.TabIndex = 2
        Me.FrmOpciones.TabStop = False
        Me.FrmOpciones.Text = "Cambiar Fecha / Vista"
        '
        'BtnBarOptions
        '
        Me.BtnBarOptions.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        PorDia.Key = "PorDia"
        PorDia.SmallImageIndex = 5
        PorDia.StateStyles.FormatStyle.FontSize = 10.0!
        PorDia.StateStyles.FormatStyle.ForeColor = System.Drawing.Color.Red
        PorDia.Text = "Por Día"
        PorSemanaLab.Key = "PorSemanaLab"
        PorSemanaLab.SmallImageIndex = 6
        PorSemanaLab.StateStyles.FormatStyle.FontSize = 10.0!
        PorSemanaLab.StateStyles.FormatStyle.ForeColor = System.Drawing.Color.Black
        PorSemanaLab.Text = "Por Semana Laboral"
        PorSemana.Key = "PorSemana"
        PorSemana.SmallImageIndex = 7
        PorSemana.StateStyles.FormatStyle.FontSize = 10.0!
        PorSemana.Text = "Por Semana"
        PorMes.Key = "PorMes"
        PorMes.SmallImageIndex = 8
        PorMes.StateStyles.FormatStyle.FontSize = 10.0!
        PorMes.Text = "Por Mes"
        GrpPeriodos.Items.AddRange(New Janus.Windows.ButtonBar.ButtonBarItem() {PorDia, PorSemanaLab, PorSemana, PorMes})
        GrpPeriodos.Key = "GrpPeriodos"
        GrpPeriodos.StateStyles.FormatStyle.FontBold = CType(2, Janus.Windows.ButtonBar.TriState)
        GrpPeriodos.Text = "Ver Calendario Por..."
        GrpPeriodos.TextAlignment = CType(0, Janus.Windows.ButtonBar.Alignment)
        GrpPeriodos.View = CType(0, Janus.Windows.ButtonBar.ButtonBarView)
        Me.BtnBarOptions.Groups.AddRange(New Janus.Windows.ButtonBar.ButtonBarGroup() {GrpPeriodos})
        Me.BtnBarOptions.Location = New System.Drawing.Point(6, 193)
        Me.BtnBarOptions.Name = "BtnBarOptions"
        Me.BtnBarOptions.Size = New System.Drawing.Size(209, 119)
        Me.BtnBarOptions.SmallImageList = Me.imagelist1
        Me.BtnBarOptions.TabIndex = 1
        Me.BtnBarOptions.Text = "ButtonBar1"
        Me.BtnBarOptions.VisualStyle = CType(2, Janus.Windows.ButtonBar.VisualStyle)
        '
        'CldMesTarea
        '
        Me.CldMesTarea.AutoSize = False
        Me.CldMesTarea.FirstDayOfWeek = CType(1, Janus.Windows.Schedule.CalendarDayOfWeek)
        Me.CldMesTarea.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CldMesTarea.Location = New System.Drawing.Point(6, 20)
        Me.CldMesTarea.Name = "CldMesTarea"
        Me.CldMesTarea.Schedule = Me.SchdTareas
        Me.CldMesTarea.SelectionStyle = CType(3, Janus.Windows.Schedule.CalendarSelectionStyle)
        Me.CldMesTarea.Size = New System.Drawing.Size(209, 156)
        Me.CldMesTarea.TabIndex = 0
        Me.CldMesTarea.TodayRectColor = System.Drawing.Color.Blue
        Me.CldMesTarea.VisualStyle = CType(2, Janus.Windows.Schedule.VisualStyle)
        Me.CldMesTarea.WeekNumbers = True
        '
        'UIPnlTareas
        '
        Me.UIPnlTareas.Cursor = System.Windows.Forms.Cursors.Default
        Me.UIPnlTareas.ImageIndex = 12
        Me.UIPnlTareas.InnerContainer = Me.UIPnlTareasContainer
        Me.UIPnlTareas.Location = New System.Drawing.Point(4, 0)
        Me.UIPnlTareas.Name = "UIPnlTareas"
        Me.UIPnlTareas.Size = New System.Drawing.Size(229, 442)
        Me.UIPnlTareas.TabIndex = 4
        Me.UIPnlTareas.Text = "Información Rápida Actividad"
        '
        'UIPnlTareasContainer
        '
        Me.UIPnlTareasContainer.Controls.Add(Me.FrmTarea)
        Me.UIPnlTareasContainer.Location = New System.Drawing.Point(1, 24)
        Me.UIPnlTareasContainer.Name = "UIPnlTareasContainer"
        Me.UIPnlTareasContainer.Size = New System.Drawing.Size(227, 418)
        Me.UIPnlTareasContainer.TabIndex = 0
        '
        'FrmTarea
        '
        Me.FrmTarea.Controls.Add(Me.TxtCampaña)
        Me.FrmTarea.Controls.Add(Me.LblCampaña)
        Me.FrmTarea.Controls.Add(Me.TxtProducto)
        Me.FrmTarea.Controls.Add(Me.LblProducto)
        Me.FrmTarea.Controls.Add(Me.TxtEmpresa)
        Me.FrmTarea.Controls.Add(Me.LblEmpresa)
        Me.FrmTarea.Controls.Add(Me.TxtOperario)
        Me.FrmTarea.Controls.Add(Me.TxtFecha)
        Me.FrmTarea.Controls.Add(Me.TxtSituacionActividad)
        Me.FrmTarea.Controls.Add(Me.TxtTipoActividad)
        Me.FrmTarea.Controls.Add(Me.LblIDOperario)
        Me.FrmTarea.Controls.Add(Me.LblFecha)
        Me.FrmTarea.Controls.Add(Me.LblSituacionActividad)
        Me.FrmTarea.Controls.Add(Me.LblTipoActividad)
        Me.FrmTarea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmTarea.Location = New System.Drawing.Point(0, 0)
        Me.FrmTarea.Name = "FrmTarea"
        Me.FrmTarea.Size = New System.Drawing.Size(227, 418)
        Me.FrmTarea.TabIndex = 0
        Me.FrmTarea.TabStop = False
        Me.FrmTarea.Text = "Datos Tarea"
        '
        'TxtCampaña
        '
        Me.TxtCampaña.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCampaña.Location = New System.Drawing.Point(5, 385)
        Me.TxtCampaña.Name = "TxtCampaña"
        Me.TxtCampaña.ReadOnly = True
        Me.TxtCampaña.Size = New System.Drawing.Size(216, 21)
        Me.TxtCampaña.TabIndex = 11
        '
        'LblCampaña
        '
        Me.LblCampaña.Location = New System.Drawing.Point(3, 369)
        Me.LblCampaña.Name = "LblCampaña"
        Me.LblCampaña.Size = New System.Drawing.Size(62, 13)
        Me.LblCampaña.TabIndex = 10
        Me.LblCampaña.Text = "Campaña"
        '
        'TxtProducto
        '
        Me.TxtProducto.DisabledBackColor = System.Drawing.Color.White
        Me.TxtProducto.Location = New System.Drawing.Point(5, 323)
        Me.TxtProducto.Name = "TxtProducto"
        Me.TxtProducto.ReadOnly = True
        Me.TxtProducto.Size = New System.Drawing.Size(216, 21)
        Me.TxtProducto.TabIndex = 9
        '
        'LblProducto
        '
        Me.LblProducto.Location = New System.Drawing.Point(3, 307)
        Me.LblProducto.Name = "LblProducto"
        Me.LblProducto.Size = New System.Drawing.Size(57, 13)
        Me.LblProducto.TabIndex = 8
        Me.LblProducto.Text = "Producto"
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
        'LblEmpresa
        '
        Me.LblEmpresa.Location = New System.Drawing.Point(3, 247)
        Me.LblEmpresa.Name = "LblEmpresa"
        Me.LblEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.LblEmpresa.TabIndex = 6
        Me.LblEmpresa.Text = "Empresa"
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
        'LblIDOperario
        '
        Me.LblIDOperario.Location = New System.Drawing.Point(3, 187)
        Me.LblIDOperario.Name = "LblIDOperario"
        Me.LblIDOperario.Size = New System.Drawing.Size(57, 13)
        Me.LblIDOperario.TabIndex = 4
        Me.LblIDOperario.Text = "Operario"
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
        'CtxCalendario
        '
        Me.CtxCalendario.CommandManager = Me.UiCommandManager1
        Me.CtxCalendario.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.AltaCita1, Me.Separator4, Me.VerVendedor1, Me.Separator2, Me.OpcionesCalendario1, Me.InformacionRapida1, Me.Separator3, Me.VerDia1, Me.VerSemanaLaboral1, Me.VerSemana1, Me.VerMes1})
        Me.CtxCalendario.Key = "CtxCalendario"
        '
        'AltaCita1
        '
        Me.AltaCita1.Key = "AltaCita"
        Me.AltaCita1.Name = "AltaCita1"
        '
        'Separator4
        '
        Me.Separator4.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator4.Key = "Separator"
        Me.Separator4.Name = "Separator4"
        '
        'VerVendedor1
        '
        Me.VerVendedor1.Key = "VerVendedor"
        Me.VerVendedor1.Name = "VerVendedor1"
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
        'VerVendedor
        '
        Me.VerVendedor.Key = "VerVendedor"
        Me.VerVendedor.Name = "VerVendedor"
        Me.VerVendedor.Text = "Ver Vendedor"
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
        Me.InformacionRapida.Text = "Ver Información Rápida Actividad"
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
        'AltaCita
        '
        Me.AltaCita.Icon = CType(resources.GetObject("AltaCita.Icon"), System.Drawing.Icon)
        Me.AltaCita.Key = "AltaCita"
        Me.AltaCita.Name = "AltaCita"
        Me.AltaCita.Text = "Alta Nueva Cita"
        '
        'CICalendarioCitasVendedor
        '
        Me.ClientSize = New System.Drawing.Size(732, 543)
        Me.Controls.Add(Me.UIPnlPrincipal)
        Me.Name = "CICalendarioCitasVendedor"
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
        Me.UIPnlFechasContainer.ResumeLayout(False)
        Me.FrmOpciones.ResumeLayout(False)
        CType(Me.BtnBarOptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CldMesTarea, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UIPnlTareas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UIPnlTareas.ResumeLayout(False)
        Me.UIPnlTareasContainer.ResumeLayout(False)
        Me.FrmTarea.ResumeLayout(False)
        Me.FrmTarea.PerformLayout()
        CType(Me.CtxCalendario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FraCriterios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents SchdTareas As Janus.Windows.Schedule.Schedule
    Friend WithEvents UIPnlCalendario As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents UIPnlPrincipal As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents uiPanelOpciones As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents UIPnlFechasContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents imagelist1 As System.Windows.Forms.ImageList
    Friend WithEvents FrmOpciones As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents BtnBarOptions As Janus.Windows.ButtonBar.ButtonBar
    Friend WithEvents CldMesTarea As Janus.Windows.Schedule.Calendar
    Friend WithEvents LblFechaCita As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents VerVendedor As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents OpcionesCalendario As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents InformacionRapida As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents VerDia As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents VerSemanaLaboral As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents VerSemana As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents VerMes As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CtxCalendario As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents VerVendedor1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents OpcionesCalendario1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents InformacionRapida1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator3 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents VerDia1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents VerSemanaLaboral1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents VerSemana1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents VerMes1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UIPnlTareas As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents UIPnlTareasContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents FrmTarea As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents TxtSituacionActividad As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents TxtTipoActividad As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblIDOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblSituacionActividad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTipoActividad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtOperario As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents TxtFecha As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents TxtCampaña As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblCampaña As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtProducto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblProducto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtEmpresa As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaCita As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents AltaCita As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents AltaCita1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator4 As Janus.Windows.UI.CommandBars.UICommand

End Class
