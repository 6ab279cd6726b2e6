Partial Class JobManager
    Inherits Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents CmbUser As Engine.UI.ComboBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Frame2 As Engine.UI.Frame
    Friend WithEvents Frame3 As Engine.UI.Frame
    Friend WithEvents Frame4 As Engine.UI.Frame
    Friend WithEvents cldFEchaEjecucionMy As Engine.UI.CalendarBox
    Friend WithEvents Label1 As Engine.UI.Label
    Friend WithEvents Label2 As Engine.UI.Label
    Friend WithEvents cldFEchaEjecucionMm As Engine.UI.CalendarBox
    Friend WithEvents Label3 As Engine.UI.Label
    Friend WithEvents Label4 As Engine.UI.Label
    Friend WithEvents cldFechaCreacionMn As Engine.UI.CalendarBox
    Friend WithEvents cldFechaCreacionMy As Engine.UI.CalendarBox
    Friend WithEvents frmUser As Engine.UI.Frame
    Friend WithEvents rdbMyUser As Engine.UI.RadioButton
    Friend WithEvents rdbAllUser As Engine.UI.RadioButton
    Friend WithEvents rdbUser As Engine.UI.RadioButton
    Friend WithEvents rdbHighPriority As Engine.UI.RadioButton
    Friend WithEvents rdbNormalPriority As Engine.UI.RadioButton
    Friend WithEvents rdbLowPriority As Engine.UI.RadioButton
    Friend WithEvents rdbAllPriority As Engine.UI.RadioButton
    Friend WithEvents rdbPending As Engine.UI.RadioButton
    Friend WithEvents rdbFinished As Engine.UI.RadioButton
    Friend WithEvents rdbAll As Engine.UI.RadioButton
    Friend WithEvents rdbExecuting As Engine.UI.RadioButton

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim JanusLayoutReference3 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(JobManager))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.frmUser = New Engine.UI.Frame()
        Me.rdbUser = New Engine.UI.RadioButton()
        Me.rdbAllUser = New Engine.UI.RadioButton()
        Me.rdbMyUser = New Engine.UI.RadioButton()
        Me.Frame2 = New Engine.UI.Frame()
        Me.rdbExecuting = New Engine.UI.RadioButton()
        Me.rdbAll = New Engine.UI.RadioButton()
        Me.rdbFinished = New Engine.UI.RadioButton()
        Me.rdbPending = New Engine.UI.RadioButton()
        Me.Frame3 = New Engine.UI.Frame()
        Me.rdbAllPriority = New Engine.UI.RadioButton()
        Me.rdbLowPriority = New Engine.UI.RadioButton()
        Me.rdbNormalPriority = New Engine.UI.RadioButton()
        Me.rdbHighPriority = New Engine.UI.RadioButton()
        Me.Frame4 = New Engine.UI.Frame()
        Me.Label3 = New Engine.UI.Label()
        Me.Label4 = New Engine.UI.Label()
        Me.cldFechaCreacionMn = New Engine.UI.CalendarBox()
        Me.cldFechaCreacionMy = New Engine.UI.CalendarBox()
        Me.Label2 = New Engine.UI.Label()
        Me.Label1 = New Engine.UI.Label()
        Me.cldFEchaEjecucionMm = New Engine.UI.CalendarBox()
        Me.cldFEchaEjecucionMy = New Engine.UI.CalendarBox()
        Me.CmbUser = New Engine.UI.ComboBox()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.frmUser.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame4.SuspendLayout()
        CType(Me.CmbUser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.Frame4)
        Me.FilterPanel.Controls.Add(Me.Frame3)
        Me.FilterPanel.Controls.Add(Me.Frame2)
        Me.FilterPanel.Controls.Add(Me.frmUser)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 261)
        Me.FilterPanel.Size = New System.Drawing.Size(872, 120)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(872, 261)
        '
        'Grid
        '
        Me.Grid.ColumnAutoResize = True
        JanusLayoutReference3.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance"), Object)
        GridEXLayout1.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference3})
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.GridLines = Janus.Windows.GridEX.GridLines.Both
        Me.Grid.GroupRowVisualStyle = Janus.Windows.GridEX.GroupRowVisualStyle.Office2003
        Me.Grid.ImageSource = Janus.Windows.GridEX.ImageSource.ImageList
        Me.Grid.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.Grid.Size = New System.Drawing.Size(872, 261)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.Immediate
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(245, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(872, 381)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(872, 381)
        '
        'frmUser
        '
        Me.frmUser.Controls.Add(Me.CmbUser)
        Me.frmUser.Controls.Add(Me.rdbUser)
        Me.frmUser.Controls.Add(Me.rdbAllUser)
        Me.frmUser.Controls.Add(Me.rdbMyUser)
        Me.frmUser.Location = New System.Drawing.Point(8, 16)
        Me.frmUser.Name = "frmUser"
        Me.frmUser.Size = New System.Drawing.Size(224, 96)
        Me.frmUser.TabIndex = 0
        Me.frmUser.TabStop = False
        Me.frmUser.Text = "Usuario"
        '
        'rdbUser
        '
        Me.rdbUser.Location = New System.Drawing.Point(29, 67)
        Me.rdbUser.Name = "rdbUser"
        Me.rdbUser.Size = New System.Drawing.Size(19, 16)
        Me.rdbUser.TabIndex = 3
        '
        'rdbAllUser
        '
        Me.rdbAllUser.Checked = True
        Me.rdbAllUser.Location = New System.Drawing.Point(29, 41)
        Me.rdbAllUser.Name = "rdbAllUser"
        Me.rdbAllUser.Size = New System.Drawing.Size(163, 16)
        Me.rdbAllUser.TabIndex = 1
        Me.rdbAllUser.TabStop = True
        Me.rdbAllUser.Text = "Todas las Tareas"
        '
        'rdbMyUser
        '
        Me.rdbMyUser.Location = New System.Drawing.Point(29, 16)
        Me.rdbMyUser.Name = "rdbMyUser"
        Me.rdbMyUser.Size = New System.Drawing.Size(120, 16)
        Me.rdbMyUser.TabIndex = 0
        Me.rdbMyUser.Text = "Mis Tareas"
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me.rdbExecuting)
        Me.Frame2.Controls.Add(Me.rdbAll)
        Me.Frame2.Controls.Add(Me.rdbFinished)
        Me.Frame2.Controls.Add(Me.rdbPending)
        Me.Frame2.Location = New System.Drawing.Point(240, 16)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(120, 96)
        Me.Frame2.TabIndex = 1
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Ejecución"
        '
        'rdbExecuting
        '
        Me.rdbExecuting.Location = New System.Drawing.Point(16, 54)
        Me.rdbExecuting.Name = "rdbExecuting"
        Me.rdbExecuting.Size = New System.Drawing.Size(96, 16)
        Me.rdbExecuting.TabIndex = 3
        Me.rdbExecuting.Text = "En Ejecución"
        '
        'rdbAll
        '
        Me.rdbAll.Checked = True
        Me.rdbAll.Location = New System.Drawing.Point(16, 74)
        Me.rdbAll.Name = "rdbAll"
        Me.rdbAll.Size = New System.Drawing.Size(88, 16)
        Me.rdbAll.TabIndex = 2
        Me.rdbAll.TabStop = True
        Me.rdbAll.Text = "Todos"
        '
        'rdbFinished
        '
        Me.rdbFinished.Location = New System.Drawing.Point(16, 34)
        Me.rdbFinished.Name = "rdbFinished"
        Me.rdbFinished.Size = New System.Drawing.Size(88, 16)
        Me.rdbFinished.TabIndex = 1
        Me.rdbFinished.Text = "Finalizados"
        '
        'rdbPending
        '
        Me.rdbPending.Location = New System.Drawing.Point(16, 15)
        Me.rdbPending.Name = "rdbPending"
        Me.rdbPending.Size = New System.Drawing.Size(88, 16)
        Me.rdbPending.TabIndex = 0
        Me.rdbPending.Text = "Pendientes"
        '
        'Frame3
        '
        Me.Frame3.Controls.Add(Me.rdbAllPriority)
        Me.Frame3.Controls.Add(Me.rdbLowPriority)
        Me.Frame3.Controls.Add(Me.rdbNormalPriority)
        Me.Frame3.Controls.Add(Me.rdbHighPriority)
        Me.Frame3.Location = New System.Drawing.Point(367, 16)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(97, 96)
        Me.Frame3.TabIndex = 2
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Prioridad"
        '
        'rdbAllPriority
        '
        Me.rdbAllPriority.Checked = True
        Me.rdbAllPriority.Location = New System.Drawing.Point(25, 74)
        Me.rdbAllPriority.Name = "rdbAllPriority"
        Me.rdbAllPriority.Size = New System.Drawing.Size(64, 16)
        Me.rdbAllPriority.TabIndex = 3
        Me.rdbAllPriority.TabStop = True
        Me.rdbAllPriority.Text = "Todos"
        '
        'rdbLowPriority
        '
        Me.rdbLowPriority.Location = New System.Drawing.Point(25, 54)
        Me.rdbLowPriority.Name = "rdbLowPriority"
        Me.rdbLowPriority.Size = New System.Drawing.Size(96, 16)
        Me.rdbLowPriority.TabIndex = 2
        Me.rdbLowPriority.Text = "Baja"
        '
        'rdbNormalPriority
        '
        Me.rdbNormalPriority.Location = New System.Drawing.Point(25, 34)
        Me.rdbNormalPriority.Name = "rdbNormalPriority"
        Me.rdbNormalPriority.Size = New System.Drawing.Size(72, 16)
        Me.rdbNormalPriority.TabIndex = 1
        Me.rdbNormalPriority.Text = "Normal"
        '
        'rdbHighPriority
        '
        Me.rdbHighPriority.Location = New System.Drawing.Point(25, 15)
        Me.rdbHighPriority.Name = "rdbHighPriority"
        Me.rdbHighPriority.Size = New System.Drawing.Size(88, 16)
        Me.rdbHighPriority.TabIndex = 0
        Me.rdbHighPriority.Text = "Alta"
        '
        'Frame4
        '
        Me.Frame4.Controls.Add(Me.Label3)
        Me.Frame4.Controls.Add(Me.Label4)
        Me.Frame4.Controls.Add(Me.cldFechaCreacionMn)
        Me.Frame4.Controls.Add(Me.cldFechaCreacionMy)
        Me.Frame4.Controls.Add(Me.Label2)
        Me.Frame4.Controls.Add(Me.Label1)
        Me.Frame4.Controls.Add(Me.cldFEchaEjecucionMm)
        Me.Frame4.Controls.Add(Me.cldFEchaEjecucionMy)
        Me.Frame4.Location = New System.Drawing.Point(467, 16)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(397, 96)
        Me.Frame4.TabIndex = 3
        Me.Frame4.TabStop = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(240, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(22, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "---"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(4, 61)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Fecha Creación:"
        '
        'cldFechaCreacionMn
        '
        Me.cldFechaCreacionMn.DisabledBackColor = System.Drawing.Color.White
        Me.cldFechaCreacionMn.Location = New System.Drawing.Point(270, 61)
        Me.cldFechaCreacionMn.Name = "cldFechaCreacionMn"
        Me.cldFechaCreacionMn.Size = New System.Drawing.Size(117, 21)
        Me.cldFechaCreacionMn.TabIndex = 5
        '
        'cldFechaCreacionMy
        '
        Me.cldFechaCreacionMy.DisabledBackColor = System.Drawing.Color.White
        Me.cldFechaCreacionMy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.cldFechaCreacionMy.Location = New System.Drawing.Point(123, 61)
        Me.cldFechaCreacionMy.Name = "cldFechaCreacionMy"
        Me.cldFechaCreacionMy.Size = New System.Drawing.Size(112, 21)
        Me.cldFechaCreacionMy.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(240, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "---"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(4, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Ultima Fecha Ejec:"
        '
        'cldFEchaEjecucionMm
        '
        Me.cldFEchaEjecucionMm.DisabledBackColor = System.Drawing.Color.White
        Me.cldFEchaEjecucionMm.Location = New System.Drawing.Point(270, 22)
        Me.cldFEchaEjecucionMm.Name = "cldFEchaEjecucionMm"
        Me.cldFEchaEjecucionMm.Size = New System.Drawing.Size(117, 21)
        Me.cldFEchaEjecucionMm.TabIndex = 1
        '
        'cldFEchaEjecucionMy
        '
        Me.cldFEchaEjecucionMy.DisabledBackColor = System.Drawing.Color.White
        Me.cldFEchaEjecucionMy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.cldFEchaEjecucionMy.Location = New System.Drawing.Point(123, 22)
        Me.cldFEchaEjecucionMy.Name = "cldFEchaEjecucionMy"
        Me.cldFEchaEjecucionMy.Size = New System.Drawing.Size(112, 21)
        Me.cldFEchaEjecucionMy.TabIndex = 0
        '
        'CmbUser
        '
        Me.CmbUser.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout2.LayoutString = resources.GetString("CmbUser_DesignTimeLayout.LayoutString")
        Me.CmbUser.DesignTimeLayout = GridEXLayout2
        Me.CmbUser.DisabledBackColor = System.Drawing.Color.White
        Me.CmbUser.DisplayMember = "CUsuario"
        Me.CmbUser.Location = New System.Drawing.Point(49, 67)
        Me.CmbUser.Name = "CmbUser"
        Me.CmbUser.SelectedIndex = -1
        Me.CmbUser.SelectedItem = Nothing
        Me.CmbUser.Size = New System.Drawing.Size(169, 21)
        Me.CmbUser.TabIndex = 4
        Me.CmbUser.ValueMember = "CUsuario"
        '
        'JobManager
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(880, 469)
        Me.Name = "JobManager"
        Me.Text = "JobManager"
        Me.FilterPanel.ResumeLayout(False)
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.frmUser.ResumeLayout(False)
        Me.frmUser.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        CType(Me.CmbUser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
