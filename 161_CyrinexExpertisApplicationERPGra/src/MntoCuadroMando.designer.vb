<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoCuadroMando
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Puede modificarse usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoCuadroMando))
        Me.MainManager = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.UIMainBar = New Janus.Windows.UI.CommandBars.UICommandBar()
        Me.CmdNuevaConfig2 = New Janus.Windows.UI.CommandBars.UICommand("CmdNuevaConfig")
        Me.CmdBorrarConfig2 = New Janus.Windows.UI.CommandBars.UICommand("CmdBorrarConfig")
        Me.Separator4 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.CmdGuardarConfig2 = New Janus.Windows.UI.CommandBars.UICommand("CmdGuardarConfig")
        Me.CmdCancelarConfig2 = New Janus.Windows.UI.CommandBars.UICommand("CmdCancelarConfig")
        Me.Separator5 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.CmdTextConfig1 = New Janus.Windows.UI.CommandBars.UICommand("CmdTextConfig")
        Me.CmdListConfig2 = New Janus.Windows.UI.CommandBars.UICommand("CmdListConfig")
        Me.CmdAreas2 = New Janus.Windows.UI.CommandBars.UICommand("CmdAreas")
        Me.Separator6 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.CmdParam2 = New Janus.Windows.UI.CommandBars.UICommand("CmdParam")
        Me.CmdConfig1 = New Janus.Windows.UI.CommandBars.UICommand("CmdConfig")
        Me.CmdConfig = New Janus.Windows.UI.CommandBars.UICommand("CmdConfig")
        Me.CmdListConfig = New Janus.Windows.UI.CommandBars.UICommand("CmdListConfig")
        Me.CmdNuevaConfig = New Janus.Windows.UI.CommandBars.UICommand("CmdNuevaConfig")
        Me.CmdGuardarConfig = New Janus.Windows.UI.CommandBars.UICommand("CmdGuardarConfig")
        Me.CmdBorrarConfig = New Janus.Windows.UI.CommandBars.UICommand("CmdBorrarConfig")
        Me.CmdParam = New Janus.Windows.UI.CommandBars.UICommand("CmdParam")
        Me.CmdTextConfig = New Janus.Windows.UI.CommandBars.UICommand("CmdTextConfig")
        Me.CmdAreas = New Janus.Windows.UI.CommandBars.UICommand("CmdAreas")
        Me.CmdCancelarConfig = New Janus.Windows.UI.CommandBars.UICommand("CmdCancelarConfig")
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.FrmCuadroMando = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.TableMain = New System.Windows.Forms.TableLayoutPanel()
        Me.FrmDesign = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.FrmControls = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.FlowCtrls = New System.Windows.Forms.FlowLayoutPanel()
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.BtnRefrescar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnClearControls = New Cyrinex.Expertis.Engine.UI.Button()
        Me.FrmColRow = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.ChkVerLineas = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.LblNumRows = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblNumCols = New Cyrinex.Expertis.Engine.UI.Label()
        Me.NumRows = New System.Windows.Forms.NumericUpDown()
        Me.NumCols = New System.Windows.Forms.NumericUpDown()
        Me.Tips = New System.Windows.Forms.ToolTip(Me.components)
        Me.FrmFiltrosGraficos = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.BtnFiltros = New Cyrinex.Expertis.Engine.UI.Button()
        CType(Me.MainManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UIMainBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopRebar1.SuspendLayout()
        Me.FrmCuadroMando.SuspendLayout()
        Me.FrmDesign.SuspendLayout()
        Me.FrmControls.SuspendLayout()
        Me.PnlButtons.suspendlayout()
        Me.FrmColRow.SuspendLayout()
        CType(Me.NumRows, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCols, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmFiltrosGraficos.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainManager
        '
        Me.MainManager.BottomRebar = Me.BottomRebar1
        Me.MainManager.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.UIMainBar})
        Me.MainManager.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.CmdConfig, Me.CmdListConfig, Me.CmdNuevaConfig, Me.CmdGuardarConfig, Me.CmdBorrarConfig, Me.CmdParam, Me.CmdTextConfig, Me.CmdAreas, Me.CmdCancelarConfig})
        Me.MainManager.ContainerControl = Me
        Me.MainManager.Id = New System.Guid("20792c44-36fd-40ac-8668-fc1e33327c87")
        Me.MainManager.LeftRebar = Me.LeftRebar1
        Me.MainManager.RightRebar = Me.RightRebar1
        Me.MainManager.TopRebar = Me.TopRebar1
        '
        'BottomRebar1
        '
        Me.BottomRebar1.CommandManager = Me.MainManager
        Me.BottomRebar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomRebar1.Location = New System.Drawing.Point(0, 459)
        Me.BottomRebar1.Name = "BottomRebar1"
        Me.BottomRebar1.Size = New System.Drawing.Size(909, 0)
        '
        'UIMainBar
        '
        Me.UIMainBar.CommandManager = Me.MainManager
        Me.UIMainBar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.CmdNuevaConfig2, Me.CmdBorrarConfig2, Me.Separator4, Me.CmdGuardarConfig2, Me.CmdCancelarConfig2, Me.Separator5, Me.CmdTextConfig1, Me.CmdListConfig2, Me.CmdAreas2, Me.Separator6, Me.CmdParam2, Me.CmdConfig1})
        Me.UIMainBar.FloatingLocation = New System.Drawing.Point(230, 160)
        Me.UIMainBar.FloatingSize = New System.Drawing.Size(149, 44)
        Me.UIMainBar.Key = "UIMainBar"
        Me.UIMainBar.Location = New System.Drawing.Point(0, 0)
        Me.UIMainBar.Name = "UIMainBar"
        Me.UIMainBar.RowIndex = 0
        Me.UIMainBar.Size = New System.Drawing.Size(599, 28)
        Me.UIMainBar.Text = "CommandBar1"
        '
        'CmdNuevaConfig2
        '
        Me.CmdNuevaConfig2.Key = "CmdNuevaConfig"
        Me.CmdNuevaConfig2.Name = "CmdNuevaConfig2"
        '
        'CmdBorrarConfig2
        '
        Me.CmdBorrarConfig2.Key = "CmdBorrarConfig"
        Me.CmdBorrarConfig2.Name = "CmdBorrarConfig2"
        '
        'Separator4
        '
        Me.Separator4.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator4.Key = "Separator"
        Me.Separator4.Name = "Separator4"
        '
        'CmdGuardarConfig2
        '
        Me.CmdGuardarConfig2.Key = "CmdGuardarConfig"
        Me.CmdGuardarConfig2.Name = "CmdGuardarConfig2"
        '
        'CmdCancelarConfig2
        '
        Me.CmdCancelarConfig2.Key = "CmdCancelarConfig"
        Me.CmdCancelarConfig2.Name = "CmdCancelarConfig2"
        '
        'Separator5
        '
        Me.Separator5.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator5.Key = "Separator"
        Me.Separator5.Name = "Separator5"
        '
        'CmdTextConfig1
        '
        Me.CmdTextConfig1.ControlValue = ""
        Me.CmdTextConfig1.Key = "CmdTextConfig"
        Me.CmdTextConfig1.Name = "CmdTextConfig1"
        '
        'CmdListConfig2
        '
        Me.CmdListConfig2.Key = "CmdListConfig"
        Me.CmdListConfig2.Name = "CmdListConfig2"
        '
        'CmdAreas2
        '
        Me.CmdAreas2.Key = "CmdAreas"
        Me.CmdAreas2.Name = "CmdAreas2"
        '
        'Separator6
        '
        Me.Separator6.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator6.Key = "Separator"
        Me.Separator6.Name = "Separator6"
        '
        'CmdParam2
        '
        Me.CmdParam2.Key = "CmdParam"
        Me.CmdParam2.Name = "CmdParam2"
        '
        'CmdConfig1
        '
        Me.CmdConfig1.Key = "CmdConfig"
        Me.CmdConfig1.Name = "CmdConfig1"
        '
        'CmdConfig
        '
        Me.CmdConfig.Icon = CType(resources.GetObject("CmdConfig.Icon"), System.Drawing.Icon)
        Me.CmdConfig.Key = "CmdConfig"
        Me.CmdConfig.Name = "CmdConfig"
        Me.CmdConfig.ToolTipText = "Configurar Cuadro Mando Actual"
        '
        'CmdListConfig
        '
        Me.CmdListConfig.CommandType = Janus.Windows.UI.CommandBars.CommandType.Popup
        Me.CmdListConfig.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.CmdListConfig.Icon = CType(resources.GetObject("CmdListConfig.Icon"), System.Drawing.Icon)
        Me.CmdListConfig.Key = "CmdListConfig"
        Me.CmdListConfig.Name = "CmdListConfig"
        Me.CmdListConfig.Text = "Configuraciones"
        Me.CmdListConfig.ToolTipText = "Listado de Configuraciones Guardadas"
        '
        'CmdNuevaConfig
        '
        Me.CmdNuevaConfig.Icon = CType(resources.GetObject("CmdNuevaConfig.Icon"), System.Drawing.Icon)
        Me.CmdNuevaConfig.Key = "CmdNuevaConfig"
        Me.CmdNuevaConfig.Name = "CmdNuevaConfig"
        Me.CmdNuevaConfig.ToolTipText = "Nueva Configuración"
        '
        'CmdGuardarConfig
        '
        Me.CmdGuardarConfig.Icon = CType(resources.GetObject("CmdGuardarConfig.Icon"), System.Drawing.Icon)
        Me.CmdGuardarConfig.Key = "CmdGuardarConfig"
        Me.CmdGuardarConfig.Name = "CmdGuardarConfig"
        Me.CmdGuardarConfig.ToolTipText = "Guardar Configuración Actual"
        Me.CmdGuardarConfig.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'CmdBorrarConfig
        '
        Me.CmdBorrarConfig.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.CmdBorrarConfig.Icon = CType(resources.GetObject("CmdBorrarConfig.Icon"), System.Drawing.Icon)
        Me.CmdBorrarConfig.Key = "CmdBorrarConfig"
        Me.CmdBorrarConfig.Name = "CmdBorrarConfig"
        Me.CmdBorrarConfig.ToolTipText = "Borrar Configuración Actual"
        '
        'CmdParam
        '
        Me.CmdParam.Icon = CType(resources.GetObject("CmdParam.Icon"), System.Drawing.Icon)
        Me.CmdParam.Key = "CmdParam"
        Me.CmdParam.Name = "CmdParam"
        Me.CmdParam.ToolTipText = "Configuración Gráficos / Grids / ..."
        Me.CmdParam.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'CmdTextConfig
        '
        Me.CmdTextConfig.CommandType = Janus.Windows.UI.CommandBars.CommandType.TextBox
        Me.CmdTextConfig.ControlValue = ""
        Me.CmdTextConfig.ControlWidth = 300
        Me.CmdTextConfig.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.CmdTextConfig.IsEditableControl = Janus.Windows.UI.InheritableBoolean.True
        Me.CmdTextConfig.Key = "CmdTextConfig"
        Me.CmdTextConfig.Name = "CmdTextConfig"
        Me.CmdTextConfig.ToolTipText = "Nombre Configuración Actual"
        '
        'CmdAreas
        '
        Me.CmdAreas.Checked = Janus.Windows.UI.InheritableBoolean.False
        Me.CmdAreas.CommandType = Janus.Windows.UI.CommandBars.CommandType.Popup
        Me.CmdAreas.Icon = CType(resources.GetObject("CmdAreas.Icon"), System.Drawing.Icon)
        Me.CmdAreas.Key = "CmdAreas"
        Me.CmdAreas.Name = "CmdAreas"
        Me.CmdAreas.Text = "Áreas"
        '
        'CmdCancelarConfig
        '
        Me.CmdCancelarConfig.Icon = CType(resources.GetObject("CmdCancelarConfig.Icon"), System.Drawing.Icon)
        Me.CmdCancelarConfig.Key = "CmdCancelarConfig"
        Me.CmdCancelarConfig.Name = "CmdCancelarConfig"
        Me.CmdCancelarConfig.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'LeftRebar1
        '
        Me.LeftRebar1.CommandManager = Me.MainManager
        Me.LeftRebar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar1.Location = New System.Drawing.Point(0, 28)
        Me.LeftRebar1.Name = "LeftRebar1"
        Me.LeftRebar1.Size = New System.Drawing.Size(0, 431)
        '
        'RightRebar1
        '
        Me.RightRebar1.CommandManager = Me.MainManager
        Me.RightRebar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar1.Location = New System.Drawing.Point(909, 28)
        Me.RightRebar1.Name = "RightRebar1"
        Me.RightRebar1.Size = New System.Drawing.Size(0, 431)
        '
        'TopRebar1
        '
        Me.TopRebar1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.UIMainBar})
        Me.TopRebar1.CommandManager = Me.MainManager
        Me.TopRebar1.Controls.Add(Me.UIMainBar)
        Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar1.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar1.Name = "TopRebar1"
        Me.TopRebar1.Size = New System.Drawing.Size(992, 28)
        '
        'FrmCuadroMando
        '
        Me.FrmCuadroMando.Controls.Add(Me.TableMain)
        Me.FrmCuadroMando.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmCuadroMando.Location = New System.Drawing.Point(0, 198)
        Me.FrmCuadroMando.Name = "FrmCuadroMando"
        Me.FrmCuadroMando.Size = New System.Drawing.Size(992, 418)
        Me.FrmCuadroMando.TabIndex = 4
        Me.FrmCuadroMando.TabStop = False
        Me.FrmCuadroMando.Text = "Cuadro de Mando:"
        '
        'TableMain
        '
        Me.TableMain.AllowDrop = True
        Me.TableMain.AutoScroll = True
        Me.TableMain.AutoSize = True
        Me.TableMain.ColumnCount = 5
        Me.TableMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableMain.Location = New System.Drawing.Point(3, 17)
        Me.TableMain.Name = "TableMain"
        Me.TableMain.RowCount = 5
        Me.TableMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableMain.Size = New System.Drawing.Size(986, 398)
        Me.TableMain.TabIndex = 0
        '
        'FrmDesign
        '
        Me.FrmDesign.Controls.Add(Me.FrmControls)
        Me.FrmDesign.Controls.Add(Me.FrmColRow)
        Me.FrmDesign.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmDesign.Location = New System.Drawing.Point(0, 28)
        Me.FrmDesign.Name = "FrmDesign"
        Me.FrmDesign.Size = New System.Drawing.Size(992, 118)
        Me.FrmDesign.TabIndex = 5
        Me.FrmDesign.TabStop = False
        Me.FrmDesign.Text = "Opciones de Diseño"
        Me.FrmDesign.Visible = False
        '
        'FrmControls
        '
        Me.FrmControls.Controls.Add(Me.FlowCtrls)
        Me.FrmControls.Controls.Add(Me.PnlButtons)
        Me.FrmControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmControls.Location = New System.Drawing.Point(164, 17)
        Me.FrmControls.Name = "FrmControls"
        Me.FrmControls.Size = New System.Drawing.Size(825, 98)
        Me.FrmControls.TabIndex = 1
        Me.FrmControls.TabStop = False
        Me.FrmControls.Text = "Controles"
        '
        'FlowCtrls
        '
        Me.FlowCtrls.AutoScroll = True
        Me.FlowCtrls.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowCtrls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowCtrls.Location = New System.Drawing.Point(3, 17)
        Me.FlowCtrls.Name = "FlowCtrls"
        Me.FlowCtrls.Size = New System.Drawing.Size(661, 78)
        Me.FlowCtrls.TabIndex = 4
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnRefrescar)
        Me.PnlButtons.Controls.Add(Me.BtnClearControls)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Right
        Me.PnlButtons.Location = New System.Drawing.Point(664, 17)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(158, 78)
        Me.PnlButtons.TabIndex = 5
        '
        'BtnRefrescar
        '
        Me.BtnRefrescar.Enabled = False
        Me.BtnRefrescar.ImageIndex = 1
        Me.BtnRefrescar.ImageList = Me.ImgList
        Me.BtnRefrescar.Location = New System.Drawing.Point(6, 9)
        Me.BtnRefrescar.Name = "BtnRefrescar"
        Me.BtnRefrescar.Size = New System.Drawing.Size(145, 30)
        Me.BtnRefrescar.TabIndex = 2
        Me.BtnRefrescar.Text = "Refrescar Controles"
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "delete2.ico")
        Me.ImgList.Images.SetKeyName(1, "refresh.ico")
        Me.ImgList.Images.SetKeyName(2, "find_selection.ico")
        '
        'BtnClearControls
        '
        Me.BtnClearControls.Enabled = False
        Me.BtnClearControls.ImageIndex = 0
        Me.BtnClearControls.ImageList = Me.ImgList
        Me.BtnClearControls.Location = New System.Drawing.Point(6, 45)
        Me.BtnClearControls.Name = "BtnClearControls"
        Me.BtnClearControls.Size = New System.Drawing.Size(145, 30)
        Me.BtnClearControls.TabIndex = 1
        Me.BtnClearControls.Text = "Borrar Controles"
        '
        'FrmColRow
        '
        Me.FrmColRow.Controls.Add(Me.ChkVerLineas)
        Me.FrmColRow.Controls.Add(Me.LblNumRows)
        Me.FrmColRow.Controls.Add(Me.LblNumCols)
        Me.FrmColRow.Controls.Add(Me.NumRows)
        Me.FrmColRow.Controls.Add(Me.NumCols)
        Me.FrmColRow.Dock = System.Windows.Forms.DockStyle.Left
        Me.FrmColRow.Location = New System.Drawing.Point(3, 17)
        Me.FrmColRow.Name = "FrmColRow"
        Me.FrmColRow.Size = New System.Drawing.Size(161, 98)
        Me.FrmColRow.TabIndex = 0
        Me.FrmColRow.TabStop = False
        Me.FrmColRow.Text = "Diseño Grid"
        '
        'ChkVerLineas
        '
        Me.ChkVerLineas.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkVerLineas.Checked = True
        Me.ChkVerLineas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkVerLineas.Location = New System.Drawing.Point(12, 69)
        Me.ChkVerLineas.Name = "ChkVerLineas"
        Me.ChkVerLineas.Size = New System.Drawing.Size(107, 23)
        Me.ChkVerLineas.TabIndex = 4
        Me.ChkVerLineas.Text = "Ver Líneas"
        '
        'LblNumRows
        '
        Me.LblNumRows.Location = New System.Drawing.Point(9, 49)
        Me.LblNumRows.Name = "LblNumRows"
        Me.LblNumRows.Size = New System.Drawing.Size(32, 13)
        Me.LblNumRows.TabIndex = 3
        Me.LblNumRows.Text = "Filas"
        '
        'LblNumCols
        '
        Me.LblNumCols.Location = New System.Drawing.Point(9, 22)
        Me.LblNumCols.Name = "LblNumCols"
        Me.LblNumCols.Size = New System.Drawing.Size(64, 13)
        Me.LblNumCols.TabIndex = 2
        Me.LblNumCols.Text = "Columnas"
        '
        'NumRows
        '
        Me.NumRows.Location = New System.Drawing.Point(103, 47)
        Me.NumRows.Maximum = New Decimal(New Integer() {25, 0, 0, 0})
        Me.NumRows.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumRows.Name = "NumRows"
        Me.NumRows.Size = New System.Drawing.Size(52, 21)
        Me.NumRows.TabIndex = 1
        Me.NumRows.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'NumCols
        '
        Me.NumCols.Location = New System.Drawing.Point(103, 20)
        Me.NumCols.Maximum = New Decimal(New Integer() {25, 0, 0, 0})
        Me.NumCols.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumCols.Name = "NumCols"
        Me.NumCols.Size = New System.Drawing.Size(52, 21)
        Me.NumCols.TabIndex = 0
        Me.NumCols.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Tips
        '
        Me.Tips.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'FrmFiltrosGraficos
        '
        Me.FrmFiltrosGraficos.Controls.Add(Me.BtnFiltros)
        Me.FrmFiltrosGraficos.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmFiltrosGraficos.Location = New System.Drawing.Point(0, 146)
        Me.FrmFiltrosGraficos.Name = "FrmFiltrosGraficos"
        Me.FrmFiltrosGraficos.Size = New System.Drawing.Size(992, 52)
        Me.FrmFiltrosGraficos.TabIndex = 6
        Me.FrmFiltrosGraficos.TabStop = False
        Me.FrmFiltrosGraficos.Text = "Filtros Gráficos"
        Me.FrmFiltrosGraficos.Visible = False
        '
        'BtnFiltros
        '
        Me.BtnFiltros.ImageIndex = 2
        Me.BtnFiltros.ImageList = Me.ImgList
        Me.BtnFiltros.Location = New System.Drawing.Point(15, 20)
        Me.BtnFiltros.Name = "BtnFiltros"
        Me.BtnFiltros.Size = New System.Drawing.Size(143, 23)
        Me.BtnFiltros.TabIndex = 0
        Me.BtnFiltros.Text = "Configurar Filtros"
        '
        'MntoCuadroMando
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(992, 616)
        Me.Controls.Add(Me.FrmCuadroMando)
        Me.Controls.Add(Me.FrmFiltrosGraficos)
        Me.Controls.Add(Me.FrmDesign)
        Me.Controls.Add(Me.TopRebar1)
        Me.HelpButton = False
        Me.Name = "MntoCuadroMando"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MntoCuadroMando"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.MainManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UIMainBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopRebar1.ResumeLayout(False)
        Me.FrmCuadroMando.ResumeLayout(False)
        Me.FrmCuadroMando.PerformLayout()
        Me.FrmDesign.ResumeLayout(False)
        Me.FrmControls.ResumeLayout(False)
        Me.PnlButtons.ResumeLayout(False)
        Me.FrmColRow.ResumeLayout(False)
        Me.FrmColRow.PerformLayout()
        CType(Me.NumRows, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCols, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmFiltrosGraficos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainManager As Janus.Windows.UI.CommandBars.UICommandManager
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents UIMainBar As Janus.Windows.UI.CommandBars.UICommandBar
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents FrmCuadroMando As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents TableMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents CmdConfig As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmdListConfig As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmdGuardarConfig As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmdBorrarConfig As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents FrmDesign As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmColRow As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblNumRows As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblNumCols As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NumRows As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCols As System.Windows.Forms.NumericUpDown
    Friend WithEvents FrmControls As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ChkVerLineas As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents BtnClearControls As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FlowCtrls As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents Tips As System.Windows.Forms.ToolTip
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents CmdNuevaConfig As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmdParam As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmdTextConfig As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmdAreas As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmdCancelarConfig As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents BtnRefrescar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmdNuevaConfig2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmdBorrarConfig2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator4 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmdGuardarConfig2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmdCancelarConfig2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator5 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmdTextConfig1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmdListConfig2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmdAreas2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator6 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmdParam2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents FrmFiltrosGraficos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents BtnFiltros As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmdConfig1 As Janus.Windows.UI.CommandBars.UICommand
End Class
