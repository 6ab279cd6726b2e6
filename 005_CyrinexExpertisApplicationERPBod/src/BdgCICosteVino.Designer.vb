Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgCICosteVino
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Dispose para limpiar la lista de objetos creados
    ' y liberar recursos Nativos
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If

            Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of Integer)(AddressOf Cyrinex.Expertis.Business.Bodega.BdgCosteVino.FreeVOArticuloSocket, IdSocket)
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
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim Grid_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridVinos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridVinos_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim cbxEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxActivo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboFabrica_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCICosteVino))
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advDescTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDSubfamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDSubfamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridVinos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.Label9 = New Cyrinex.Expertis.Engine.UI.Label
        Me.CldFechaH = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.Label8 = New Cyrinex.Expertis.Engine.UI.Label
        Me.cldFechaImputacionesD = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.Panel2 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.cldFechaFabricaD = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.chkHcoCostesDetallado = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkHcoCostes = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkFiltroLocal = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblAsterisco = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbDiferenciaHasta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblDiferenciaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbDiferenciaDesde = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblDiferenciaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblActivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.advIDFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cbxActivo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.advEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.advFormato = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFormato = New Cyrinex.Expertis.Engine.UI.Label
        Me.advCategoria = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCategoria = New Cyrinex.Expertis.Engine.UI.Label
        Me.advMarca = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblMarca = New Cyrinex.Expertis.Engine.UI.Label
        Me.advColor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblColor = New Cyrinex.Expertis.Engine.UI.Label
        Me.advAnada = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblAnada = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboFabrica = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblFabrica = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.Panel1.suspendlayout()
        CType(Me.GridVinos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.suspendlayout()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxActivo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFabrica, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.cboFabrica)
        Me.FilterPanel.Controls.Add(Me.lblFabrica)
        Me.FilterPanel.Controls.Add(Me.advEmpresa)
        Me.FilterPanel.Controls.Add(Me.lblEmpresa)
        Me.FilterPanel.Controls.Add(Me.advFormato)
        Me.FilterPanel.Controls.Add(Me.lblFormato)
        Me.FilterPanel.Controls.Add(Me.advCategoria)
        Me.FilterPanel.Controls.Add(Me.lblCategoria)
        Me.FilterPanel.Controls.Add(Me.advMarca)
        Me.FilterPanel.Controls.Add(Me.lblMarca)
        Me.FilterPanel.Controls.Add(Me.advColor)
        Me.FilterPanel.Controls.Add(Me.lblColor)
        Me.FilterPanel.Controls.Add(Me.advAnada)
        Me.FilterPanel.Controls.Add(Me.lblAnada)
        Me.FilterPanel.Controls.Add(Me.cbxActivo)
        Me.FilterPanel.Controls.Add(Me.cbxEstado)
        Me.FilterPanel.Controls.Add(Me.lblActivo)
        Me.FilterPanel.Controls.Add(Me.lblEstado)
        Me.FilterPanel.Controls.Add(Me.NtbDiferenciaDesde)
        Me.FilterPanel.Controls.Add(Me.LblDiferenciaDesde)
        Me.FilterPanel.Controls.Add(Me.NtbDiferenciaHasta)
        Me.FilterPanel.Controls.Add(Me.LblDiferenciaHasta)
        Me.FilterPanel.Controls.Add(Me.lblAsterisco)
        Me.FilterPanel.Controls.Add(Me.chkFiltroLocal)
        Me.FilterPanel.Controls.Add(Me.advIDSubfamilia)
        Me.FilterPanel.Controls.Add(Me.advIDFamilia)
        Me.FilterPanel.Controls.Add(Me.advDescTipo)
        Me.FilterPanel.Controls.Add(Me.advIDArticulo)
        Me.FilterPanel.Controls.Add(Me.Label3)
        Me.FilterPanel.Controls.Add(Me.Label2)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.lblIDSubfamilia)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 295)
        Me.FilterPanel.Size = New System.Drawing.Size(752, 175)
        Me.FilterPanel.TabIndex = 3
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.Panel2)
        Me.CIMntoGridPanel.Controls.Add(Me.Splitter1)
        Me.CIMntoGridPanel.Controls.Add(Me.Panel1)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(752, 295)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Panel1, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Splitter1, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Panel2, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Grid_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance"), Object)
        Grid_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {Grid_DesignTimeLayout_Reference_0})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "BdgCosteVino"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDARticulo"
        Me.Grid.Location = New System.Drawing.Point(0, 82)
        Me.Grid.SecondaryDataFields = "IDArticulo"
        Me.Grid.Size = New System.Drawing.Size(752, 95)
        Me.Grid.TabIndex = 1
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vBdgCICosteVino"
        '
        'CheckAll
        '
        Me.CheckAll.Icon = CType(resources.GetObject("CheckAll.Icon"), System.Drawing.Icon)
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Icon = CType(resources.GetObject("UncheckAll.Icon"), System.Drawing.Icon)
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Icon = CType(resources.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Icon = CType(resources.GetObject("ShowAllCheckedItems.Icon"), System.Drawing.Icon)
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ClearFilter
        '
        Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        '
        'Export
        '
        Me.Export.Icon = CType(resources.GetObject("Export.Icon"), System.Drawing.Icon)
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(320, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(752, 470)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(752, 470)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Artículo"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Tipo"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(240, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Familia"
        '
        'advIDArticulo
        '
        Me.advIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDArticulo.EntityName = "Articulo"
        Me.advIDArticulo.Location = New System.Drawing.Point(86, 18)
        Me.advIDArticulo.Name = "advIDArticulo"
        Me.advIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.advIDArticulo.Size = New System.Drawing.Size(130, 23)
        Me.advIDArticulo.TabIndex = 0
        '
        'advDescTipo
        '
        Me.TryDataBinding(Me.advDescTipo, New System.Windows.Forms.Binding("Text", Me, "IDTipo", True))
        Me.advDescTipo.DisabledBackColor = System.Drawing.Color.White
        Me.advDescTipo.EntityName = "TipoArticulo"
        Me.advDescTipo.Location = New System.Drawing.Point(86, 43)
        Me.advDescTipo.Name = "advDescTipo"
        Me.advDescTipo.SecondaryDataFields = "IDTipo"
        Me.advDescTipo.Size = New System.Drawing.Size(130, 23)
        Me.advDescTipo.TabIndex = 3
        '
        'lblIDSubfamilia
        '
        Me.lblIDSubfamilia.Location = New System.Drawing.Point(506, 48)
        Me.lblIDSubfamilia.Name = "lblIDSubfamilia"
        Me.lblIDSubfamilia.Size = New System.Drawing.Size(67, 13)
        Me.lblIDSubfamilia.TabIndex = 9
        Me.lblIDSubfamilia.Text = "Subfamilia"
        '
        'advIDSubfamilia
        '
        Me.advIDSubfamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advIDSubfamilia.EntityName = "Subfamilia"
        Me.advIDSubfamilia.Location = New System.Drawing.Point(610, 43)
        Me.advIDSubfamilia.Name = "advIDSubfamilia"
        Me.advIDSubfamilia.SecondaryDataFields = "IDSubfamilia"
        Me.advIDSubfamilia.Size = New System.Drawing.Size(130, 23)
        Me.advIDSubfamilia.TabIndex = 5
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GridVinos)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 187)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(752, 108)
        Me.Panel1.TabIndex = 1
        '
        'GridVinos
        '
        Me.GridVinos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridVinos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridVinos.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridVinos_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridVinos_DesignTimeLayout_Reference_0.Instance"), Object)
        GridVinos_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridVinos_DesignTimeLayout_Reference_0})
        GridVinos_DesignTimeLayout.LayoutString = resources.GetString("GridVinos_DesignTimeLayout.LayoutString")
        Me.GridVinos.DesignTimeLayout = GridVinos_DesignTimeLayout
        Me.GridVinos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridVinos.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridVinos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextCell
        Me.GridVinos.EntityName = Nothing
        Me.GridVinos.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridVinos.ImageList = Me.ImageList1
        Me.GridVinos.Location = New System.Drawing.Point(0, 0)
        Me.GridVinos.Name = "GridVinos"
        Me.GridVinos.PrimaryDataFields = Nothing
        Me.GridVinos.SecondaryDataFields = Nothing
        Me.GridVinos.Size = New System.Drawing.Size(752, 108)
        Me.GridVinos.TabIndex = 2
        Me.GridVinos.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridVinos.ViewName = Nothing
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "book_blue_add.ico")
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.PowderBlue
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter1.Location = New System.Drawing.Point(0, 177)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(752, 10)
        Me.Splitter1.TabIndex = 2
        Me.Splitter1.TabStop = False
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(9, 59)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(256, 13)
        Me.Label9.TabIndex = 37
        Me.Label9.Text = "Fecha Hasta (Vino, Imputaciones y Fábrica)"
        '
        'CldFechaH
        '
        Me.CldFechaH.DisabledBackColor = System.Drawing.Color.White
        Me.CldFechaH.Location = New System.Drawing.Point(272, 55)
        Me.CldFechaH.Name = "CldFechaH"
        Me.CldFechaH.Size = New System.Drawing.Size(106, 21)
        Me.CldFechaH.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(9, 11)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(161, 13)
        Me.Label8.TabIndex = 39
        Me.Label8.Text = "Fecha Imputaciones Desde"
        '
        'cldFechaImputacionesD
        '
        Me.cldFechaImputacionesD.DisabledBackColor = System.Drawing.Color.White
        Me.cldFechaImputacionesD.Location = New System.Drawing.Point(272, 7)
        Me.cldFechaImputacionesD.Name = "cldFechaImputacionesD"
        Me.cldFechaImputacionesD.Size = New System.Drawing.Size(106, 21)
        Me.cldFechaImputacionesD.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.cldFechaFabricaD)
        Me.Panel2.Controls.Add(Me.chkHcoCostesDetallado)
        Me.Panel2.Controls.Add(Me.chkHcoCostes)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.CldFechaH)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.cldFechaImputacionesD)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(752, 82)
        Me.Panel2.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(9, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(125, 13)
        Me.Label4.TabIndex = 43
        Me.Label4.Text = "Fecha Fábrica Desde"
        '
        'cldFechaFabricaD
        '
        Me.cldFechaFabricaD.DisabledBackColor = System.Drawing.Color.White
        Me.cldFechaFabricaD.Location = New System.Drawing.Point(272, 31)
        Me.cldFechaFabricaD.Name = "cldFechaFabricaD"
        Me.cldFechaFabricaD.Size = New System.Drawing.Size(106, 21)
        Me.cldFechaFabricaD.TabIndex = 1
        '
        'chkHcoCostesDetallado
        '
        Me.chkHcoCostesDetallado.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkHcoCostesDetallado.Enabled = False
        Me.chkHcoCostesDetallado.Location = New System.Drawing.Point(416, 33)
        Me.chkHcoCostesDetallado.Name = "chkHcoCostesDetallado"
        Me.chkHcoCostesDetallado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkHcoCostesDetallado.Size = New System.Drawing.Size(329, 31)
        Me.chkHcoCostesDetallado.TabIndex = 4
        Me.chkHcoCostesDetallado.TabStop = False
        Me.chkHcoCostesDetallado.Text = "Guardar Histórico de Costes Detallado (Materiales, Centros, Compras, Estancia, El" & _
            "aboración, etc.)"
        Me.chkHcoCostesDetallado.TextVerticalAlignment = Janus.Windows.EditControls.TextAlignment.Near
        '
        'chkHcoCostes
        '
        Me.chkHcoCostes.Enabled = False
        Me.chkHcoCostes.Location = New System.Drawing.Point(416, 9)
        Me.chkHcoCostes.Name = "chkHcoCostes"
        Me.chkHcoCostes.Size = New System.Drawing.Size(329, 16)
        Me.chkHcoCostes.TabIndex = 3
        Me.chkHcoCostes.TabStop = False
        Me.chkHcoCostes.Text = "Guardar Histórico de Costes por Artículo y Vino"
        '
        'chkFiltroLocal
        '
        Me.chkFiltroLocal.Location = New System.Drawing.Point(11, 151)
        Me.chkFiltroLocal.Name = "chkFiltroLocal"
        Me.chkFiltroLocal.Size = New System.Drawing.Size(208, 16)
        Me.chkFiltroLocal.TabIndex = 15
        Me.chkFiltroLocal.Text = "Filtrar sobre los datos calculados"
        '
        'lblAsterisco
        '
        Me.lblAsterisco.Location = New System.Drawing.Point(489, 153)
        Me.lblAsterisco.Name = "lblAsterisco"
        Me.lblAsterisco.Size = New System.Drawing.Size(254, 13)
        Me.lblAsterisco.TabIndex = 11
        Me.lblAsterisco.Text = "*Sólo se aplican sobre los datos calculados"
        Me.lblAsterisco.Visible = False
        '
        'NtbDiferenciaHasta
        '
        Me.NtbDiferenciaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.NtbDiferenciaHasta.Location = New System.Drawing.Point(610, 19)
        Me.NtbDiferenciaHasta.Name = "NtbDiferenciaHasta"
        Me.NtbDiferenciaHasta.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.ClearAlways
        Me.NtbDiferenciaHasta.Size = New System.Drawing.Size(130, 21)
        Me.NtbDiferenciaHasta.TabIndex = 2
        '
        'LblDiferenciaHasta
        '
        Me.LblDiferenciaHasta.Location = New System.Drawing.Point(506, 23)
        Me.LblDiferenciaHasta.Name = "LblDiferenciaHasta"
        Me.LblDiferenciaHasta.Size = New System.Drawing.Size(103, 13)
        Me.LblDiferenciaHasta.TabIndex = 12
        Me.LblDiferenciaHasta.Text = "% Dif. Precio <="
        Me.LblDiferenciaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbDiferenciaDesde
        '
        Me.NtbDiferenciaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.NtbDiferenciaDesde.Location = New System.Drawing.Point(344, 19)
        Me.NtbDiferenciaDesde.Name = "NtbDiferenciaDesde"
        Me.NtbDiferenciaDesde.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.ClearAlways
        Me.NtbDiferenciaDesde.Size = New System.Drawing.Size(130, 21)
        Me.NtbDiferenciaDesde.TabIndex = 1
        '
        'LblDiferenciaDesde
        '
        Me.LblDiferenciaDesde.Location = New System.Drawing.Point(240, 23)
        Me.LblDiferenciaDesde.Name = "LblDiferenciaDesde"
        Me.LblDiferenciaDesde.Size = New System.Drawing.Size(103, 13)
        Me.LblDiferenciaDesde.TabIndex = 14
        Me.LblDiferenciaDesde.Text = "% Dif. Precio >="
        Me.LblDiferenciaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(8, 72)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblEstado.TabIndex = 15
        Me.lblEstado.Text = "Estado"
        '
        'lblActivo
        '
        Me.lblActivo.Location = New System.Drawing.Point(240, 72)
        Me.lblActivo.Name = "lblActivo"
        Me.lblActivo.Size = New System.Drawing.Size(42, 13)
        Me.lblActivo.TabIndex = 17
        Me.lblActivo.Text = "Activo"
        '
        'cbxEstado
        '
        cbxEstado_DesignTimeLayout.LayoutString = resources.GetString("cbxEstado_DesignTimeLayout.LayoutString")
        Me.cbxEstado.DesignTimeLayout = cbxEstado_DesignTimeLayout
        Me.cbxEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEstado.DisplayMember = "IDEstado"
        Me.cbxEstado.EntityName = "ArticuloEstado"
        Me.cbxEstado.Location = New System.Drawing.Point(86, 68)
        Me.cbxEstado.Name = "cbxEstado"
        Me.cbxEstado.SecondaryDataFields = "IDEstado"
        Me.cbxEstado.SelectedIndex = -1
        Me.cbxEstado.SelectedItem = Nothing
        Me.cbxEstado.Size = New System.Drawing.Size(130, 21)
        Me.cbxEstado.TabIndex = 6
        Me.cbxEstado.ValueMember = "IDEstado"
        '
        'advIDFamilia
        '
        Me.advIDFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFamilia.EntityName = "Familia"
        Me.advIDFamilia.Location = New System.Drawing.Point(344, 43)
        Me.advIDFamilia.Name = "advIDFamilia"
        Me.advIDFamilia.SecondaryDataFields = "IDFamilia"
        Me.advIDFamilia.Size = New System.Drawing.Size(130, 23)
        Me.advIDFamilia.TabIndex = 4
        '
        'cbxActivo
        '
        cbxActivo_DesignTimeLayout.LayoutString = resources.GetString("cbxActivo_DesignTimeLayout.LayoutString")
        Me.cbxActivo.DesignTimeLayout = cbxActivo_DesignTimeLayout
        Me.cbxActivo.DisabledBackColor = System.Drawing.Color.White
        Me.cbxActivo.Location = New System.Drawing.Point(344, 68)
        Me.cbxActivo.Name = "cbxActivo"
        Me.cbxActivo.SelectedIndex = -1
        Me.cbxActivo.SelectedItem = Nothing
        Me.cbxActivo.Size = New System.Drawing.Size(130, 21)
        Me.cbxActivo.TabIndex = 7
        '
        'advEmpresa
        '
        Me.advEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advEmpresa.EntityName = "RHEmpresa"
        Me.advEmpresa.Location = New System.Drawing.Point(610, 116)
        Me.advEmpresa.Name = "advEmpresa"
        Me.advEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advEmpresa.Size = New System.Drawing.Size(130, 23)
        Me.advEmpresa.TabIndex = 14
        '
        'lblEmpresa
        '
        Me.lblEmpresa.Location = New System.Drawing.Point(506, 121)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblEmpresa.TabIndex = 35
        Me.lblEmpresa.Text = "Empresa"
        '
        'advFormato
        '
        Me.advFormato.DisabledBackColor = System.Drawing.Color.White
        Me.advFormato.EntityName = "BdgFormato"
        Me.advFormato.Location = New System.Drawing.Point(344, 116)
        Me.advFormato.Name = "advFormato"
        Me.advFormato.SecondaryDataFields = "IDFormato"
        Me.advFormato.Size = New System.Drawing.Size(130, 23)
        Me.advFormato.TabIndex = 13
        '
        'lblFormato
        '
        Me.lblFormato.Location = New System.Drawing.Point(240, 122)
        Me.lblFormato.Name = "lblFormato"
        Me.lblFormato.Size = New System.Drawing.Size(54, 13)
        Me.lblFormato.TabIndex = 33
        Me.lblFormato.Text = "Formato"
        '
        'advCategoria
        '
        Me.advCategoria.DisabledBackColor = System.Drawing.Color.White
        Me.advCategoria.EntityName = "BdgCategoriaVino"
        Me.advCategoria.Location = New System.Drawing.Point(86, 116)
        Me.advCategoria.Name = "advCategoria"
        Me.advCategoria.SecondaryDataFields = "IDCategoriaVino"
        Me.advCategoria.Size = New System.Drawing.Size(130, 23)
        Me.advCategoria.TabIndex = 12
        '
        'lblCategoria
        '
        Me.lblCategoria.Location = New System.Drawing.Point(8, 122)
        Me.lblCategoria.Name = "lblCategoria"
        Me.lblCategoria.Size = New System.Drawing.Size(63, 13)
        Me.lblCategoria.TabIndex = 31
        Me.lblCategoria.Text = "Categoría"
        '
        'advMarca
        '
        Me.advMarca.DisabledBackColor = System.Drawing.Color.White
        Me.advMarca.EntityName = "MarcaComercial"
        Me.advMarca.Location = New System.Drawing.Point(610, 91)
        Me.advMarca.Name = "advMarca"
        Me.advMarca.SecondaryDataFields = "IDMarcaComercial"
        Me.advMarca.Size = New System.Drawing.Size(130, 23)
        Me.advMarca.TabIndex = 11
        '
        'lblMarca
        '
        Me.lblMarca.Location = New System.Drawing.Point(506, 96)
        Me.lblMarca.Name = "lblMarca"
        Me.lblMarca.Size = New System.Drawing.Size(41, 13)
        Me.lblMarca.TabIndex = 30
        Me.lblMarca.Text = "Marca"
        '
        'advColor
        '
        Me.advColor.DisabledBackColor = System.Drawing.Color.White
        Me.advColor.EntityName = "BdgColorVino"
        Me.advColor.Location = New System.Drawing.Point(344, 91)
        Me.advColor.Name = "advColor"
        Me.advColor.SecondaryDataFields = "IDColorVino"
        Me.advColor.Size = New System.Drawing.Size(130, 23)
        Me.advColor.TabIndex = 10
        '
        'lblColor
        '
        Me.lblColor.Location = New System.Drawing.Point(240, 96)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(67, 13)
        Me.lblColor.TabIndex = 29
        Me.lblColor.Text = "Color Vino"
        '
        'advAnada
        '
        Me.advAnada.DisabledBackColor = System.Drawing.Color.White
        Me.advAnada.EntityName = "BdgAnada"
        Me.advAnada.Location = New System.Drawing.Point(86, 91)
        Me.advAnada.Name = "advAnada"
        Me.advAnada.SecondaryDataFields = "IDAnada"
        Me.advAnada.Size = New System.Drawing.Size(130, 23)
        Me.advAnada.TabIndex = 9
        '
        'lblAnada
        '
        Me.lblAnada.Location = New System.Drawing.Point(8, 96)
        Me.lblAnada.Name = "lblAnada"
        Me.lblAnada.Size = New System.Drawing.Size(43, 13)
        Me.lblAnada.TabIndex = 28
        Me.lblAnada.Text = "Añada"
        '
        'cboFabrica
        '
        cboFabrica_DesignTimeLayout.LayoutString = resources.GetString("cboFabrica_DesignTimeLayout.LayoutString")
        Me.cboFabrica.DesignTimeLayout = cboFabrica_DesignTimeLayout
        Me.cboFabrica.DisabledBackColor = System.Drawing.Color.White
        Me.cboFabrica.Location = New System.Drawing.Point(610, 68)
        Me.cboFabrica.Name = "cboFabrica"
        Me.cboFabrica.SelectedIndex = -1
        Me.cboFabrica.SelectedItem = Nothing
        Me.cboFabrica.Size = New System.Drawing.Size(130, 21)
        Me.cboFabrica.TabIndex = 8
        '
        'lblFabrica
        '
        Me.lblFabrica.Location = New System.Drawing.Point(506, 72)
        Me.lblFabrica.Name = "lblFabrica"
        Me.lblFabrica.Size = New System.Drawing.Size(48, 13)
        Me.lblFabrica.TabIndex = 37
        Me.lblFabrica.Text = "Fábrica"
        '
        'BdgCICosteVino
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(760, 558)
        Me.EntityName = "BdgCosteVino"
        Me.KeyField = "IDARticulo"
        Me.Name = "BdgCICosteVino"
        Me.Text = "BdgCICosteVino"
        Me.UseCheck = True
        Me.ViewName = "vBdgCICosteVino"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.GridVinos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxActivo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFabrica, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents advIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents advDescTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblIDSubfamilia As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents advIDSubfamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents GridVinos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Public WithEvents Label9 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents CldFechaH As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents Label8 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cldFechaImputacionesD As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Public WithEvents chkFiltroLocal As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents lblAsterisco As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents NtbDiferenciaHasta As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents LblDiferenciaHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents NtbDiferenciaDesde As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents LblDiferenciaDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblActivo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblEstado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cbxActivo As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents advIDFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advFormato As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFormato As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advCategoria As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblCategoria As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advMarca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblMarca As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advColor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblColor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advAnada As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblAnada As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboFabrica As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblFabrica As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents chkHcoCostesDetallado As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkHcoCostes As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents Panel2 As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents cldFechaFabricaD As Cyrinex.Expertis.Engine.UI.CalendarBox
End Class
