Partial Class GridConfig
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms requiere los siguientes procedimientos
    'Se puede modificar usando el Diseñador de Windows Forms.   
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GridConfig))
        Dim jsgConditions_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdVisibleCols_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdHiddenCols_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdFreeCols_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdFrozenCols_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim excConditionName_Group1 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim ExplorerBarGroup1 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim ExplorerBarGroup2 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim ExplorerBarGroup3 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Me.excConditionName = New Janus.Windows.ExplorerBar.ExplorerBarContainerControl
        Me.txtConditionName = New Janus.Windows.GridEX.EditControls.EditBox
        Me.lblName = New System.Windows.Forms.Label
        Me.excConditionCriteria = New Janus.Windows.ExplorerBar.ExplorerBarContainerControl
        Me.lblFields = New System.Windows.Forms.Label
        Me.txtValue2 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtValue1 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboCondition = New Janus.Windows.EditControls.UIComboBox
        Me.lblCondition = New System.Windows.Forms.Label
        Me.lblValue1 = New System.Windows.Forms.Label
        Me.lblValue2 = New System.Windows.Forms.Label
        Me.cboFields = New Janus.Windows.EditControls.UIComboBox
        Me.excAppearance = New Janus.Windows.ExplorerBar.ExplorerBarContainerControl
        Me.UiTab1 = New Janus.Windows.UI.Tab.UITab
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.fontPage = New Janus.Windows.UI.Tab.UITabPage
        Me.UiGroupBox2 = New Janus.Windows.EditControls.UIGroupBox
        Me.chkStrikeout = New Janus.Windows.EditControls.UICheckBox
        Me.chkUnderline = New Janus.Windows.EditControls.UICheckBox
        Me.chkItalic = New Janus.Windows.EditControls.UICheckBox
        Me.chkBold = New Janus.Windows.EditControls.UICheckBox
        Me.colorsPage = New Janus.Windows.UI.Tab.UITabPage
        Me.lblBackColor = New System.Windows.Forms.Label
        Me.btnBackColor = New Janus.Windows.EditControls.UIColorButton
        Me.lblForeColor = New System.Windows.Forms.Label
        Me.btnForeColor = New Janus.Windows.EditControls.UIColorButton
        Me.ExplorerBarContainerControl1 = New Janus.Windows.ExplorerBar.ExplorerBarContainerControl
        Me.jsgConditions = New Janus.Windows.GridEX.GridEX
        Me.Panel1 = New Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.tabGridConfig = New Tab
        Me.UiTabPage1 = New Janus.Windows.UI.Tab.UITabPage
        Me.Label1 = New Label
        Me.lblHidden = New Label
        Me.UiGVisible = New Janus.Windows.EditControls.UIGroupBox
        Me.UiRVPosition = New Janus.Windows.EditControls.UIRadioButton
        Me.UiRVColumn = New Janus.Windows.EditControls.UIRadioButton
        Me.UiGHidden = New Janus.Windows.EditControls.UIGroupBox
        Me.UIRHPosition = New Janus.Windows.EditControls.UIRadioButton
        Me.uirHColumn = New Janus.Windows.EditControls.UIRadioButton
        Me.grdVisibleCols = New Janus.Windows.GridEX.GridEX
        Me.grdHiddenCols = New Janus.Windows.GridEX.GridEX
        Me.bttHidden = New Button
        Me.bttShow = New Button
        Me.UiTabPage2 = New Janus.Windows.UI.Tab.UITabPage
        Me.Label4 = New Label
        Me.Label3 = New Label
        Me.UIGFree = New Janus.Windows.EditControls.UIGroupBox
        Me.UIRLPosition = New Janus.Windows.EditControls.UIRadioButton
        Me.UIRLColumn = New Janus.Windows.EditControls.UIRadioButton
        Me.UIGFrozen = New Janus.Windows.EditControls.UIGroupBox
        Me.UIRFPosition = New Janus.Windows.EditControls.UIRadioButton
        Me.UIRFColumn = New Janus.Windows.EditControls.UIRadioButton
        Me.grdFreeCols = New Janus.Windows.GridEX.GridEX
        Me.grdFrozenCols = New Janus.Windows.GridEX.GridEX
        Me.bttFrozen = New Button
        Me.bttFree = New Button
        Me.UiTabPage3 = New Janus.Windows.UI.Tab.UITabPage
        Me.ExplorerBar1 = New Janus.Windows.ExplorerBar.ExplorerBar
        Me.ExplorerBar2 = New Janus.Windows.ExplorerBar.ExplorerBar
        Me.btnDelete = New Button
        Me.btnNew = New Button
        Me.UiTabPage4 = New Janus.Windows.UI.Tab.UITabPage
        Me.grbSort5 = New Janus.Windows.EditControls.UIGroupBox
        Me.cboSortColumn4 = New Janus.Windows.EditControls.UIComboBox
        Me.optSortDescending4 = New Janus.Windows.EditControls.UIRadioButton
        Me.optSortAscending4 = New Janus.Windows.EditControls.UIRadioButton
        Me.btnSortClear = New Janus.Windows.EditControls.UIButton
        Me.grbSort4 = New Janus.Windows.EditControls.UIGroupBox
        Me.cboSortColumn3 = New Janus.Windows.EditControls.UIComboBox
        Me.optSortDescending3 = New Janus.Windows.EditControls.UIRadioButton
        Me.optSortAscending3 = New Janus.Windows.EditControls.UIRadioButton
        Me.grbSort2 = New Janus.Windows.EditControls.UIGroupBox
        Me.cboSortColumn1 = New Janus.Windows.EditControls.UIComboBox
        Me.optSortDescending1 = New Janus.Windows.EditControls.UIRadioButton
        Me.optSortAscending1 = New Janus.Windows.EditControls.UIRadioButton
        Me.grbSort1 = New Janus.Windows.EditControls.UIGroupBox
        Me.cboSortColumn0 = New Janus.Windows.EditControls.UIComboBox
        Me.optSortDescending0 = New Janus.Windows.EditControls.UIRadioButton
        Me.optSortAscending0 = New Janus.Windows.EditControls.UIRadioButton
        Me.grbSort3 = New Janus.Windows.EditControls.UIGroupBox
        Me.cboSortColumn2 = New Janus.Windows.EditControls.UIComboBox
        Me.optSortDescending2 = New Janus.Windows.EditControls.UIRadioButton
        Me.optSortAscending2 = New Janus.Windows.EditControls.UIRadioButton
        Me.UiTabPage5 = New Janus.Windows.UI.Tab.UITabPage
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox
        Me.cboColumn4 = New Janus.Windows.EditControls.UIComboBox
        Me.optDescending4 = New Janus.Windows.EditControls.UIRadioButton
        Me.optAscending4 = New Janus.Windows.EditControls.UIRadioButton
        Me.cboExpandCollapse = New Janus.Windows.EditControls.UIComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnClear = New Janus.Windows.EditControls.UIButton
        Me.GroupBox4 = New Janus.Windows.EditControls.UIGroupBox
        Me.cboColumn3 = New Janus.Windows.EditControls.UIComboBox
        Me.optDescending3 = New Janus.Windows.EditControls.UIRadioButton
        Me.optAscending3 = New Janus.Windows.EditControls.UIRadioButton
        Me.GroupBox3 = New Janus.Windows.EditControls.UIGroupBox
        Me.cboColumn2 = New Janus.Windows.EditControls.UIComboBox
        Me.optDescending2 = New Janus.Windows.EditControls.UIRadioButton
        Me.optAscending2 = New Janus.Windows.EditControls.UIRadioButton
        Me.GroupBox2 = New Janus.Windows.EditControls.UIGroupBox
        Me.cboColumn1 = New Janus.Windows.EditControls.UIComboBox
        Me.optDescending1 = New Janus.Windows.EditControls.UIRadioButton
        Me.optAscending1 = New Janus.Windows.EditControls.UIRadioButton
        Me.GroupBox1 = New Janus.Windows.EditControls.UIGroupBox
        Me.optDescending0 = New Janus.Windows.EditControls.UIRadioButton
        Me.optAscending0 = New Janus.Windows.EditControls.UIRadioButton
        Me.cboColumn0 = New Janus.Windows.EditControls.UIComboBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.bttOk = New Button
        Me.bttCancel = New Button
        Me.excConditionName.SuspendLayout()
        Me.excConditionCriteria.SuspendLayout()
        Me.excAppearance.SuspendLayout()
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTab1.SuspendLayout()
        Me.fontPage.SuspendLayout()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox2.SuspendLayout()
        Me.colorsPage.SuspendLayout()
        Me.ExplorerBarContainerControl1.SuspendLayout()
        CType(Me.jsgConditions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.suspendlayout()
        Me.Panel3.SuspendLayout()
        CType(Me.tabGridConfig, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabGridConfig.SuspendLayout()
        Me.UiTabPage1.SuspendLayout()
        CType(Me.UiGVisible, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGVisible.SuspendLayout()
        CType(Me.UiGHidden, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGHidden.SuspendLayout()
        CType(Me.grdVisibleCols, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdHiddenCols, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPage2.SuspendLayout()
        CType(Me.UIGFree, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UIGFree.SuspendLayout()
        CType(Me.UIGFrozen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UIGFrozen.SuspendLayout()
        CType(Me.grdFreeCols, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdFrozenCols, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPage3.SuspendLayout()
        CType(Me.ExplorerBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ExplorerBar1.SuspendLayout()
        CType(Me.ExplorerBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ExplorerBar2.SuspendLayout()
        Me.UiTabPage4.SuspendLayout()
        CType(Me.grbSort5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbSort5.SuspendLayout()
        CType(Me.grbSort4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbSort4.SuspendLayout()
        CType(Me.grbSort2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbSort2.SuspendLayout()
        CType(Me.grbSort1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbSort1.SuspendLayout()
        CType(Me.grbSort3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbSort3.SuspendLayout()
        Me.UiTabPage5.SuspendLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        CType(Me.GroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.GroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.GroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.GroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'excConditionName
        '
        Me.excConditionName.Controls.Add(Me.txtConditionName)
        Me.excConditionName.Controls.Add(Me.lblName)
        Me.excConditionName.Location = New System.Drawing.Point(9, 8)
        Me.excConditionName.Name = "excConditionName"
        Me.excConditionName.Size = New System.Drawing.Size(240, 27)
        Me.excConditionName.TabIndex = 1
        '
        'txtConditionName
        '
        Me.txtConditionName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtConditionName.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.txtConditionName.Location = New System.Drawing.Point(67, 3)
        Me.txtConditionName.Name = "txtConditionName"
        Me.txtConditionName.Size = New System.Drawing.Size(170, 21)
        Me.txtConditionName.TabIndex = 5
        Me.txtConditionName.Text = "EditBox1"
        Me.txtConditionName.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtConditionName.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Location = New System.Drawing.Point(7, 7)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(61, 13)
        Me.lblName.TabIndex = 6
        Me.lblName.Text = "Nombre :"
        '
        'excConditionCriteria
        '
        Me.excConditionCriteria.Controls.Add(Me.lblFields)
        Me.excConditionCriteria.Controls.Add(Me.txtValue2)
        Me.excConditionCriteria.Controls.Add(Me.txtValue1)
        Me.excConditionCriteria.Controls.Add(Me.cboCondition)
        Me.excConditionCriteria.Controls.Add(Me.lblCondition)
        Me.excConditionCriteria.Controls.Add(Me.lblValue1)
        Me.excConditionCriteria.Controls.Add(Me.lblValue2)
        Me.excConditionCriteria.Controls.Add(Me.cboFields)
        Me.excConditionCriteria.Location = New System.Drawing.Point(9, 71)
        Me.excConditionCriteria.Name = "excConditionCriteria"
        Me.excConditionCriteria.Size = New System.Drawing.Size(240, 103)
        Me.excConditionCriteria.TabIndex = 2
        '
        'lblFields
        '
        Me.lblFields.AutoSize = True
        Me.lblFields.BackColor = System.Drawing.Color.Transparent
        Me.lblFields.Location = New System.Drawing.Point(4, 7)
        Me.lblFields.Name = "lblFields"
        Me.lblFields.Size = New System.Drawing.Size(59, 13)
        Me.lblFields.TabIndex = 10
        Me.lblFields.Text = "Campos:"
        '
        'txtValue2
        '
        Me.txtValue2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtValue2.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.txtValue2.Location = New System.Drawing.Point(68, 76)
        Me.txtValue2.Name = "txtValue2"
        Me.txtValue2.Size = New System.Drawing.Size(172, 21)
        Me.txtValue2.TabIndex = 8
        Me.txtValue2.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtValue2.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtValue1
        '
        Me.txtValue1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtValue1.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.txtValue1.Location = New System.Drawing.Point(68, 52)
        Me.txtValue1.Name = "txtValue1"
        Me.txtValue1.Size = New System.Drawing.Size(172, 21)
        Me.txtValue1.TabIndex = 7
        Me.txtValue1.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtValue1.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'cboCondition
        '
        Me.cboCondition.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCondition.Location = New System.Drawing.Point(68, 28)
        Me.cboCondition.Name = "cboCondition"
        Me.cboCondition.Size = New System.Drawing.Size(172, 21)
        Me.cboCondition.TabIndex = 6
        Me.cboCondition.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'lblCondition
        '
        Me.lblCondition.AutoSize = True
        Me.lblCondition.BackColor = System.Drawing.Color.Transparent
        Me.lblCondition.Location = New System.Drawing.Point(4, 32)
        Me.lblCondition.Name = "lblCondition"
        Me.lblCondition.Size = New System.Drawing.Size(68, 13)
        Me.lblCondition.TabIndex = 11
        Me.lblCondition.Text = "Condición:"
        '
        'lblValue1
        '
        Me.lblValue1.AutoSize = True
        Me.lblValue1.BackColor = System.Drawing.Color.Transparent
        Me.lblValue1.Location = New System.Drawing.Point(4, 56)
        Me.lblValue1.Name = "lblValue1"
        Me.lblValue1.Size = New System.Drawing.Size(53, 13)
        Me.lblValue1.TabIndex = 12
        Me.lblValue1.Text = "Valor 1:"
        '
        'lblValue2
        '
        Me.lblValue2.AutoSize = True
        Me.lblValue2.BackColor = System.Drawing.Color.Transparent
        Me.lblValue2.Location = New System.Drawing.Point(4, 80)
        Me.lblValue2.Name = "lblValue2"
        Me.lblValue2.Size = New System.Drawing.Size(53, 13)
        Me.lblValue2.TabIndex = 9
        Me.lblValue2.Text = "Valor 2:"
        '
        'cboFields
        '
        Me.cboFields.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboFields.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cboFields.Location = New System.Drawing.Point(68, 4)
        Me.cboFields.Name = "cboFields"
        Me.cboFields.Size = New System.Drawing.Size(172, 21)
        Me.cboFields.TabIndex = 5
        Me.cboFields.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'excAppearance
        '
        Me.excAppearance.Controls.Add(Me.UiTab1)
        Me.excAppearance.Location = New System.Drawing.Point(9, 210)
        Me.excAppearance.Name = "excAppearance"
        Me.excAppearance.Size = New System.Drawing.Size(240, 97)
        Me.excAppearance.TabIndex = 3
        '
        'UiTab1
        '
        Me.UiTab1.BackColor = System.Drawing.Color.Transparent
        Me.UiTab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UiTab1.FocusOnClick = False
        Me.UiTab1.ImageList = Me.ImageList1
        Me.UiTab1.Location = New System.Drawing.Point(0, 0)
        Me.UiTab1.Name = "UiTab1"
        Me.UiTab1.Size = New System.Drawing.Size(240, 97)
        Me.UiTab1.TabIndex = 1
        Me.UiTab1.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.fontPage, Me.colorsPage})
        Me.UiTab1.TabsStateStyles.SelectedFormatStyle.FontBold = Janus.Windows.UI.TriState.True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        '
        'fontPage
        '
        Me.fontPage.Controls.Add(Me.UiGroupBox2)
        Me.fontPage.ImageIndex = 0
        Me.fontPage.Location = New System.Drawing.Point(1, 23)
        Me.fontPage.Name = "fontPage"
        Me.fontPage.Size = New System.Drawing.Size(236, 71)
        Me.fontPage.TabStop = True
        Me.fontPage.Text = "Fuente"
        '
        'UiGroupBox2
        '
        Me.UiGroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.UiGroupBox2.Controls.Add(Me.chkStrikeout)
        Me.UiGroupBox2.Controls.Add(Me.chkUnderline)
        Me.UiGroupBox2.Controls.Add(Me.chkItalic)
        Me.UiGroupBox2.Controls.Add(Me.chkBold)
        Me.UiGroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.UiGroupBox2.Name = "UiGroupBox2"
        Me.UiGroupBox2.Size = New System.Drawing.Size(248, 40)
        Me.UiGroupBox2.TabIndex = 0
        Me.UiGroupBox2.Text = "Estilo "
        Me.UiGroupBox2.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'chkStrikeout
        '
        Me.chkStrikeout.BackColor = System.Drawing.Color.Transparent
        Me.chkStrikeout.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Strikeout, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkStrikeout.Location = New System.Drawing.Point(176, 16)
        Me.chkStrikeout.Name = "chkStrikeout"
        Me.chkStrikeout.Size = New System.Drawing.Size(64, 16)
        Me.chkStrikeout.TabIndex = 7
        Me.chkStrikeout.Text = "Tachado"
        Me.chkStrikeout.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkUnderline
        '
        Me.chkUnderline.BackColor = System.Drawing.Color.Transparent
        Me.chkUnderline.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUnderline.Location = New System.Drawing.Point(104, 16)
        Me.chkUnderline.Name = "chkUnderline"
        Me.chkUnderline.Size = New System.Drawing.Size(72, 16)
        Me.chkUnderline.TabIndex = 6
        Me.chkUnderline.Text = "Subrayado"
        Me.chkUnderline.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkItalic
        '
        Me.chkItalic.BackColor = System.Drawing.Color.Transparent
        Me.chkItalic.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkItalic.Location = New System.Drawing.Point(56, 16)
        Me.chkItalic.Name = "chkItalic"
        Me.chkItalic.Size = New System.Drawing.Size(48, 16)
        Me.chkItalic.TabIndex = 5
        Me.chkItalic.Text = "Italica"
        Me.chkItalic.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkBold
        '
        Me.chkBold.BackColor = System.Drawing.Color.Transparent
        Me.chkBold.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBold.Location = New System.Drawing.Point(8, 16)
        Me.chkBold.Name = "chkBold"
        Me.chkBold.Size = New System.Drawing.Size(48, 16)
        Me.chkBold.TabIndex = 4
        Me.chkBold.Text = "Negrita"
        Me.chkBold.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'colorsPage
        '
        Me.colorsPage.Controls.Add(Me.lblBackColor)
        Me.colorsPage.Controls.Add(Me.btnBackColor)
        Me.colorsPage.Controls.Add(Me.lblForeColor)
        Me.colorsPage.Controls.Add(Me.btnForeColor)
        Me.colorsPage.ImageIndex = 3
        Me.colorsPage.Location = New System.Drawing.Point(1, 23)
        Me.colorsPage.Name = "colorsPage"
        Me.colorsPage.Size = New System.Drawing.Size(264, 73)
        Me.colorsPage.TabStop = True
        Me.colorsPage.Text = "Color"
        Me.colorsPage.Visible = False
        '
        'lblBackColor
        '
        Me.lblBackColor.AutoSize = True
        Me.lblBackColor.Location = New System.Drawing.Point(8, 44)
        Me.lblBackColor.Name = "lblBackColor"
        Me.lblBackColor.Size = New System.Drawing.Size(46, 13)
        Me.lblBackColor.TabIndex = 1
        Me.lblBackColor.Text = "Fondo:"
        '
        'btnBackColor
        '
        Me.btnBackColor.ColorPicker.AutomaticButtonText = "None"
        Me.btnBackColor.ColorPicker.AutomaticColor = System.Drawing.Color.Empty
        Me.btnBackColor.ColorPicker.BorderStyle = Janus.Windows.UI.BorderStyle.None
        Me.btnBackColor.ColorPicker.Location = New System.Drawing.Point(0, 0)
        Me.btnBackColor.ColorPicker.Name = ""
        Me.btnBackColor.ColorPicker.Size = New System.Drawing.Size(100, 100)
        Me.btnBackColor.ColorPicker.TabIndex = 0
        Me.btnBackColor.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnBackColor.ImageSize = New System.Drawing.Size(25, 15)
        Me.btnBackColor.Location = New System.Drawing.Point(88, 40)
        Me.btnBackColor.Name = "btnBackColor"
        Me.btnBackColor.Size = New System.Drawing.Size(128, 23)
        Me.btnBackColor.TabIndex = 0
        Me.btnBackColor.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        Me.btnBackColor.WordWrap = False
        '
        'lblForeColor
        '
        Me.lblForeColor.AutoSize = True
        Me.lblForeColor.Location = New System.Drawing.Point(8, 12)
        Me.lblForeColor.Name = "lblForeColor"
        Me.lblForeColor.Size = New System.Drawing.Size(44, 13)
        Me.lblForeColor.TabIndex = 1
        Me.lblForeColor.Text = "Texto:"
        '
        'btnForeColor
        '
        Me.btnForeColor.ColorPicker.AutomaticButtonText = "None"
        Me.btnForeColor.ColorPicker.AutomaticColor = System.Drawing.Color.Empty
        Me.btnForeColor.ColorPicker.BorderStyle = Janus.Windows.UI.BorderStyle.None
        Me.btnForeColor.ColorPicker.Location = New System.Drawing.Point(0, 0)
        Me.btnForeColor.ColorPicker.Name = ""
        Me.btnForeColor.ColorPicker.Size = New System.Drawing.Size(100, 100)
        Me.btnForeColor.ColorPicker.TabIndex = 0
        Me.btnForeColor.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnForeColor.ImageSize = New System.Drawing.Size(25, 15)
        Me.btnForeColor.Location = New System.Drawing.Point(88, 8)
        Me.btnForeColor.Name = "btnForeColor"
        Me.btnForeColor.Size = New System.Drawing.Size(128, 23)
        Me.btnForeColor.TabIndex = 0
        Me.btnForeColor.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        Me.btnForeColor.WordWrap = False
        '
        'ExplorerBarContainerControl1
        '
        Me.ExplorerBarContainerControl1.Controls.Add(Me.jsgConditions)
        Me.ExplorerBarContainerControl1.Location = New System.Drawing.Point(9, 33)
        Me.ExplorerBarContainerControl1.Name = "ExplorerBarContainerControl1"
        Me.ExplorerBarContainerControl1.Size = New System.Drawing.Size(222, 269)
        Me.ExplorerBarContainerControl1.TabIndex = 1
        '
        'jsgConditions
        '
        Me.jsgConditions.BorderStyle = Janus.Windows.GridEX.BorderStyle.None
        Me.jsgConditions.ColumnAutoResize = True
        jsgConditions_DesignTimeLayout.LayoutString = resources.GetString("jsgConditions_DesignTimeLayout.LayoutString")
        Me.jsgConditions.DesignTimeLayout = jsgConditions_DesignTimeLayout
        Me.jsgConditions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jsgConditions.GroupByBoxVisible = False
        Me.jsgConditions.ImageList = Me.ImageList1
        Me.jsgConditions.Location = New System.Drawing.Point(0, 0)
        Me.jsgConditions.Name = "jsgConditions"
        Me.jsgConditions.Size = New System.Drawing.Size(222, 269)
        Me.jsgConditions.TabIndex = 1
        Me.jsgConditions.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(539, 421)
        Me.Panel1.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.tabGridConfig)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(539, 370)
        Me.Panel3.TabIndex = 14
        '
        'tabGridConfig
        '
        Me.tabGridConfig.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.tabGridConfig.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabGridConfig.Location = New System.Drawing.Point(0, 0)
        Me.tabGridConfig.Name = "tabGridConfig"
        Me.tabGridConfig.Size = New System.Drawing.Size(539, 370)
        Me.tabGridConfig.TabIndex = 0
        Me.tabGridConfig.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPage1, Me.UiTabPage2, Me.UiTabPage3, Me.UiTabPage4, Me.UiTabPage5})
        Me.tabGridConfig.UseThemes = True
        '
        'UiTabPage1
        '
        Me.UiTabPage1.Controls.Add(Me.Label1)
        Me.UiTabPage1.Controls.Add(Me.lblHidden)
        Me.UiTabPage1.Controls.Add(Me.UiGVisible)
        Me.UiTabPage1.Controls.Add(Me.UiGHidden)
        Me.UiTabPage1.Controls.Add(Me.grdVisibleCols)
        Me.UiTabPage1.Controls.Add(Me.grdHiddenCols)
        Me.UiTabPage1.Controls.Add(Me.bttHidden)
        Me.UiTabPage1.Controls.Add(Me.bttShow)
        Me.UiTabPage1.Key = "uipColumns"
        Me.UiTabPage1.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage1.Name = "UiTabPage1"
        Me.UiTabPage1.Size = New System.Drawing.Size(537, 348)
        Me.UiTabPage1.TabStop = True
        Me.UiTabPage1.Text = "Columnas"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(336, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 13)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Columnas Visibles"
        '
        'lblHidden
        '
        Me.lblHidden.Location = New System.Drawing.Point(25, 60)
        Me.lblHidden.Name = "lblHidden"
        Me.lblHidden.Size = New System.Drawing.Size(110, 13)
        Me.lblHidden.TabIndex = 19
        Me.lblHidden.Text = "Columnas Ocultas"
        '
        'UiGVisible
        '
        Me.UiGVisible.BackColor = System.Drawing.Color.Transparent
        Me.UiGVisible.Controls.Add(Me.UiRVPosition)
        Me.UiGVisible.Controls.Add(Me.UiRVColumn)
        Me.UiGVisible.Location = New System.Drawing.Point(336, 13)
        Me.UiGVisible.Name = "UiGVisible"
        Me.UiGVisible.Size = New System.Drawing.Size(176, 41)
        Me.UiGVisible.TabIndex = 16
        Me.UiGVisible.Text = "Ordenación"
        Me.UiGVisible.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'UiRVPosition
        '
        Me.UiRVPosition.Checked = True
        Me.UiRVPosition.Location = New System.Drawing.Point(89, 18)
        Me.UiRVPosition.Name = "UiRVPosition"
        Me.UiRVPosition.Size = New System.Drawing.Size(71, 16)
        Me.UiRVPosition.TabIndex = 3
        Me.UiRVPosition.TabStop = True
        Me.UiRVPosition.Text = "Posición"
        Me.UiRVPosition.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'UiRVColumn
        '
        Me.UiRVColumn.Location = New System.Drawing.Point(7, 18)
        Me.UiRVColumn.Name = "UiRVColumn"
        Me.UiRVColumn.Size = New System.Drawing.Size(64, 16)
        Me.UiRVColumn.TabIndex = 2
        Me.UiRVColumn.Text = "Nombre"
        Me.UiRVColumn.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'UiGHidden
        '
        Me.UiGHidden.BackColor = System.Drawing.Color.Transparent
        Me.UiGHidden.Controls.Add(Me.UIRHPosition)
        Me.UiGHidden.Controls.Add(Me.uirHColumn)
        Me.UiGHidden.Location = New System.Drawing.Point(24, 14)
        Me.UiGHidden.Name = "UiGHidden"
        Me.UiGHidden.Size = New System.Drawing.Size(176, 41)
        Me.UiGHidden.TabIndex = 15
        Me.UiGHidden.Text = "Ordenación"
        Me.UiGHidden.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'UIRHPosition
        '
        Me.UIRHPosition.Checked = True
        Me.UIRHPosition.Location = New System.Drawing.Point(89, 18)
        Me.UIRHPosition.Name = "UIRHPosition"
        Me.UIRHPosition.Size = New System.Drawing.Size(71, 16)
        Me.UIRHPosition.TabIndex = 3
        Me.UIRHPosition.TabStop = True
        Me.UIRHPosition.Text = "Posición"
        Me.UIRHPosition.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'uirHColumn
        '
        Me.uirHColumn.Location = New System.Drawing.Point(7, 18)
        Me.uirHColumn.Name = "uirHColumn"
        Me.uirHColumn.Size = New System.Drawing.Size(64, 16)
        Me.uirHColumn.TabIndex = 2
        Me.uirHColumn.Text = "Nombre"
        Me.uirHColumn.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'grdVisibleCols
        '
        Me.grdVisibleCols.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Me.grdVisibleCols.CellSelectionMode = Janus.Windows.GridEX.CellSelectionMode.SingleCell
        Me.grdVisibleCols.ColumnAutoResize = True
        Me.grdVisibleCols.ColumnHeaders = Janus.Windows.GridEX.InheritableBoolean.True
        grdVisibleCols_DesignTimeLayout.LayoutString = resources.GetString("grdVisibleCols_DesignTimeLayout.LayoutString")
        Me.grdVisibleCols.DesignTimeLayout = grdVisibleCols_DesignTimeLayout
        Me.grdVisibleCols.GridLines = Janus.Windows.GridEX.GridLines.Both
        Me.grdVisibleCols.GroupByBoxVisible = False
        Me.grdVisibleCols.Location = New System.Drawing.Point(336, 77)
        Me.grdVisibleCols.Name = "grdVisibleCols"
        Me.grdVisibleCols.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection
        Me.grdVisibleCols.Size = New System.Drawing.Size(176, 243)
        Me.grdVisibleCols.TabIndex = 13
        Me.grdVisibleCols.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'grdHiddenCols
        '
        Me.grdHiddenCols.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Me.grdHiddenCols.CellSelectionMode = Janus.Windows.GridEX.CellSelectionMode.SingleCell
        Me.grdHiddenCols.ColumnAutoResize = True
        Me.grdHiddenCols.ColumnHeaders = Janus.Windows.GridEX.InheritableBoolean.True
        grdHiddenCols_DesignTimeLayout.LayoutString = resources.GetString("grdHiddenCols_DesignTimeLayout.LayoutString")
        Me.grdHiddenCols.DesignTimeLayout = grdHiddenCols_DesignTimeLayout
        Me.grdHiddenCols.GridLines = Janus.Windows.GridEX.GridLines.Both
        Me.grdHiddenCols.GroupByBoxVisible = False
        Me.grdHiddenCols.Location = New System.Drawing.Point(24, 77)
        Me.grdHiddenCols.Name = "grdHiddenCols"
        Me.grdHiddenCols.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection
        Me.grdHiddenCols.Size = New System.Drawing.Size(176, 243)
        Me.grdHiddenCols.TabIndex = 12
        Me.grdHiddenCols.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'bttHidden
        '
        Me.bttHidden.Location = New System.Drawing.Point(224, 145)
        Me.bttHidden.Name = "bttHidden"
        Me.bttHidden.Size = New System.Drawing.Size(88, 32)
        Me.bttHidden.TabIndex = 7
        Me.bttHidden.Text = "<-- Ocultar"
        Me.bttHidden.UseThemes = True
        '
        'bttShow
        '
        Me.bttShow.Location = New System.Drawing.Point(224, 97)
        Me.bttShow.Name = "bttShow"
        Me.bttShow.Size = New System.Drawing.Size(88, 32)
        Me.bttShow.TabIndex = 6
        Me.bttShow.Text = "Visualizar -->"
        Me.bttShow.UseThemes = True
        '
        'UiTabPage2
        '
        Me.UiTabPage2.Controls.Add(Me.Label4)
        Me.UiTabPage2.Controls.Add(Me.Label3)
        Me.UiTabPage2.Controls.Add(Me.UIGFree)
        Me.UiTabPage2.Controls.Add(Me.UIGFrozen)
        Me.UiTabPage2.Controls.Add(Me.grdFreeCols)
        Me.UiTabPage2.Controls.Add(Me.grdFrozenCols)
        Me.UiTabPage2.Controls.Add(Me.bttFrozen)
        Me.UiTabPage2.Controls.Add(Me.bttFree)
        Me.UiTabPage2.Key = "uipFrozenColumns"
        Me.UiTabPage2.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage2.Name = "UiTabPage2"
        Me.UiTabPage2.Size = New System.Drawing.Size(537, 348)
        Me.UiTabPage2.TabStop = True
        Me.UiTabPage2.Text = "Fijar / Liberar"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(337, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(102, 13)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "Columnas Libres"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(24, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(94, 13)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Columnas Fijas"
        '
        'UIGFree
        '
        Me.UIGFree.BackColor = System.Drawing.Color.Transparent
        Me.UIGFree.Controls.Add(Me.UIRLPosition)
        Me.UIGFree.Controls.Add(Me.UIRLColumn)
        Me.UIGFree.Location = New System.Drawing.Point(336, 13)
        Me.UIGFree.Name = "UIGFree"
        Me.UIGFree.Size = New System.Drawing.Size(176, 41)
        Me.UIGFree.TabIndex = 26
        Me.UIGFree.Text = "Ordenación"
        Me.UIGFree.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'UIRLPosition
        '
        Me.UIRLPosition.Checked = True
        Me.UIRLPosition.Location = New System.Drawing.Point(89, 18)
        Me.UIRLPosition.Name = "UIRLPosition"
        Me.UIRLPosition.Size = New System.Drawing.Size(71, 16)
        Me.UIRLPosition.TabIndex = 3
        Me.UIRLPosition.TabStop = True
        Me.UIRLPosition.Text = "Posición"
        Me.UIRLPosition.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'UIRLColumn
        '
        Me.UIRLColumn.Location = New System.Drawing.Point(7, 18)
        Me.UIRLColumn.Name = "UIRLColumn"
        Me.UIRLColumn.Size = New System.Drawing.Size(64, 16)
        Me.UIRLColumn.TabIndex = 2
        Me.UIRLColumn.Text = "Nombre"
        Me.UIRLColumn.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'UIGFrozen
        '
        Me.UIGFrozen.BackColor = System.Drawing.Color.Transparent
        Me.UIGFrozen.Controls.Add(Me.UIRFPosition)
        Me.UIGFrozen.Controls.Add(Me.UIRFColumn)
        Me.UIGFrozen.Enabled = False
        Me.UIGFrozen.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UIGFrozen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.UIGFrozen.Location = New System.Drawing.Point(24, 14)
        Me.UIGFrozen.Name = "UIGFrozen"
        Me.UIGFrozen.Size = New System.Drawing.Size(176, 41)
        Me.UIGFrozen.TabIndex = 25
        Me.UIGFrozen.Text = "Ordenación"
        Me.UIGFrozen.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'UIRFPosition
        '
        Me.UIRFPosition.BackColor = System.Drawing.Color.Transparent
        Me.UIRFPosition.Checked = True
        Me.UIRFPosition.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UIRFPosition.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.UIRFPosition.Location = New System.Drawing.Point(89, 18)
        Me.UIRFPosition.Name = "UIRFPosition"
        Me.UIRFPosition.Size = New System.Drawing.Size(71, 16)
        Me.UIRFPosition.TabIndex = 3
        Me.UIRFPosition.TabStop = True
        Me.UIRFPosition.Text = "Posición"
        Me.UIRFPosition.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'UIRFColumn
        '
        Me.UIRFColumn.BackColor = System.Drawing.Color.Transparent
        Me.UIRFColumn.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UIRFColumn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.UIRFColumn.Location = New System.Drawing.Point(7, 18)
        Me.UIRFColumn.Name = "UIRFColumn"
        Me.UIRFColumn.Size = New System.Drawing.Size(64, 16)
        Me.UIRFColumn.TabIndex = 2
        Me.UIRFColumn.Text = "Nombre"
        Me.UIRFColumn.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'grdFreeCols
        '
        Me.grdFreeCols.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Me.grdFreeCols.CellSelectionMode = Janus.Windows.GridEX.CellSelectionMode.SingleCell
        Me.grdFreeCols.ColumnAutoResize = True
        Me.grdFreeCols.ColumnHeaders = Janus.Windows.GridEX.InheritableBoolean.True
        grdFreeCols_DesignTimeLayout.LayoutString = resources.GetString("grdFreeCols_DesignTimeLayout.LayoutString")
        Me.grdFreeCols.DesignTimeLayout = grdFreeCols_DesignTimeLayout
        Me.grdFreeCols.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdFreeCols.GridLines = Janus.Windows.GridEX.GridLines.Both
        Me.grdFreeCols.GroupByBoxVisible = False
        Me.grdFreeCols.Location = New System.Drawing.Point(336, 76)
        Me.grdFreeCols.Name = "grdFreeCols"
        Me.grdFreeCols.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection
        Me.grdFreeCols.Size = New System.Drawing.Size(176, 244)
        Me.grdFreeCols.TabIndex = 24
        Me.grdFreeCols.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'grdFrozenCols
        '
        Me.grdFrozenCols.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Me.grdFrozenCols.CellSelectionMode = Janus.Windows.GridEX.CellSelectionMode.SingleCell
        Me.grdFrozenCols.ColumnAutoResize = True
        Me.grdFrozenCols.ColumnHeaders = Janus.Windows.GridEX.InheritableBoolean.True
        grdFrozenCols_DesignTimeLayout.LayoutString = resources.GetString("grdFrozenCols_DesignTimeLayout.LayoutString")
        Me.grdFrozenCols.DesignTimeLayout = grdFrozenCols_DesignTimeLayout
        Me.grdFrozenCols.GridLines = Janus.Windows.GridEX.GridLines.Both
        Me.grdFrozenCols.GroupByBoxVisible = False
        Me.grdFrozenCols.Location = New System.Drawing.Point(24, 76)
        Me.grdFrozenCols.Name = "grdFrozenCols"
        Me.grdFrozenCols.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection
        Me.grdFrozenCols.Size = New System.Drawing.Size(176, 244)
        Me.grdFrozenCols.TabIndex = 23
        Me.grdFrozenCols.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'bttFrozen
        '
        Me.bttFrozen.Location = New System.Drawing.Point(224, 144)
        Me.bttFrozen.Name = "bttFrozen"
        Me.bttFrozen.Size = New System.Drawing.Size(88, 32)
        Me.bttFrozen.TabIndex = 20
        Me.bttFrozen.Text = "<-- Fijar"
        Me.bttFrozen.UseThemes = True
        '
        'bttFree
        '
        Me.bttFree.Location = New System.Drawing.Point(224, 96)
        Me.bttFree.Name = "bttFree"
        Me.bttFree.Size = New System.Drawing.Size(88, 32)
        Me.bttFree.TabIndex = 19
        Me.bttFree.Text = "Liberar -->"
        Me.bttFree.UseThemes = True
        '
        'UiTabPage3
        '
        Me.UiTabPage3.Controls.Add(Me.ExplorerBar1)
        Me.UiTabPage3.Controls.Add(Me.ExplorerBar2)
        Me.UiTabPage3.Controls.Add(Me.btnDelete)
        Me.UiTabPage3.Controls.Add(Me.btnNew)
        Me.UiTabPage3.Key = "uipApariencia"
        Me.UiTabPage3.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage3.Name = "UiTabPage3"
        Me.UiTabPage3.Size = New System.Drawing.Size(537, 348)
        Me.UiTabPage3.TabStop = True
        Me.UiTabPage3.Text = "Apariencia"
        '
        'ExplorerBar1
        '
        Me.ExplorerBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ExplorerBar1.BackgroundThemeStyle = Janus.Windows.ExplorerBar.BackgroundThemeStyle.Style5
        Me.ExplorerBar1.Controls.Add(Me.excConditionName)
        Me.ExplorerBar1.Controls.Add(Me.excConditionCriteria)
        Me.ExplorerBar1.Controls.Add(Me.excAppearance)
        excConditionName_Group1.Container = True
        excConditionName_Group1.ContainerControl = Me.excConditionName
        excConditionName_Group1.ContainerHeight = 28
        excConditionName_Group1.Key = "Group1"
        excConditionName_Group1.ShowGroupCaption = False
        excConditionName_Group1.Text = "New Group"
        ExplorerBarGroup1.Container = True
        ExplorerBarGroup1.ContainerControl = Me.excConditionCriteria
        ExplorerBarGroup1.ContainerHeight = 104
        ExplorerBarGroup1.Expandable = False
        ExplorerBarGroup1.ImageIndex = 2
        ExplorerBarGroup1.Key = "Group2"
        ExplorerBarGroup1.Text = "Condición"
        ExplorerBarGroup2.Container = True
        ExplorerBarGroup2.ContainerControl = Me.excAppearance
        ExplorerBarGroup2.ContainerHeight = 98
        ExplorerBarGroup2.Expandable = False
        ExplorerBarGroup2.ImageIndex = 1
        ExplorerBarGroup2.Key = "Group3"
        ExplorerBarGroup2.Text = "Apariencia"
        Me.ExplorerBar1.Groups.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarGroup() {excConditionName_Group1, ExplorerBarGroup1, ExplorerBarGroup2})
        Me.ExplorerBar1.ImageList = Me.ImageList1
        Me.ExplorerBar1.Location = New System.Drawing.Point(255, 33)
        Me.ExplorerBar1.Name = "ExplorerBar1"
        Me.ExplorerBar1.Size = New System.Drawing.Size(275, 307)
        Me.ExplorerBar1.TabIndex = 10
        Me.ExplorerBar1.Text = "ExplorerBar1"
        '
        'ExplorerBar2
        '
        Me.ExplorerBar2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ExplorerBar2.BackgroundThemeStyle = Janus.Windows.ExplorerBar.BackgroundThemeStyle.Style5
        Me.ExplorerBar2.Controls.Add(Me.ExplorerBarContainerControl1)
        ExplorerBarGroup3.Container = True
        ExplorerBarGroup3.ContainerControl = Me.ExplorerBarContainerControl1
        ExplorerBarGroup3.ContainerHeight = 270
        ExplorerBarGroup3.Expandable = False
        ExplorerBarGroup3.Key = "Group1"
        ExplorerBarGroup3.SpecialGroup = True
        ExplorerBarGroup3.Text = "Condiciones de Formato"
        Me.ExplorerBar2.Groups.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarGroup() {ExplorerBarGroup3})
        Me.ExplorerBar2.GroupSeparation = 4
        Me.ExplorerBar2.Location = New System.Drawing.Point(8, 33)
        Me.ExplorerBar2.Name = "ExplorerBar2"
        Me.ExplorerBar2.Size = New System.Drawing.Size(240, 306)
        Me.ExplorerBar2.TabIndex = 9
        Me.ExplorerBar2.Text = "ExplorerBar1"
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(104, 4)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(89, 24)
        Me.btnDelete.TabIndex = 8
        Me.btnDelete.Text = "Eliminar"
        Me.btnDelete.UseThemes = True
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(7, 4)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(89, 24)
        Me.btnNew.TabIndex = 7
        Me.btnNew.Text = "Nuevo"
        Me.btnNew.UseThemes = True
        '
        'UiTabPage4
        '
        Me.UiTabPage4.Controls.Add(Me.grbSort5)
        Me.UiTabPage4.Controls.Add(Me.btnSortClear)
        Me.UiTabPage4.Controls.Add(Me.grbSort4)
        Me.UiTabPage4.Controls.Add(Me.grbSort2)
        Me.UiTabPage4.Controls.Add(Me.grbSort1)
        Me.UiTabPage4.Controls.Add(Me.grbSort3)
        Me.UiTabPage4.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage4.Name = "UiTabPage4"
        Me.UiTabPage4.Size = New System.Drawing.Size(537, 348)
        Me.UiTabPage4.TabStop = True
        Me.UiTabPage4.Text = "Ordenación"
        '
        'grbSort5
        '
        Me.grbSort5.BackColor = System.Drawing.Color.Transparent
        Me.grbSort5.Controls.Add(Me.cboSortColumn4)
        Me.grbSort5.Controls.Add(Me.optSortDescending4)
        Me.grbSort5.Controls.Add(Me.optSortAscending4)
        Me.grbSort5.Location = New System.Drawing.Point(48, 280)
        Me.grbSort5.Name = "grbSort5"
        Me.grbSort5.Size = New System.Drawing.Size(296, 64)
        Me.grbSort5.TabIndex = 26
        Me.grbSort5.Text = "por"
        Me.grbSort5.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'cboSortColumn4
        '
        Me.cboSortColumn4.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cboSortColumn4.Location = New System.Drawing.Point(8, 16)
        Me.cboSortColumn4.Name = "cboSortColumn4"
        Me.cboSortColumn4.Size = New System.Drawing.Size(176, 21)
        Me.cboSortColumn4.TabIndex = 4
        Me.cboSortColumn4.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'optSortDescending4
        '
        Me.optSortDescending4.Enabled = False
        Me.optSortDescending4.Location = New System.Drawing.Point(196, 36)
        Me.optSortDescending4.Name = "optSortDescending4"
        Me.optSortDescending4.Size = New System.Drawing.Size(100, 16)
        Me.optSortDescending4.TabIndex = 2
        Me.optSortDescending4.Text = "Descendente"
        Me.optSortDescending4.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'optSortAscending4
        '
        Me.optSortAscending4.Checked = True
        Me.optSortAscending4.Enabled = False
        Me.optSortAscending4.Location = New System.Drawing.Point(196, 16)
        Me.optSortAscending4.Name = "optSortAscending4"
        Me.optSortAscending4.Size = New System.Drawing.Size(88, 16)
        Me.optSortAscending4.TabIndex = 1
        Me.optSortAscending4.TabStop = True
        Me.optSortAscending4.Text = "Ascendente"
        Me.optSortAscending4.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'btnSortClear
        '
        Me.btnSortClear.Location = New System.Drawing.Point(392, 16)
        Me.btnSortClear.Name = "btnSortClear"
        Me.btnSortClear.Size = New System.Drawing.Size(112, 40)
        Me.btnSortClear.TabIndex = 25
        Me.btnSortClear.Text = "Vaciar"
        Me.btnSortClear.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'grbSort4
        '
        Me.grbSort4.BackColor = System.Drawing.Color.Transparent
        Me.grbSort4.Controls.Add(Me.cboSortColumn3)
        Me.grbSort4.Controls.Add(Me.optSortDescending3)
        Me.grbSort4.Controls.Add(Me.optSortAscending3)
        Me.grbSort4.Location = New System.Drawing.Point(47, 212)
        Me.grbSort4.Name = "grbSort4"
        Me.grbSort4.Size = New System.Drawing.Size(296, 64)
        Me.grbSort4.TabIndex = 21
        Me.grbSort4.Text = "por"
        Me.grbSort4.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'cboSortColumn3
        '
        Me.cboSortColumn3.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cboSortColumn3.Location = New System.Drawing.Point(8, 16)
        Me.cboSortColumn3.Name = "cboSortColumn3"
        Me.cboSortColumn3.Size = New System.Drawing.Size(176, 21)
        Me.cboSortColumn3.TabIndex = 4
        Me.cboSortColumn3.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'optSortDescending3
        '
        Me.optSortDescending3.Enabled = False
        Me.optSortDescending3.Location = New System.Drawing.Point(196, 36)
        Me.optSortDescending3.Name = "optSortDescending3"
        Me.optSortDescending3.Size = New System.Drawing.Size(100, 16)
        Me.optSortDescending3.TabIndex = 2
        Me.optSortDescending3.Text = "Descendente"
        Me.optSortDescending3.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'optSortAscending3
        '
        Me.optSortAscending3.Checked = True
        Me.optSortAscending3.Enabled = False
        Me.optSortAscending3.Location = New System.Drawing.Point(196, 16)
        Me.optSortAscending3.Name = "optSortAscending3"
        Me.optSortAscending3.Size = New System.Drawing.Size(88, 16)
        Me.optSortAscending3.TabIndex = 1
        Me.optSortAscending3.TabStop = True
        Me.optSortAscending3.Text = "Ascendente"
        Me.optSortAscending3.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'grbSort2
        '
        Me.grbSort2.BackColor = System.Drawing.Color.Transparent
        Me.grbSort2.Controls.Add(Me.cboSortColumn1)
        Me.grbSort2.Controls.Add(Me.optSortDescending1)
        Me.grbSort2.Controls.Add(Me.optSortAscending1)
        Me.grbSort2.Location = New System.Drawing.Point(47, 74)
        Me.grbSort2.Name = "grbSort2"
        Me.grbSort2.Size = New System.Drawing.Size(296, 64)
        Me.grbSort2.TabIndex = 22
        Me.grbSort2.Text = "por"
        Me.grbSort2.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'cboSortColumn1
        '
        Me.cboSortColumn1.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cboSortColumn1.Location = New System.Drawing.Point(8, 16)
        Me.cboSortColumn1.Name = "cboSortColumn1"
        Me.cboSortColumn1.Size = New System.Drawing.Size(176, 21)
        Me.cboSortColumn1.TabIndex = 4
        Me.cboSortColumn1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'optSortDescending1
        '
        Me.optSortDescending1.Enabled = False
        Me.optSortDescending1.Location = New System.Drawing.Point(196, 36)
        Me.optSortDescending1.Name = "optSortDescending1"
        Me.optSortDescending1.Size = New System.Drawing.Size(100, 16)
        Me.optSortDescending1.TabIndex = 2
        Me.optSortDescending1.Text = "Descendente"
        Me.optSortDescending1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'optSortAscending1
        '
        Me.optSortAscending1.Checked = True
        Me.optSortAscending1.Enabled = False
        Me.optSortAscending1.Location = New System.Drawing.Point(196, 16)
        Me.optSortAscending1.Name = "optSortAscending1"
        Me.optSortAscending1.Size = New System.Drawing.Size(88, 16)
        Me.optSortAscending1.TabIndex = 1
        Me.optSortAscending1.TabStop = True
        Me.optSortAscending1.Text = "Ascendente"
        Me.optSortAscending1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'grbSort1
        '
        Me.grbSort1.BackColor = System.Drawing.Color.Transparent
        Me.grbSort1.Controls.Add(Me.cboSortColumn0)
        Me.grbSort1.Controls.Add(Me.optSortDescending0)
        Me.grbSort1.Controls.Add(Me.optSortAscending0)
        Me.grbSort1.Location = New System.Drawing.Point(47, 5)
        Me.grbSort1.Name = "grbSort1"
        Me.grbSort1.Size = New System.Drawing.Size(296, 64)
        Me.grbSort1.TabIndex = 23
        Me.grbSort1.Text = "Ordenar filas por"
        Me.grbSort1.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'cboSortColumn0
        '
        Me.cboSortColumn0.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cboSortColumn0.Location = New System.Drawing.Point(8, 16)
        Me.cboSortColumn0.Name = "cboSortColumn0"
        Me.cboSortColumn0.Size = New System.Drawing.Size(176, 21)
        Me.cboSortColumn0.TabIndex = 3
        Me.cboSortColumn0.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'optSortDescending0
        '
        Me.optSortDescending0.Enabled = False
        Me.optSortDescending0.Location = New System.Drawing.Point(196, 36)
        Me.optSortDescending0.Name = "optSortDescending0"
        Me.optSortDescending0.Size = New System.Drawing.Size(100, 16)
        Me.optSortDescending0.TabIndex = 2
        Me.optSortDescending0.Text = "Descendente"
        Me.optSortDescending0.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'optSortAscending0
        '
        Me.optSortAscending0.Checked = True
        Me.optSortAscending0.Enabled = False
        Me.optSortAscending0.Location = New System.Drawing.Point(196, 16)
        Me.optSortAscending0.Name = "optSortAscending0"
        Me.optSortAscending0.Size = New System.Drawing.Size(88, 16)
        Me.optSortAscending0.TabIndex = 1
        Me.optSortAscending0.TabStop = True
        Me.optSortAscending0.Text = "Ascendente"
        Me.optSortAscending0.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'grbSort3
        '
        Me.grbSort3.BackColor = System.Drawing.Color.Transparent
        Me.grbSort3.Controls.Add(Me.cboSortColumn2)
        Me.grbSort3.Controls.Add(Me.optSortDescending2)
        Me.grbSort3.Controls.Add(Me.optSortAscending2)
        Me.grbSort3.Location = New System.Drawing.Point(47, 143)
        Me.grbSort3.Name = "grbSort3"
        Me.grbSort3.Size = New System.Drawing.Size(296, 64)
        Me.grbSort3.TabIndex = 24
        Me.grbSort3.Text = "por"
        Me.grbSort3.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'cboSortColumn2
        '
        Me.cboSortColumn2.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cboSortColumn2.Location = New System.Drawing.Point(8, 16)
        Me.cboSortColumn2.Name = "cboSortColumn2"
        Me.cboSortColumn2.Size = New System.Drawing.Size(176, 21)
        Me.cboSortColumn2.TabIndex = 4
        Me.cboSortColumn2.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'optSortDescending2
        '
        Me.optSortDescending2.Enabled = False
        Me.optSortDescending2.Location = New System.Drawing.Point(196, 36)
        Me.optSortDescending2.Name = "optSortDescending2"
        Me.optSortDescending2.Size = New System.Drawing.Size(100, 16)
        Me.optSortDescending2.TabIndex = 2
        Me.optSortDescending2.Text = "Descendente"
        Me.optSortDescending2.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'optSortAscending2
        '
        Me.optSortAscending2.Checked = True
        Me.optSortAscending2.Enabled = False
        Me.optSortAscending2.Location = New System.Drawing.Point(196, 16)
        Me.optSortAscending2.Name = "optSortAscending2"
        Me.optSortAscending2.Size = New System.Drawing.Size(88, 16)
        Me.optSortAscending2.TabIndex = 1
        Me.optSortAscending2.TabStop = True
        Me.optSortAscending2.Text = "Ascendente"
        Me.optSortAscending2.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'UiTabPage5
        '
        Me.UiTabPage5.Controls.Add(Me.UiGroupBox1)
        Me.UiTabPage5.Controls.Add(Me.cboExpandCollapse)
        Me.UiTabPage5.Controls.Add(Me.Label2)
        Me.UiTabPage5.Controls.Add(Me.btnClear)
        Me.UiTabPage5.Controls.Add(Me.GroupBox4)
        Me.UiTabPage5.Controls.Add(Me.GroupBox3)
        Me.UiTabPage5.Controls.Add(Me.GroupBox2)
        Me.UiTabPage5.Controls.Add(Me.GroupBox1)
        Me.UiTabPage5.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage5.Name = "UiTabPage5"
        Me.UiTabPage5.Size = New System.Drawing.Size(537, 348)
        Me.UiTabPage5.TabStop = True
        Me.UiTabPage5.Text = "Grupos"
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.UiGroupBox1.Controls.Add(Me.cboColumn4)
        Me.UiGroupBox1.Controls.Add(Me.optDescending4)
        Me.UiGroupBox1.Controls.Add(Me.optAscending4)
        Me.UiGroupBox1.Location = New System.Drawing.Point(56, 273)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Size = New System.Drawing.Size(296, 58)
        Me.UiGroupBox1.TabIndex = 31
        Me.UiGroupBox1.Text = "por"
        Me.UiGroupBox1.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'cboColumn4
        '
        Me.cboColumn4.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cboColumn4.Location = New System.Drawing.Point(8, 16)
        Me.cboColumn4.Name = "cboColumn4"
        Me.cboColumn4.Size = New System.Drawing.Size(184, 21)
        Me.cboColumn4.TabIndex = 10
        Me.cboColumn4.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'optDescending4
        '
        Me.optDescending4.Enabled = False
        Me.optDescending4.Location = New System.Drawing.Point(196, 36)
        Me.optDescending4.Name = "optDescending4"
        Me.optDescending4.Size = New System.Drawing.Size(100, 16)
        Me.optDescending4.TabIndex = 2
        Me.optDescending4.Text = "Descendente"
        Me.optDescending4.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'optAscending4
        '
        Me.optAscending4.Checked = True
        Me.optAscending4.Enabled = False
        Me.optAscending4.Location = New System.Drawing.Point(196, 16)
        Me.optAscending4.Name = "optAscending4"
        Me.optAscending4.Size = New System.Drawing.Size(88, 16)
        Me.optAscending4.TabIndex = 1
        Me.optAscending4.TabStop = True
        Me.optAscending4.Text = "Ascendente"
        Me.optAscending4.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cboExpandCollapse
        '
        Me.cboExpandCollapse.Location = New System.Drawing.Point(376, 308)
        Me.cboExpandCollapse.Name = "cboExpandCollapse"
        Me.cboExpandCollapse.Size = New System.Drawing.Size(152, 21)
        Me.cboExpandCollapse.TabIndex = 26
        Me.cboExpandCollapse.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(376, 284)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(123, 13)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "Extender/Contraer :"
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(392, 16)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(112, 40)
        Me.btnClear.TabIndex = 24
        Me.btnClear.Text = "Vaciar"
        Me.btnClear.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.cboColumn3)
        Me.GroupBox4.Controls.Add(Me.optDescending3)
        Me.GroupBox4.Controls.Add(Me.optAscending3)
        Me.GroupBox4.Location = New System.Drawing.Point(48, 208)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(296, 58)
        Me.GroupBox4.TabIndex = 27
        Me.GroupBox4.Text = "por"
        Me.GroupBox4.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'cboColumn3
        '
        Me.cboColumn3.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cboColumn3.Location = New System.Drawing.Point(8, 16)
        Me.cboColumn3.Name = "cboColumn3"
        Me.cboColumn3.Size = New System.Drawing.Size(184, 21)
        Me.cboColumn3.TabIndex = 10
        Me.cboColumn3.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'optDescending3
        '
        Me.optDescending3.Enabled = False
        Me.optDescending3.Location = New System.Drawing.Point(196, 36)
        Me.optDescending3.Name = "optDescending3"
        Me.optDescending3.Size = New System.Drawing.Size(100, 16)
        Me.optDescending3.TabIndex = 2
        Me.optDescending3.Text = "Descendente"
        Me.optDescending3.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'optAscending3
        '
        Me.optAscending3.Checked = True
        Me.optAscending3.Enabled = False
        Me.optAscending3.Location = New System.Drawing.Point(196, 16)
        Me.optAscending3.Name = "optAscending3"
        Me.optAscending3.Size = New System.Drawing.Size(88, 16)
        Me.optAscending3.TabIndex = 1
        Me.optAscending3.TabStop = True
        Me.optAscending3.Text = "Ascendente"
        Me.optAscending3.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.cboColumn2)
        Me.GroupBox3.Controls.Add(Me.optDescending2)
        Me.GroupBox3.Controls.Add(Me.optAscending2)
        Me.GroupBox3.Location = New System.Drawing.Point(40, 144)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(296, 56)
        Me.GroupBox3.TabIndex = 28
        Me.GroupBox3.Text = "por"
        Me.GroupBox3.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'cboColumn2
        '
        Me.cboColumn2.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cboColumn2.Location = New System.Drawing.Point(8, 16)
        Me.cboColumn2.Name = "cboColumn2"
        Me.cboColumn2.Size = New System.Drawing.Size(184, 21)
        Me.cboColumn2.TabIndex = 10
        Me.cboColumn2.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'optDescending2
        '
        Me.optDescending2.Enabled = False
        Me.optDescending2.Location = New System.Drawing.Point(196, 36)
        Me.optDescending2.Name = "optDescending2"
        Me.optDescending2.Size = New System.Drawing.Size(100, 16)
        Me.optDescending2.TabIndex = 2
        Me.optDescending2.Text = "Descendente"
        Me.optDescending2.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'optAscending2
        '
        Me.optAscending2.Checked = True
        Me.optAscending2.Enabled = False
        Me.optAscending2.Location = New System.Drawing.Point(196, 16)
        Me.optAscending2.Name = "optAscending2"
        Me.optAscending2.Size = New System.Drawing.Size(88, 16)
        Me.optAscending2.TabIndex = 1
        Me.optAscending2.TabStop = True
        Me.optAscending2.Text = "Ascendente"
        Me.optAscending2.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.cboColumn1)
        Me.GroupBox2.Controls.Add(Me.optDescending1)
        Me.GroupBox2.Controls.Add(Me.optAscending1)
        Me.GroupBox2.Location = New System.Drawing.Point(32, 72)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(296, 58)
        Me.GroupBox2.TabIndex = 29
        Me.GroupBox2.Text = "por"
        Me.GroupBox2.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'cboColumn1
        '
        Me.cboColumn1.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cboColumn1.Location = New System.Drawing.Point(8, 16)
        Me.cboColumn1.Name = "cboColumn1"
        Me.cboColumn1.Size = New System.Drawing.Size(184, 21)
        Me.cboColumn1.TabIndex = 10
        Me.cboColumn1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'optDescending1
        '
        Me.optDescending1.Enabled = False
        Me.optDescending1.Location = New System.Drawing.Point(196, 36)
        Me.optDescending1.Name = "optDescending1"
        Me.optDescending1.Size = New System.Drawing.Size(100, 16)
        Me.optDescending1.TabIndex = 2
        Me.optDescending1.Text = "Descendente"
        Me.optDescending1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'optAscending1
        '
        Me.optAscending1.Checked = True
        Me.optAscending1.Enabled = False
        Me.optAscending1.Location = New System.Drawing.Point(196, 16)
        Me.optAscending1.Name = "optAscending1"
        Me.optAscending1.Size = New System.Drawing.Size(88, 16)
        Me.optAscending1.TabIndex = 1
        Me.optAscending1.TabStop = True
        Me.optAscending1.Text = "Ascendente"
        Me.optAscending1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.optDescending0)
        Me.GroupBox1.Controls.Add(Me.optAscending0)
        Me.GroupBox1.Controls.Add(Me.cboColumn0)
        Me.GroupBox1.Location = New System.Drawing.Point(24, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(296, 56)
        Me.GroupBox1.TabIndex = 30
        Me.GroupBox1.Text = "Agrupar filas por"
        Me.GroupBox1.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'optDescending0
        '
        Me.optDescending0.Enabled = False
        Me.optDescending0.Location = New System.Drawing.Point(196, 36)
        Me.optDescending0.Name = "optDescending0"
        Me.optDescending0.Size = New System.Drawing.Size(100, 16)
        Me.optDescending0.TabIndex = 2
        Me.optDescending0.Text = "Descendente"
        Me.optDescending0.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'optAscending0
        '
        Me.optAscending0.Checked = True
        Me.optAscending0.Enabled = False
        Me.optAscending0.Location = New System.Drawing.Point(196, 16)
        Me.optAscending0.Name = "optAscending0"
        Me.optAscending0.Size = New System.Drawing.Size(88, 16)
        Me.optAscending0.TabIndex = 1
        Me.optAscending0.TabStop = True
        Me.optAscending0.Text = "Ascendente"
        Me.optAscending0.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cboColumn0
        '
        Me.cboColumn0.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cboColumn0.Location = New System.Drawing.Point(8, 16)
        Me.cboColumn0.Name = "cboColumn0"
        Me.cboColumn0.Size = New System.Drawing.Size(184, 21)
        Me.cboColumn0.TabIndex = 9
        Me.cboColumn0.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.bttOk)
        Me.Panel2.Controls.Add(Me.bttCancel)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 370)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(539, 51)
        Me.Panel2.TabIndex = 13
        '
        'bttOk
        '
        Me.bttOk.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.bttOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bttOk.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bttOk.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.bttOk.Location = New System.Drawing.Point(337, 9)
        Me.bttOk.Name = "bttOk"
        Me.bttOk.Size = New System.Drawing.Size(78, 32)
        Me.bttOk.TabIndex = 11
        Me.bttOk.Text = "Aceptar"
        Me.bttOk.UseThemes = True
        '
        'bttCancel
        '
        Me.bttCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.bttCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bttCancel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bttCancel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.bttCancel.Location = New System.Drawing.Point(433, 9)
        Me.bttCancel.Name = "bttCancel"
        Me.bttCancel.Size = New System.Drawing.Size(80, 32)
        Me.bttCancel.TabIndex = 12
        Me.bttCancel.Text = "Cancelar"
        Me.bttCancel.UseThemes = True
        '
        'GridConfig
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(539, 421)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GridConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuración"
        Me.excConditionName.ResumeLayout(False)
        Me.excConditionName.PerformLayout()
        Me.excConditionCriteria.ResumeLayout(False)
        Me.excConditionCriteria.PerformLayout()
        Me.excAppearance.ResumeLayout(False)
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTab1.ResumeLayout(False)
        Me.fontPage.ResumeLayout(False)
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox2.ResumeLayout(False)
        Me.colorsPage.ResumeLayout(False)
        Me.colorsPage.PerformLayout()
        Me.ExplorerBarContainerControl1.ResumeLayout(False)
        CType(Me.jsgConditions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.tabGridConfig, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabGridConfig.ResumeLayout(False)
        Me.UiTabPage1.ResumeLayout(False)
        Me.UiTabPage1.PerformLayout()
        CType(Me.UiGVisible, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGVisible.ResumeLayout(False)
        CType(Me.UiGHidden, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGHidden.ResumeLayout(False)
        CType(Me.grdVisibleCols, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdHiddenCols, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPage2.ResumeLayout(False)
        Me.UiTabPage2.PerformLayout()
        CType(Me.UIGFree, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UIGFree.ResumeLayout(False)
        CType(Me.UIGFrozen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UIGFrozen.ResumeLayout(False)
        CType(Me.grdFreeCols, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdFrozenCols, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPage3.ResumeLayout(False)
        CType(Me.ExplorerBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ExplorerBar1.ResumeLayout(False)
        CType(Me.ExplorerBar2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ExplorerBar2.ResumeLayout(False)
        Me.UiTabPage4.ResumeLayout(False)
        CType(Me.grbSort5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbSort5.ResumeLayout(False)
        CType(Me.grbSort4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbSort4.ResumeLayout(False)
        CType(Me.grbSort2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbSort2.ResumeLayout(False)
        CType(Me.grbSort1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbSort1.ResumeLayout(False)
        CType(Me.grbSort3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbSort3.ResumeLayout(False)
        Me.UiTabPage5.ResumeLayout(False)
        Me.UiTabPage5.PerformLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        CType(Me.GroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.GroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.GroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.GroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
