<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgTrazabillidadVino
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents NodeTooltip As System.Windows.Forms.ToolTip
    Friend WithEvents CabPnl As System.Windows.Forms.Panel
    Friend WithEvents Deposito As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ZoomTrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents ControlsPnl As System.Windows.Forms.Panel
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FilterFrm As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents PrcntjTxt As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents TipoOperacionCbo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents VinoCtxMnu As System.Windows.Forms.ContextMenu
    Friend WithEvents OperacionesMnu As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents BtnRefreshFiltros As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents pnlPaint As PaintPanel
    Friend WithEvents pnlCtlOrigenVino As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BdgOrigenVino1 As BdgOrigenVino
    Friend WithEvents GridVinosEnDeposito As Cyrinex.Expertis.Engine.UI.GridBase
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridVinosEnDeposito_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(BdgTrazabillidadVino))
        GridVinosEnDeposito_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.NodeTooltip = New System.Windows.Forms.ToolTip(Me.components)
        Me.CabPnl = New System.Windows.Forms.Panel
        Me.Deposito = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.pnlPaint = New PaintPanel
        Me.pnlCtlOrigenVino = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BdgOrigenVino1 = New BdgOrigenVino
        Me.ControlsPnl = New System.Windows.Forms.Panel
        Me.FilterFrm = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.TipoOperacionCbo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.BtnRefreshFiltros = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PrcntjTxt = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ZoomTrackBar = New System.Windows.Forms.TrackBar
        Me.GridVinosEnDeposito = New Cyrinex.Expertis.Engine.UI.GridBase
        Me.VinoCtxMnu = New System.Windows.Forms.ContextMenu
        Me.OperacionesMnu = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.CabPnl.SuspendLayout()
        Me.pnlPaint.SuspendLayout()
        Me.pnlCtlOrigenVino.SuspendLayout()
        Me.ControlsPnl.SuspendLayout()
        Me.FilterFrm.SuspendLayout()
        CType(Me.ZoomTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridVinosEnDeposito, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Ok
        '
        Me.Ok.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Cancel
        '
        Me.Cancel.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'ToolBar
        '
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.Size = New System.Drawing.Size(563, 42)
        '
        'NewRow
        '
        Me.NewRow.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(880, 24)
        '
        'Delete
        '
        Me.Delete.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanel
        '
        Me.MainPanel.AutoScroll = True
        Me.MainPanel.Controls.Add(Me.pnlPaint)
        Me.MainPanel.Controls.Add(Me.CabPnl)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(872, 401)
        '
        'CabPnl
        '
        Me.CabPnl.Controls.Add(Me.Deposito)
        Me.CabPnl.Dock = System.Windows.Forms.DockStyle.Top
        Me.CabPnl.Location = New System.Drawing.Point(0, 0)
        Me.CabPnl.Name = "CabPnl"
        Me.CabPnl.Size = New System.Drawing.Size(872, 24)
        Me.CabPnl.TabIndex = 0
        '
        'Deposito
        '
        Me.TryDataBinding(Me.Deposito, New System.Windows.Forms.Binding("Text", Me, "DescDeposito"))
        Me.Deposito.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Deposito.Location = New System.Drawing.Point(0, 0)
        Me.Deposito.Name = "Deposito"
        Me.Deposito.Size = New System.Drawing.Size(872, 24)
        Me.Deposito.TabIndex = 0
        '
        'pnlPaint
        '
        Me.pnlPaint.AutoScroll = True
        Me.pnlPaint.Controls.Add(Me.pnlCtlOrigenVino)
        Me.pnlPaint.Controls.Add(Me.ControlsPnl)
        Me.pnlPaint.Controls.Add(Me.GridVinosEnDeposito)
        Me.pnlPaint.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPaint.HScroll = False
        Me.pnlPaint.Location = New System.Drawing.Point(0, 24)
        Me.pnlPaint.Name = "pnlPaint"
        Me.pnlPaint.Size = New System.Drawing.Size(872, 377)
        Me.pnlPaint.TabIndex = 1
        Me.pnlPaint.VScroll = False
        '
        'pnlCtlOrigenVino
        '
        Me.pnlCtlOrigenVino.Controls.Add(Me.BdgOrigenVino1)
        Me.pnlCtlOrigenVino.Location = New System.Drawing.Point(311, 51)
        Me.pnlCtlOrigenVino.Name = "pnlCtlOrigenVino"
        Me.pnlCtlOrigenVino.Size = New System.Drawing.Size(251, 274)
        Me.pnlCtlOrigenVino.TabIndex = 2
        Me.pnlCtlOrigenVino.Visible = False
        '
        'BdgOrigenVino1
        '
        Me.BdgOrigenVino1.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.BdgOrigenVino1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BdgOrigenVino1.Location = New System.Drawing.Point(0, 0)
        Me.BdgOrigenVino1.Name = "BdgOrigenVino1"
        Me.BdgOrigenVino1.Size = New System.Drawing.Size(251, 274)
        Me.BdgOrigenVino1.TabIndex = 1
        '
        'ControlsPnl
        '
        Me.ControlsPnl.Controls.Add(Me.FilterFrm)
        Me.ControlsPnl.Controls.Add(Me.Label1)
        Me.ControlsPnl.Controls.Add(Me.ZoomTrackBar)
        Me.ControlsPnl.Location = New System.Drawing.Point(96, 120)
        Me.ControlsPnl.Name = "ControlsPnl"
        Me.ControlsPnl.Size = New System.Drawing.Size(152, 248)
        Me.ControlsPnl.TabIndex = 1
        Me.ControlsPnl.Visible = False
        '
        'FilterFrm
        '
        Me.FilterFrm.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FilterFrm.Controls.Add(Me.Label3)
        Me.FilterFrm.Controls.Add(Me.TipoOperacionCbo)
        Me.FilterFrm.Controls.Add(Me.BtnRefreshFiltros)
        Me.FilterFrm.Controls.Add(Me.PrcntjTxt)
        Me.FilterFrm.Controls.Add(Me.Label2)
        Me.FilterFrm.Location = New System.Drawing.Point(0, 72)
        Me.FilterFrm.Name = "FilterFrm"
        Me.FilterFrm.Size = New System.Drawing.Size(152, 136)
        Me.FilterFrm.TabIndex = 2
        Me.FilterFrm.TabStop = False
        Me.FilterFrm.Text = "Filtros"
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Location = New System.Drawing.Point(8, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(126, 17)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Tipo Operación Hasta"
        '
        'TipoOperacionCbo
        '
        Me.TipoOperacionCbo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDTipoOperacion"">" & _
            "<Caption>Tipo Operación</Caption><DataMember>IDTipoOperacion</DataMember><Key>IDTipoOperacion</Key>" & _
            "<Position>0</Position><Visible>False</Visible></Column0><Column1 ID=""DescTipoOperacion"">" & _
            "<Caption>Desc.</Caption><DataMember>DescTipoOperacion</DataMember><Key>DescTipoOperacion</Key>" & _
            "<Position>1</Position></Column1></Columns><GroupCondition ID="""" /></RootTable>" & _
            "<RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormatStyle>" & _
            "<LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle>" & _
            "<CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle>" & _
            "<GroupByBoxFormatStyle><PredefinedStyle>GroupByBoxFormatStyle</PredefinedStyle></GroupByBoxFormatStyle>" & _
            "<GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle>" & _
            "<GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle>" & _
            "<HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle>" & _
            "<PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle>" & _
            "<RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle>" & _
            "<SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle>" & _
            "<SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle>" & _
            "<WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor>" & _
            "<ControlStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle>" & _
            "<AllowEdit>False</AllowEdit><ColumnAutoResize>True</ColumnAutoResize><ExpandableGroups>False</ExpandableGroups>" & _
            "<GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection>" & _
            "<DisplayMember>DescTipoOperacion</DisplayMember><ValueMember>IDTipoOperacion</ValueMember></GridEXLayoutData>"
        Me.TipoOperacionCbo.DesignTimeLayout = GridEXLayout1
        Me.TipoOperacionCbo.DisplayMember = "DescTipoOperacion"
        Me.TipoOperacionCbo.Location = New System.Drawing.Point(8, 104)
        Me.TipoOperacionCbo.Name = "TipoOperacionCbo"
        Me.TipoOperacionCbo.SelectedIndex = -1
        Me.TipoOperacionCbo.SelectedItem = Nothing
        Me.TipoOperacionCbo.Size = New System.Drawing.Size(136, 21)
        Me.TipoOperacionCbo.TabIndex = 3
        Me.TipoOperacionCbo.Value = Nothing
        Me.TipoOperacionCbo.ValueMember = "IDTipoOperacion"
        '
        'BtnRefreshFiltros
        '
        Me.BtnRefreshFiltros.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnRefreshFiltros.ImageIndex = 2
        Me.BtnRefreshFiltros.ImageList = Me.ImageList1
        Me.BtnRefreshFiltros.Location = New System.Drawing.Point(120, 48)
        Me.BtnRefreshFiltros.Name = "BtnRefreshFiltros"
        Me.BtnRefreshFiltros.Size = New System.Drawing.Size(24, 24)
        Me.BtnRefreshFiltros.TabIndex = 2
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'PrcntjTxt
        '
        Me.PrcntjTxt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PrcntjTxt.Location = New System.Drawing.Point(104, 24)
        Me.PrcntjTxt.Name = "PrcntjTxt"
        Me.PrcntjTxt.Size = New System.Drawing.Size(40, 21)
        Me.PrcntjTxt.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Location = New System.Drawing.Point(8, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 17)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Porcentaje >="
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Reducir"
        '
        'ZoomTrackBar
        '
        Me.ZoomTrackBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ZoomTrackBar.Location = New System.Drawing.Point(0, 24)
        Me.ZoomTrackBar.Minimum = 1
        Me.ZoomTrackBar.Name = "ZoomTrackBar"
        Me.ZoomTrackBar.Size = New System.Drawing.Size(160, 45)
        Me.ZoomTrackBar.TabIndex = 0
        Me.ZoomTrackBar.Value = 10
        '
        'GridVinosEnDeposito
        '
        Me.GridVinosEnDeposito.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridVinosEnDeposito.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridVinosEnDeposito.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridVinosEnDeposito_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true"">" & _
            "<Column0 ID=""IDDeposito""><Caption>IDDeposito</Caption><DataMember>IDDeposito</DataMember><Key>IDDeposito</Key><Position>0</Position><Visible>False</Visible></Column0>" & _
            "<Column1 ID=""IDArticulo""><Caption>Artículo</Caption><DataMember>IDArticulo</DataMember><Key>IDArticulo</Key><Position>1</Position></Column1>" & _
            "<Column2 ID=""Lote""><Caption>Lote</Caption><DataMember>Lote</DataMember><Key>Lote</Key><Position>2</Position><Width>81</Width></Column2>" & _
            "<Column3 ID=""Cantidad""><Caption>Cantidad</Caption><DataMember>Cantidad</DataMember><HeaderAlignment>Far</HeaderAlignment><Key>Cantidad</Key><Position>3</Position><TextAlignment>Far</TextAlignment><Width>84</Width></Column3>" & _
            "<Column4 ID=""IDUdMedida""><Caption>Ud. Artículo</Caption><DataMember>IDUdMedida</DataMember><EditType>NoEdit</EditType><Key>IDUdMedida</Key><Position>4</Position><Width>82</Width></Column4>" & _
            "<Column5 ID=""Litros""><Caption>Litros</Caption><DataMember>Litros</DataMember><EditType>NoEdit</EditType><HeaderAlignment>Far</HeaderAlignment><Key>Litros</Key><Position>5</Position><TextAlignment>Far</TextAlignment><Width>78</Width></Column5>" & _
            "<Column6 ID=""IDVino""><Caption>IDVino</Caption><DataMember>IDVino</DataMember><Key>IDVino</Key><Position>6</Position><Visible>False</Visible></Column6>" & _
            "<Column7 ID=""Fecha""><Caption>Fecha Vino</Caption><DataMember>Fecha</DataMember><EditType>NoEdit</EditType><Key>Fecha</Key><Position>7</Position><Width>84</Width></Column7>" & _
            "<Column8 ID=""DiasD""><Caption>Días Depósito</Caption><DataMember>DiasD</DataMember><EditType>NoEdit</EditType><HeaderAlignment>Far</HeaderAlignment><Key>DiasD</Key><Position>8</Position><TextAlignment>Far</TextAlignment><Width>95</Width></Column8>" & _
            "<Column9 ID=""DiasBa""><Caption>Días Barrica</Caption><DataMember>DiasBa</DataMember><EditType>NoEdit</EditType><HeaderAlignment>Far</HeaderAlignment><Key>DiasBa</Key><Position>9</Position><TextAlignment>Far</TextAlignment><Width>95</Width></Column9>" & _
            "<Column10 ID=""DiasBo""><Caption>Días Botella</Caption><DataMember>DiasBo</DataMember><EditType>NoEdit</EditType><HeaderAlignment>Far</HeaderAlignment><Key>DiasBo</Key><Position>10</Position><TextAlignment>Far</TextAlignment><Width>95</Width></Column10>" & _
            "</Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.GridVinosEnDeposito.DesignTimeLayout = GridVinosEnDeposito_DesignTimeLayout
        Me.GridVinosEnDeposito.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Default
        Me.GridVinosEnDeposito.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridVinosEnDeposito.Location = New System.Drawing.Point(368, 184)
        Me.GridVinosEnDeposito.Name = "GridVinosEnDeposito"
        Me.GridVinosEnDeposito.Size = New System.Drawing.Size(424, 160)
        Me.GridVinosEnDeposito.TabIndex = 0
        Me.GridVinosEnDeposito.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridVinosEnDeposito.Visible = False
        '
        'VinoCtxMnu
        '
        Me.VinoCtxMnu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.OperacionesMnu, Me.MenuItem1})
        '
        'OperacionesMnu
        '
        Me.OperacionesMnu.Index = 0
        Me.OperacionesMnu.Text = "Operaciones"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 1
        Me.MenuItem1.Text = "-"
        '
        'BdgTrazabillidadVino
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(880, 501)
        Me.EntityName = "BdgDeposito"
        Me.Name = "BdgTrazabillidadVino"
        Me.NavigationFields = "IDDeposito"
        Me.ViewName = "tbBdgDeposito"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.CabPnl.ResumeLayout(False)
        Me.pnlPaint.ResumeLayout(False)
        Me.pnlCtlOrigenVino.ResumeLayout(False)
        Me.ControlsPnl.ResumeLayout(False)
        Me.FilterFrm.ResumeLayout(False)
        CType(Me.ZoomTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridVinosEnDeposito, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
