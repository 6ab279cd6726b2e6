Partial Class BdgTrazabilidadVinoAlbaranLote
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(BdgTrazabilidadVinoAlbaranLote))
        Me.pnlPaint = New PaintPanel
        Me.pnlCtrlFiltros = New System.Windows.Forms.Panel
        Me.fraFiltros = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cbxTipoOperacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTipoOperacionHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPorcentaje = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblPorcentaje = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlZoom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblReducir = New Cyrinex.Expertis.Engine.UI.Label
        Me.ZoomTrackBar = New System.Windows.Forms.TrackBar
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ullLote = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.NodeTooltip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ulbDescArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbIDFamilia = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbIDSubfamilia = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbDescCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.pnlPaint.SuspendLayout()
        Me.pnlCtrlFiltros.SuspendLayout()
        Me.fraFiltros.SuspendLayout()
        Me.pnlZoom.suspendlayout()
        CType(Me.ZoomTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.suspendlayout()
        '
        'ToolBar
        '
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.Size = New System.Drawing.Size(651, 42)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(784, 24)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.pnlPaint)
        Me.MainPanel.Controls.Add(Me.Panel1)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(776, 466)
        '
        'pnlPaint
        '
        Me.pnlPaint.AutoScroll = True
        Me.pnlPaint.Controls.Add(Me.pnlCtrlFiltros)
        Me.pnlPaint.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPaint.HScroll = False
        Me.pnlPaint.Location = New System.Drawing.Point(0, 40)
        Me.pnlPaint.Name = "pnlPaint"
        Me.pnlPaint.Size = New System.Drawing.Size(776, 426)
        Me.pnlPaint.TabIndex = 13
        Me.pnlPaint.VScroll = False
        '
        'pnlCtrlFiltros
        '
        Me.pnlCtrlFiltros.Controls.Add(Me.fraFiltros)
        Me.pnlCtrlFiltros.Controls.Add(Me.pnlZoom)
        Me.pnlCtrlFiltros.Location = New System.Drawing.Point(120, 23)
        Me.pnlCtrlFiltros.Name = "pnlCtrlFiltros"
        Me.pnlCtrlFiltros.Size = New System.Drawing.Size(306, 396)
        Me.pnlCtrlFiltros.TabIndex = 5
        Me.pnlCtrlFiltros.Visible = False
        '
        'fraFiltros
        '
        Me.fraFiltros.Controls.Add(Me.cbxTipoOperacion)
        Me.fraFiltros.Controls.Add(Me.lblTipoOperacionHasta)
        Me.fraFiltros.Controls.Add(Me.txtPorcentaje)
        Me.fraFiltros.Controls.Add(Me.lblPorcentaje)
        Me.fraFiltros.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraFiltros.Location = New System.Drawing.Point(0, 64)
        Me.fraFiltros.Name = "fraFiltros"
        Me.fraFiltros.Size = New System.Drawing.Size(306, 80)
        Me.fraFiltros.TabIndex = 4
        Me.fraFiltros.TabStop = False
        Me.fraFiltros.Text = "Filtros"
        '
        'cbxTipoOperacion
        '
        Me.cbxTipoOperacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDTipoOperacion""><Caption>Tipo Operación</Caption><DataMember>IDTipoOperacion</DataMember><Key>IDTipoOperacion</Key><Position>0</Position><Visible>False</Visible></Column0><Column1 ID=""DescTipoOperacion""><Caption>Desc.</Caption><DataMember>DescTipoOperacion</DataMember><Key>DescTipoOperacion</Key><Position>1</Position></Column1></Columns><GroupCondition ID="""" /></RootTable><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxFormatStyle><PredefinedStyle>GroupByBoxFormatStyle</PredefinedStyle></GroupByBoxFormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdit><ColumnAutoResize>True</ColumnAutoResize><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><DisplayMember>DescTipoOperacion</DisplayMember><ValueMember>IDTipoOperacion</ValueMember></GridEXLayoutData>"
        Me.cbxTipoOperacion.DesignTimeLayout = GridEXLayout1
        Me.cbxTipoOperacion.DisplayMember = "DescTipoOperacion"
        Me.cbxTipoOperacion.Location = New System.Drawing.Point(112, 48)
        Me.cbxTipoOperacion.Name = "cbxTipoOperacion"
        Me.cbxTipoOperacion.SelectedIndex = -1
        Me.cbxTipoOperacion.SelectedItem = Nothing
        Me.cbxTipoOperacion.Size = New System.Drawing.Size(186, 21)
        Me.cbxTipoOperacion.TabIndex = 7
        Me.cbxTipoOperacion.Value = Nothing
        Me.cbxTipoOperacion.ValueMember = "IDTipoOperacion"
        '
        'lblTipoOperacionHasta
        '
        Me.lblTipoOperacionHasta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTipoOperacionHasta.AutoSize = False
        Me.lblTipoOperacionHasta.Location = New System.Drawing.Point(11, 48)
        Me.lblTipoOperacionHasta.Name = "lblTipoOperacionHasta"
        Me.lblTipoOperacionHasta.Size = New System.Drawing.Size(95, 25)
        Me.lblTipoOperacionHasta.TabIndex = 18
        Me.lblTipoOperacionHasta.Text = "Tipo Operación Hasta"
        '
        'txtPorcentaje
        '
        Me.txtPorcentaje.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPorcentaje.Location = New System.Drawing.Point(112, 24)
        Me.txtPorcentaje.Name = "txtPorcentaje"
        Me.txtPorcentaje.Size = New System.Drawing.Size(186, 21)
        Me.txtPorcentaje.TabIndex = 6
        '
        'lblPorcentaje
        '
        Me.lblPorcentaje.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPorcentaje.Location = New System.Drawing.Point(11, 24)
        Me.lblPorcentaje.Name = "lblPorcentaje"
        Me.lblPorcentaje.Size = New System.Drawing.Size(87, 17)
        Me.lblPorcentaje.TabIndex = 16
        Me.lblPorcentaje.Text = "Porcentaje >="
        '
        'pnlZoom
        '
        Me.pnlZoom.Controls.Add(Me.lblReducir)
        Me.pnlZoom.Controls.Add(Me.ZoomTrackBar)
        Me.pnlZoom.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlZoom.Location = New System.Drawing.Point(0, 0)
        Me.pnlZoom.Name = "pnlZoom"
        Me.pnlZoom.Size = New System.Drawing.Size(306, 64)
        Me.pnlZoom.TabIndex = 3
        '
        'lblReducir
        '
        Me.lblReducir.Location = New System.Drawing.Point(0, 0)
        Me.lblReducir.Name = "lblReducir"
        Me.lblReducir.Size = New System.Drawing.Size(47, 17)
        Me.lblReducir.TabIndex = 3
        Me.lblReducir.Text = "Reducir"
        '
        'ZoomTrackBar
        '
        Me.ZoomTrackBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ZoomTrackBar.Location = New System.Drawing.Point(8, 24)
        Me.ZoomTrackBar.Minimum = 1
        Me.ZoomTrackBar.Name = "ZoomTrackBar"
        Me.ZoomTrackBar.Size = New System.Drawing.Size(290, 45)
        Me.ZoomTrackBar.TabIndex = 2
        Me.ZoomTrackBar.Value = 10
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ulbDescCliente)
        Me.Panel1.Controls.Add(Me.ulbIDSubfamilia)
        Me.Panel1.Controls.Add(Me.ulbIDFamilia)
        Me.Panel1.Controls.Add(Me.ulbDescArticulo)
        Me.Panel1.Controls.Add(Me.ullLote)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(776, 40)
        Me.Panel1.TabIndex = 12
        '
        'ullLote
        '
        Me.TryDataBinding(Me.ullLote, New System.Windows.Forms.Binding("Text", Me, "Lote"))
        Me.ullLote.Location = New System.Drawing.Point(215, 8)
        Me.ullLote.Name = "ullLote"
        Me.ullLote.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'ulbDescArticulo
        '
        Me.TryDataBinding(Me.ulbDescArticulo, New System.Windows.Forms.Binding("Text", Me, "DescArticulo"))
        Me.ulbDescArticulo.Location = New System.Drawing.Point(8, 8)
        Me.ulbDescArticulo.Name = "ulbDescArticulo"
        Me.ulbDescArticulo.Size = New System.Drawing.Size(200, 23)
        Me.ulbDescArticulo.TabIndex = 1
        '
        'ulbIDFamilia
        '
        Me.TryDataBinding(Me.ulbIDFamilia, New System.Windows.Forms.Binding("Text", Me, "IDFamilia"))
        Me.ulbIDFamilia.Location = New System.Drawing.Point(320, 8)
        Me.ulbIDFamilia.Name = "ulbIDFamilia"
        Me.ulbIDFamilia.Size = New System.Drawing.Size(94, 23)
        Me.ulbIDFamilia.TabIndex = 2
        '
        'ulbIDSubfamilia
        '
        Me.TryDataBinding(Me.ulbIDSubfamilia, New System.Windows.Forms.Binding("Text", Me, "IDSubfamilia"))
        Me.ulbIDSubfamilia.Location = New System.Drawing.Point(421, 8)
        Me.ulbIDSubfamilia.Name = "ulbIDSubfamilia"
        Me.ulbIDSubfamilia.Size = New System.Drawing.Size(93, 23)
        Me.ulbIDSubfamilia.TabIndex = 3
        '
        'ulbDescCliente
        '
        Me.TryDataBinding(Me.ulbDescCliente, New System.Windows.Forms.Binding("Text", Me, "DescCliente"))
        Me.ulbDescCliente.Location = New System.Drawing.Point(520, 8)
        Me.ulbDescCliente.Name = "ulbDescCliente"
        Me.ulbDescCliente.Size = New System.Drawing.Size(248, 23)
        Me.ulbDescCliente.TabIndex = 4
        '
        'BdgTrazabilidadVinoAlbaranLote
        '
        Me.AllowNewCommand = False
        Me.AllowDeleteCommand = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(784, 566)
        Me.EntityName = "AlbaranVentaLote"
        Me.Name = "BdgTrazabilidadVinoAlbaranLote"
        Me.NavigationFields = "IDLineaLote"
        Me.Text = "BdgTrazabilidadVinoAlbaranLote"
        Me.ViewName = "vBdgMntoTrazabilidadAV"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.pnlPaint.ResumeLayout(False)
        Me.pnlCtrlFiltros.ResumeLayout(False)
        Me.fraFiltros.ResumeLayout(False)
        Me.pnlZoom.ResumeLayout(False)
        CType(Me.ZoomTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlPaint As PaintPanel
    Friend WithEvents Panel1 As Engine.UI.Panel
    Friend WithEvents pnlCtrlFiltros As System.Windows.Forms.Panel
    Friend WithEvents fraFiltros As Engine.UI.Frame
    Friend WithEvents cbxTipoOperacion As Engine.UI.ComboBox
    Friend WithEvents lblTipoOperacionHasta As Engine.UI.Label
    Friend WithEvents txtPorcentaje As Engine.UI.NumericTextBox
    Friend WithEvents lblPorcentaje As Engine.UI.Label
    Friend WithEvents pnlZoom As Engine.UI.Panel
    Friend WithEvents lblReducir As Engine.UI.Label
    Friend WithEvents ZoomTrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents NodeTooltip As System.Windows.Forms.ToolTip
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ullLote As Engine.UI.UnderLineLabel
    Friend WithEvents ulbDescArticulo As Engine.UI.UnderLineLabel
    Friend WithEvents ulbIDFamilia As Engine.UI.UnderLineLabel
    Friend WithEvents ulbIDSubfamilia As Engine.UI.UnderLineLabel
    Friend WithEvents ulbDescCliente As Engine.UI.UnderLineLabel
End Class
