Option Strict Off
Option Explicit On

Partial Class ProveedorValoracion
#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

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

    Friend WithEvents PFilter As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FilterPanel As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Grid As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents PTab As System.Windows.Forms.Panel
    Friend WithEvents TvDetalles As System.Windows.Forms.TreeView
    Friend WithEvents TbcConsulta As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TbpCalificacion As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TbpDetalle As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents LblCalificacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents UlblCalificacion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvCalificacion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ClbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents UlblProveedor As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents PnlInfo As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FrmColor As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblInfo As Cyrinex.Expertis.Engine.UI.Label
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ProveedorValoracion))
        Me.TbcConsulta = New Cyrinex.Expertis.Engine.UI.Tab()
        Me.TbpCalificacion = New Janus.Windows.UI.Tab.UITabPage()
        Me.Grid = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.TbpDetalle = New Janus.Windows.UI.Tab.UITabPage()
        Me.TvDetalles = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PFilter = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FilterPanel = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.LblCalificacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblProveedor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ClbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.UlblCalificacion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.AdvCalificacion = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ClbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.UlblProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.AdvProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.PTab = New System.Windows.Forms.Panel()
        Me.PnlInfo = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FrmColor = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.LblInfo = New Cyrinex.Expertis.Engine.UI.Label()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.TbcConsulta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TbcConsulta.SuspendLayout()
        Me.TbpCalificacion.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TbpDetalle.SuspendLayout()
        Me.PFilter.suspendlayout()
        Me.FilterPanel.SuspendLayout()
        Me.PTab.SuspendLayout()
        Me.PnlInfo.suspendlayout()
        Me.FrmColor.SuspendLayout()
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(250, 26)
        '
        'Menubar
        '
        Me.Menubar.Name = "Menubar"
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.PTab)
        Me.MainPanel.Controls.Add(Me.PFilter)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(680, 353)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(680, 353)
        '
        'TbcConsulta
        '
        Me.TbcConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TbcConsulta.Controls.Add(Me.TbpCalificacion)
        Me.TbcConsulta.Controls.Add(Me.TbpDetalle)
        Me.TbcConsulta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbcConsulta.Location = New System.Drawing.Point(0, 0)
        Me.TbcConsulta.Name = "TbcConsulta"
        Me.TbcConsulta.Size = New System.Drawing.Size(680, 209)
        Me.TbcConsulta.TabIndex = 0
        Me.TbcConsulta.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TbpCalificacion, Me.TbpDetalle})
        Me.TbcConsulta.UseThemes = True
        '
        'TbpCalificacion
        '
        Me.TbpCalificacion.Controls.Add(Me.Grid)
        Me.TbpCalificacion.Key = "Calificacion"
        Me.TbpCalificacion.Location = New System.Drawing.Point(1, 22)
        Me.TbpCalificacion.Name = "TbpCalificacion"
        Me.TbpCalificacion.Size = New System.Drawing.Size(678, 186)
        Me.TbpCalificacion.TabIndex = 0
        Me.TbpCalificacion.Text = "Calificación Proveedor"
        '
        'Grid
        '
        Me.Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDProveedor""><Caption>Proveedor</Caption><DataMember>IDProveedor</DataMember><Key>IDProveedor</Key><Position>0</Position></Column0><Column1 ID=""DescProveedor""><Caption>Descripción</Caption><DataMember>DescProveedor</DataMember><Key>DescProveedor</Key><Position>1</Position></Column1><Column2 ID=""FechaUltimaCalificacion""><Caption>Ultima Calif.</Caption><DataMember>FechaUltimaCalificacion</DataMember><DefaultGroupFormatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType><FormatString>d</FormatString><Key>FechaUltimaCalificacion</Key><Position>2</Position></Column2><Column3 ID=""FechaDesdeCalificada""><Caption>Calif. Desde</Caption><DataMember>FechaDesdeCalificada</DataMember><DefaultGroupFormatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType><FormatString>d</FormatString><Key>FechaDesdeCalificada</Key><Position>3</Position></Column3><Column4 ID=""FechaHastaCalificada""><Caption>Calif. Hasta</Caption><DataMember>FechaHastaCalificada</DataMember><DefaultGroupFormatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType><FormatString>d</FormatString><Key>FechaHastaCalificada</Key><Position>4</Position></Column4><Column5 ID=""ResultadoActual""><Caption>Resultado Actual</Caption><DataMember>ResultadoActual</DataMember><Key>ResultadoActual</Key><Position>5</Position><TextAlignment>Far</TextAlignment></Column5><Column6 ID=""IDCalificacion""><Caption>Calificación Actual</Caption><DataMember>IDCalificacion</DataMember><Key>IDCalificacion</Key><Position>6</Position></Column6><Column7 ID=""Homologable""><Caption>Homologable</Caption><ColumnType>CheckBox</ColumnType><DataMember>Homologable</DataMember><EditType>CheckBox</EditType><Key>Homologable</Key><Position>7</Position><Visible>False</Visible></Column7><Column8 ID=""IDCalificacionNueva""><Caption>Nueva</Caption><DataMember>IDCalificacionNueva</DataMember><Key>IDCalificacionNueva</Key><Position>8</Position></Column8><Column9 ID=""IDCalificacionFinal""><Caption>Final</Caption><DataMember>IDCalificacionFinal</DataMember><Key>IDCalificacionFinal</Key><Position>9</Position></Column9><Column10 ID=""ResultadoActualCC""><Caption>Resultado Actual CC</Caption><DataMember>ResultadoActualCC</DataMember><Key>ResultadoActualCC</Key><Position>10</Position><TextAlignment>Far</TextAlignment></Column10><Column11 ID=""IDCalificacionCC""><Caption>Calificación Actual CC</Caption><DataMember>IDCalificacionCC</DataMember><Key>IDCalificacionCC</Key><Position>11</Position></Column11><Column12 ID=""IDCalificacionNuevaCC""><Caption>Calificación Nueva CC</Caption><DataMember>IDCalificacionNuevaCC</DataMember><Key>IDCalificacionNuevaCC</Key><Position>12</Position></Column12><Column13 ID=""IDCalificacionFinalCC""><Caption>Calificación Final CC</Caption><DataMember>IDCalificacionFinalCC</DataMember><Key>IDCalificacionFinalCC</Key><Position>13</Position></Column13></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "Proveedor"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDProveedor"
        Me.Grid.Location = New System.Drawing.Point(0, 0)
        Me.Grid.Name = "Grid"
        Me.Grid.PrimaryDataFields = Nothing
        Me.Grid.SecondaryDataFields = Nothing
        Me.Grid.Size = New System.Drawing.Size(678, 186)
        Me.Grid.TabIndex = 0
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vFrmProveedorValoracion"
        '
        'TbpDetalle
        '
        Me.TbpDetalle.Controls.Add(Me.TvDetalles)
        Me.TbpDetalle.Key = "Detalle"
        Me.TbpDetalle.Location = New System.Drawing.Point(1, 22)
        Me.TbpDetalle.Name = "TbpDetalle"
        Me.TbpDetalle.Size = New System.Drawing.Size(678, 186)
        Me.TbpDetalle.TabIndex = 1
        Me.TbpDetalle.Text = "Detalle Calificación"
        '
        'TvDetalles
        '
        Me.TvDetalles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TvDetalles.ImageList = Me.ImageList1
        Me.TvDetalles.Location = New System.Drawing.Point(0, 0)
        Me.TvDetalles.Name = "TvDetalles"
        Me.TvDetalles.Size = New System.Drawing.Size(678, 186)
        Me.TvDetalles.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'PFilter
        '
        Me.PFilter.Controls.Add(Me.FilterPanel)
        Me.PFilter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PFilter.Location = New System.Drawing.Point(0, 241)
        Me.PFilter.Name = "PFilter"
        Me.PFilter.Size = New System.Drawing.Size(680, 112)
        Me.PFilter.TabIndex = 1
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.LblCalificacion)
        Me.FilterPanel.Controls.Add(Me.LblProveedor)
        Me.FilterPanel.Controls.Add(Me.LblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaHasta)
        Me.FilterPanel.Controls.Add(Me.UlblCalificacion)
        Me.FilterPanel.Controls.Add(Me.AdvCalificacion)
        Me.FilterPanel.Controls.Add(Me.LblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.ClbFechaDesde)
        Me.FilterPanel.Controls.Add(Me.UlblProveedor)
        Me.FilterPanel.Controls.Add(Me.AdvProveedor)
        Me.FilterPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FilterPanel.Location = New System.Drawing.Point(0, 0)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(680, 112)
        Me.FilterPanel.TabIndex = 0
        Me.FilterPanel.TabStop = False
        Me.FilterPanel.Text = "Criterios de Selección"
        '
        'LblCalificacion
        '
        Me.LblCalificacion.Location = New System.Drawing.Point(8, 56)
        Me.LblCalificacion.Name = "LblCalificacion"
        Me.LblCalificacion.Size = New System.Drawing.Size(68, 17)
        Me.LblCalificacion.TabIndex = 19
        Me.LblCalificacion.Text = "Calificación"
        Me.LblCalificacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblProveedor
        '
        Me.LblProveedor.Location = New System.Drawing.Point(8, 24)
        Me.LblProveedor.Name = "LblProveedor"
        Me.LblProveedor.Size = New System.Drawing.Size(62, 17)
        Me.LblProveedor.TabIndex = 18
        Me.LblProveedor.Text = "Proveedor"
        Me.LblProveedor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(280, 88)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(37, 17)
        Me.LblFechaHasta.TabIndex = 10
        Me.LblFechaHasta.Text = "Hasta"
        Me.LblFechaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaHasta
        '
        Me.ClbFechaHasta.Location = New System.Drawing.Point(328, 86)
        Me.ClbFechaHasta.Name = "ClbFechaHasta"
        Me.ClbFechaHasta.Size = New System.Drawing.Size(104, 21)
        Me.ClbFechaHasta.TabIndex = 3
        '
        'UlblCalificacion
        '
        Me.UlblCalificacion.Location = New System.Drawing.Point(184, 56)
        Me.UlblCalificacion.Name = "UlblCalificacion"
        Me.UlblCalificacion.Size = New System.Drawing.Size(344, 21)
        Me.UlblCalificacion.TabIndex = 15
        '
        'AdvCalificacion
        '
        Me.AdvCalificacion.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCalificacion", Me.UlblCalificacion)})
        Me.AdvCalificacion.EntityName = "Calificacion"
        Me.AdvCalificacion.Location = New System.Drawing.Point(80, 56)
        Me.AdvCalificacion.Name = "AdvCalificacion"
        Me.AdvCalificacion.PrimaryDataFields = "IDCalificacion"
        Me.AdvCalificacion.SecondaryDataFields = "IDCalificacion"
        Me.AdvCalificacion.Size = New System.Drawing.Size(100, 21)
        Me.AdvCalificacion.TabIndex = 1
        Me.AdvCalificacion.ViewName = "tbMaestroCalificacion"
        '
        'LblFechaDesde
        '
        Me.LblFechaDesde.Location = New System.Drawing.Point(8, 88)
        Me.LblFechaDesde.Name = "LblFechaDesde"
        Me.LblFechaDesde.Size = New System.Drawing.Size(144, 17)
        Me.LblFechaDesde.TabIndex = 16
        Me.LblFechaDesde.Text = "Fecha Calificación Desde"
        Me.LblFechaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaDesde
        '
        Me.ClbFechaDesde.Location = New System.Drawing.Point(168, 86)
        Me.ClbFechaDesde.Name = "ClbFechaDesde"
        Me.ClbFechaDesde.Size = New System.Drawing.Size(104, 21)
        Me.ClbFechaDesde.TabIndex = 2
        '
        'UlblProveedor
        '
        Me.UlblProveedor.Location = New System.Drawing.Point(184, 24)
        Me.UlblProveedor.Name = "UlblProveedor"
        Me.UlblProveedor.Size = New System.Drawing.Size(344, 21)
        Me.UlblProveedor.TabIndex = 17
        '
        'AdvProveedor
        '
        Me.AdvProveedor.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescProveedor", Me.UlblProveedor)})
        Me.AdvProveedor.DisplayField = "IDProveedor"
        Me.AdvProveedor.EntityName = "Proveedor"
        Me.AdvProveedor.Location = New System.Drawing.Point(80, 24)
        Me.AdvProveedor.Name = "AdvProveedor"
        Me.AdvProveedor.PrimaryDataFields = "IDProveedor"
        Me.AdvProveedor.SecondaryDataFields = "IDProveedor"
        Me.AdvProveedor.Size = New System.Drawing.Size(100, 21)
        Me.AdvProveedor.TabIndex = 0
        Me.AdvProveedor.ViewName = "tbMaestroProveedor"
        '
        'PTab
        '
        Me.PTab.Controls.Add(Me.TbcConsulta)
        Me.PTab.Controls.Add(Me.PnlInfo)
        Me.PTab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PTab.Location = New System.Drawing.Point(0, 0)
        Me.PTab.Name = "PTab"
        Me.PTab.Size = New System.Drawing.Size(680, 241)
        Me.PTab.TabIndex = 2
        '
        'PnlInfo
        '
        Me.PnlInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PnlInfo.Controls.Add(Me.FrmColor)
        Me.PnlInfo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlInfo.Location = New System.Drawing.Point(0, 209)
        Me.PnlInfo.Name = "PnlInfo"
        Me.PnlInfo.Size = New System.Drawing.Size(680, 32)
        Me.PnlInfo.TabIndex = 1
        Me.PnlInfo.Visible = False
        '
        'FrmColor
        '
        Me.FrmColor.Controls.Add(Me.LblInfo)
        Me.FrmColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmColor.Location = New System.Drawing.Point(0, 0)
        Me.FrmColor.Name = "FrmColor"
        Me.FrmColor.Size = New System.Drawing.Size(676, 28)
        Me.FrmColor.TabIndex = 0
        Me.FrmColor.TabStop = False
        '
        'LblInfo
        '
        Me.LblInfo.Location = New System.Drawing.Point(166, 8)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(0, 17)
        Me.LblInfo.TabIndex = 2
        Me.LblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ProveedorValoracion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(688, 437)
        Me.Name = "ProveedorValoracion"
        Me.Text = "ProveedorValoracion40"
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.TbcConsulta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TbcConsulta.ResumeLayout(False)
        Me.TbpCalificacion.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TbpDetalle.ResumeLayout(False)
        Me.PFilter.ResumeLayout(False)
        Me.FilterPanel.ResumeLayout(False)
        Me.PTab.ResumeLayout(False)
        Me.PnlInfo.ResumeLayout(False)
        Me.FrmColor.ResumeLayout(False)

    End Sub

#End Region

End Class
