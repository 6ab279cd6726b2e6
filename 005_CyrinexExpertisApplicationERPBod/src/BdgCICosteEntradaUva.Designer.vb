<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgCICosteEntradaUva
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Descartar reemplazos de Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbTipoCartillista_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCICosteEntradaUva))
        Dim FwiIdBodega_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiVendimia_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiTipoVariedad_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.LbTipoCartillista = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbTipoCartillista = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblBodega = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIdBodega = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.fwiVendimia = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiTipoVariedad = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiFechaH = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiIDProveedorH = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiNEntradaH = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiIDFinca = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiIDMunicipio = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiIDVariedad = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiFechaD = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiNEntradaD = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiIDCartillista = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiIDProveedorD = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTipoVariedad = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FwiFechaH = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.FwiIDProveedorH = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FwiNEntradaH = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FwiIDFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FwiIDMunicipio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FwiIDVariedad = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FwiFechaD = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.FwiNEntradaD = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FwiIDCartillista = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FwiIDProveedorD = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.CmbTipoCartillista, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FwiIdBodega, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiVendimia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiTipoVariedad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'FilterPanel
        Me.FilterPanel.Controls.Add(Me.LbTipoCartillista)
        Me.FilterPanel.Controls.Add(Me.CmbTipoCartillista)
        Me.FilterPanel.Controls.Add(Me.lblBodega)
        Me.FilterPanel.Controls.Add(Me.FwiIdBodega)
        Me.FilterPanel.Controls.Add(Me.fwiVendimia)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.lblfwiTipoVariedad)
        Me.FilterPanel.Controls.Add(Me.lblFwiFechaH)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDProveedorH)
        Me.FilterPanel.Controls.Add(Me.lblFwiNEntradaH)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDFinca)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDMunicipio)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDVariedad)
        Me.FilterPanel.Controls.Add(Me.lblFwiFechaD)
        Me.FilterPanel.Controls.Add(Me.lblFwiNEntradaD)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDCartillista)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDProveedorD)
        Me.FilterPanel.Controls.Add(Me.fwiTipoVariedad)
        Me.FilterPanel.Controls.Add(Me.FwiFechaH)
        Me.FilterPanel.Controls.Add(Me.FwiIDProveedorH)
        Me.FilterPanel.Controls.Add(Me.FwiNEntradaH)
        Me.FilterPanel.Controls.Add(Me.FwiIDFinca)
        Me.FilterPanel.Controls.Add(Me.FwiIDMunicipio)
        Me.FilterPanel.Controls.Add(Me.FwiIDVariedad)
        Me.FilterPanel.Controls.Add(Me.FwiFechaD)
        Me.FilterPanel.Controls.Add(Me.FwiNEntradaD)
        Me.FilterPanel.Controls.Add(Me.FwiIDCartillista)
        Me.FilterPanel.Controls.Add(Me.FwiIDProveedorD)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 278)
        Me.FilterPanel.Size = New System.Drawing.Size(872, 168)
        'CIMntoGridPanel
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(872, 278)
        'Grid
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.Grid.AutoEdit = True
        Me.Grid.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Cantidad", Cyrinex.Expertis.Engine.UI.CheckFieldType.Numeric, "")})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "BdgEntrada"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDEntrada"
        Me.Grid.Size = New System.Drawing.Size(872, 278)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "frmBdgCICosteEntradaUva"
        'CheckAll
        Me.CheckAll.Icon = CType(resources.GetObject("CheckAll.Icon"), System.Drawing.Icon)
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        'UncheckAll
        Me.UncheckAll.Icon = CType(resources.GetObject("UncheckAll.Icon"), System.Drawing.Icon)
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        'ExecuteQuery
        Me.ExecuteQuery.Icon = CType(resources.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
        'ShowAllCheckedItems
        Me.ShowAllCheckedItems.Icon = CType(resources.GetObject("ShowAllCheckedItems.Icon"), System.Drawing.Icon)
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        'ClearFilter
        Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        'Export
        Me.Export.Icon = CType(resources.GetObject("Export.Icon"), System.Drawing.Icon)
        'Toolbar
        Me.Toolbar.Size = New System.Drawing.Size(391, 28)
        'Menubar
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        'MainPanel
        Me.MainPanel.Size = New System.Drawing.Size(872, 446)
        'ExecuteActions
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        'MainPanelCIMntoContainer
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(872, 446)
        'LbTipoCartillista
        Me.LbTipoCartillista.Location = New System.Drawing.Point(248, 40)
        Me.LbTipoCartillista.Name = "LbTipoCartillista"
        Me.LbTipoCartillista.Size = New System.Drawing.Size(89, 13)
        Me.LbTipoCartillista.TabIndex = 59
        Me.LbTipoCartillista.Text = "Tipo Cartillista"
        'CmbTipoCartillista
        CmbTipoCartillista_DesignTimeLayout.LayoutString = resources.GetString("CmbTipoCartillista_DesignTimeLayout.LayoutString")
        Me.CmbTipoCartillista.DesignTimeLayout = CmbTipoCartillista_DesignTimeLayout
        Me.CmbTipoCartillista.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTipoCartillista.Location = New System.Drawing.Point(352, 38)
        Me.CmbTipoCartillista.Name = "CmbTipoCartillista"
        Me.CmbTipoCartillista.SelectedIndex = -1
        Me.CmbTipoCartillista.SelectedItem = Nothing
        Me.CmbTipoCartillista.Size = New System.Drawing.Size(88, 21)
        Me.CmbTipoCartillista.TabIndex = 36
        'lblBodega
        Me.lblBodega.Location = New System.Drawing.Point(248, 136)
        Me.lblBodega.Name = "lblBodega"
        Me.lblBodega.Size = New System.Drawing.Size(50, 13)
        Me.lblBodega.TabIndex = 58
        Me.lblBodega.Text = "Bodega"
        'FwiIdBodega
        FwiIdBodega_DesignTimeLayout.LayoutString = resources.GetString("FwiIdBodega_DesignTimeLayout.LayoutString")
        Me.FwiIdBodega.DesignTimeLayout = FwiIdBodega_DesignTimeLayout
        Me.FwiIdBodega.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIdBodega.DisplayMember = "DescBodega"
        Me.FwiIdBodega.EntityName = "BdgBodega"
        Me.FwiIdBodega.Location = New System.Drawing.Point(352, 133)
        Me.FwiIdBodega.Name = "FwiIdBodega"
        Me.FwiIdBodega.SelectedIndex = -1
        Me.FwiIdBodega.SelectedItem = Nothing
        Me.FwiIdBodega.Size = New System.Drawing.Size(88, 21)
        Me.FwiIdBodega.TabIndex = 40
        Me.FwiIdBodega.ValueMember = "IdBodega"
        'fwiVendimia
        fwiVendimia_DesignTimeLayout.LayoutString = resources.GetString("fwiVendimia_DesignTimeLayout.LayoutString")
        Me.fwiVendimia.DesignTimeLayout = fwiVendimia_DesignTimeLayout
        Me.fwiVendimia.DisabledBackColor = System.Drawing.Color.White
        Me.fwiVendimia.DisplayMember = "Vendimia"
        Me.fwiVendimia.Location = New System.Drawing.Point(96, 38)
        Me.fwiVendimia.Name = "fwiVendimia"
        Me.fwiVendimia.SecondaryDataFields = "Vendimia"
        Me.fwiVendimia.SelectedIndex = -1
        Me.fwiVendimia.SelectedItem = Nothing
        Me.fwiVendimia.Size = New System.Drawing.Size(67, 21)
        Me.fwiVendimia.TabIndex = 32
        Me.fwiVendimia.ValueMember = "Vendimia"
        Me.fwiVendimia.ViewName = "tbBdgVendimia"
        'Label1
        Me.Label1.Location = New System.Drawing.Point(24, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 13)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "Vendimia"
        'lblfwiTipoVariedad
        Me.lblfwiTipoVariedad.Location = New System.Drawing.Point(479, 104)
        Me.lblfwiTipoVariedad.Name = "lblfwiTipoVariedad"
        Me.lblfwiTipoVariedad.Size = New System.Drawing.Size(75, 13)
        Me.lblfwiTipoVariedad.TabIndex = 39
        Me.lblfwiTipoVariedad.Text = "Tipo Varied."
        'lblFwiFechaH
        Me.lblFwiFechaH.Location = New System.Drawing.Point(479, 72)
        Me.lblFwiFechaH.Name = "lblFwiFechaH"
        Me.lblFwiFechaH.Size = New System.Drawing.Size(62, 13)
        Me.lblFwiFechaH.TabIndex = 43
        Me.lblFwiFechaH.Text = "Fecha <="
        'lblFwiIDProveedorH
        Me.lblFwiIDProveedorH.Location = New System.Drawing.Point(24, 104)
        Me.lblFwiIDProveedorH.Name = "lblFwiIDProveedorH"
        Me.lblFwiIDProveedorH.Size = New System.Drawing.Size(88, 13)
        Me.lblFwiIDProveedorH.TabIndex = 46
        Me.lblFwiIDProveedorH.Text = "Proveedor <="
        'lblFwiNEntradaH
        Me.lblFwiNEntradaH.Location = New System.Drawing.Point(248, 104)
        Me.lblFwiNEntradaH.Name = "lblFwiNEntradaH"
        Me.lblFwiNEntradaH.Size = New System.Drawing.Size(73, 13)
        Me.lblFwiNEntradaH.TabIndex = 49
        Me.lblFwiNEntradaH.Text = "Entrada <="
        'lblFwiIDFinca
        Me.lblFwiIDFinca.Location = New System.Drawing.Point(696, 72)
        Me.lblFwiIDFinca.Name = "lblFwiIDFinca"
        Me.lblFwiIDFinca.Size = New System.Drawing.Size(36, 13)
        Me.lblFwiIDFinca.TabIndex = 50
        Me.lblFwiIDFinca.Text = "Finca"
        'lblFwiIDMunicipio
        Me.lblFwiIDMunicipio.Location = New System.Drawing.Point(696, 40)
        Me.lblFwiIDMunicipio.Name = "lblFwiIDMunicipio"
        Me.lblFwiIDMunicipio.Size = New System.Drawing.Size(59, 13)
        Me.lblFwiIDMunicipio.TabIndex = 51
        Me.lblFwiIDMunicipio.Text = "Municipio"
        'lblFwiIDVariedad
        Me.lblFwiIDVariedad.Location = New System.Drawing.Point(696, 104)
        Me.lblFwiIDVariedad.Name = "lblFwiIDVariedad"
        Me.lblFwiIDVariedad.Size = New System.Drawing.Size(57, 13)
        Me.lblFwiIDVariedad.TabIndex = 52
        Me.lblFwiIDVariedad.Text = "Variedad"
        'lblFwiFechaD
        Me.lblFwiFechaD.Location = New System.Drawing.Point(480, 40)
        Me.lblFwiFechaD.Name = "lblFwiFechaD"
        Me.lblFwiFechaD.Size = New System.Drawing.Size(62, 13)
        Me.lblFwiFechaD.TabIndex = 53
        Me.lblFwiFechaD.Text = "Fecha >="
        'lblFwiNEntradaD
        Me.lblFwiNEntradaD.Location = New System.Drawing.Point(248, 72)
        Me.lblFwiNEntradaD.Name = "lblFwiNEntradaD"
        Me.lblFwiNEntradaD.Size = New System.Drawing.Size(73, 13)
        Me.lblFwiNEntradaD.TabIndex = 54
        Me.lblFwiNEntradaD.Text = "Entrada >="
        'lblFwiIDCartillista
        Me.lblFwiIDCartillista.Location = New System.Drawing.Point(24, 136)
        Me.lblFwiIDCartillista.Name = "lblFwiIDCartillista"
        Me.lblFwiIDCartillista.Size = New System.Drawing.Size(48, 13)
        Me.lblFwiIDCartillista.TabIndex = 55
        Me.lblFwiIDCartillista.Text = "Cartilla"
        'lblFwiIDProveedorD
        Me.lblFwiIDProveedorD.Location = New System.Drawing.Point(24, 72)
        Me.lblFwiIDProveedorD.Name = "lblFwiIDProveedorD"
        Me.lblFwiIDProveedorD.Size = New System.Drawing.Size(88, 13)
        Me.lblFwiIDProveedorD.TabIndex = 56
        Me.lblFwiIDProveedorD.Text = "Proveedor >="
        'fwiTipoVariedad
        fwiTipoVariedad_DesignTimeLayout.LayoutString = resources.GetString("fwiTipoVariedad_DesignTimeLayout.LayoutString")
        Me.fwiTipoVariedad.DesignTimeLayout = fwiTipoVariedad_DesignTimeLayout
        Me.fwiTipoVariedad.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTipoVariedad.Location = New System.Drawing.Point(559, 102)
        Me.fwiTipoVariedad.Name = "fwiTipoVariedad"
        Me.fwiTipoVariedad.SelectedIndex = -1
        Me.fwiTipoVariedad.SelectedItem = Nothing
        Me.fwiTipoVariedad.Size = New System.Drawing.Size(80, 21)
        Me.fwiTipoVariedad.TabIndex = 44
        'FwiFechaH
        Me.FwiFechaH.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaH.Location = New System.Drawing.Point(559, 70)
        Me.FwiFechaH.Name = "FwiFechaH"
        Me.FwiFechaH.Size = New System.Drawing.Size(80, 21)
        Me.FwiFechaH.TabIndex = 42
        'FwiIDProveedorH
        Me.FwiIDProveedorH.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDProveedorH.EntityName = "Proveedor"
        Me.FwiIDProveedorH.Location = New System.Drawing.Point(112, 101)
        Me.FwiIDProveedorH.Name = "FwiIDProveedorH"
        Me.FwiIDProveedorH.PrimaryDataFields = "IDProveedor"
        Me.FwiIDProveedorH.SecondaryDataFields = "IDProveedor"
        Me.FwiIDProveedorH.Size = New System.Drawing.Size(96, 23)
        Me.FwiIDProveedorH.TabIndex = 34
        Me.FwiIDProveedorH.ViewName = "tbMaestroProveedor"
        'FwiNEntradaH
        Me.FwiNEntradaH.DisabledBackColor = System.Drawing.Color.White
        Me.FwiNEntradaH.Location = New System.Drawing.Point(352, 101)
        Me.FwiNEntradaH.Name = "FwiNEntradaH"
        Me.FwiNEntradaH.Size = New System.Drawing.Size(88, 21)
        Me.FwiNEntradaH.TabIndex = 38
        'FwiIDFinca
        Me.FwiIDFinca.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDFinca.EntityName = "BdgFinca"
        Me.FwiIDFinca.Location = New System.Drawing.Point(760, 69)
        Me.FwiIDFinca.Name = "FwiIDFinca"
        Me.FwiIDFinca.SecondaryDataFields = "CFinca"
        Me.FwiIDFinca.Size = New System.Drawing.Size(67, 23)
        Me.FwiIDFinca.TabIndex = 47
        Me.FwiIDFinca.ViewName = "tbBdgFinca"
        'FwiIDMunicipio
        Me.FwiIDMunicipio.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDMunicipio.EntityName = "BdgMunicipio"
        Me.FwiIDMunicipio.Location = New System.Drawing.Point(760, 37)
        Me.FwiIDMunicipio.Name = "FwiIDMunicipio"
        Me.FwiIDMunicipio.PrimaryDataFields = "IDMunicipio"
        Me.FwiIDMunicipio.SecondaryDataFields = "IDMunicipio"
        Me.FwiIDMunicipio.Size = New System.Drawing.Size(67, 23)
        Me.FwiIDMunicipio.TabIndex = 45
        Me.FwiIDMunicipio.ViewName = "tbBdgMunicipio"
        'FwiIDVariedad
        Me.FwiIDVariedad.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDVariedad.EntityName = "BdgVariedad"
        Me.FwiIDVariedad.Location = New System.Drawing.Point(760, 101)
        Me.FwiIDVariedad.Name = "FwiIDVariedad"
        Me.FwiIDVariedad.PrimaryDataFields = "IDVariedad"
        Me.FwiIDVariedad.SecondaryDataFields = "IDVariedad"
        Me.FwiIDVariedad.Size = New System.Drawing.Size(67, 23)
        Me.FwiIDVariedad.TabIndex = 48
        Me.FwiIDVariedad.ViewName = "tbBdgVariedad"
        'FwiFechaD
        Me.FwiFechaD.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaD.Location = New System.Drawing.Point(559, 38)
        Me.FwiFechaD.Name = "FwiFechaD"
        Me.FwiFechaD.Size = New System.Drawing.Size(80, 21)
        Me.FwiFechaD.TabIndex = 41
        'FwiNEntradaD
        Me.FwiNEntradaD.DisabledBackColor = System.Drawing.Color.White
        Me.FwiNEntradaD.Location = New System.Drawing.Point(352, 69)
        Me.FwiNEntradaD.Name = "FwiNEntradaD"
        Me.FwiNEntradaD.Size = New System.Drawing.Size(88, 21)
        Me.FwiNEntradaD.TabIndex = 37
        'FwiIDCartillista
        Me.FwiIDCartillista.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDCartillista.EntityName = "BdgCartillista"
        Me.FwiIDCartillista.Location = New System.Drawing.Point(112, 133)
        Me.FwiIDCartillista.Name = "FwiIDCartillista"
        Me.FwiIDCartillista.PrimaryDataFields = "IDCartillista"
        Me.FwiIDCartillista.SecondaryDataFields = "IDCartillista"
        Me.FwiIDCartillista.Size = New System.Drawing.Size(96, 23)
        Me.FwiIDCartillista.TabIndex = 35
        Me.FwiIDCartillista.ViewName = "tbBdgCartillista"
        'FwiIDProveedorD
        Me.FwiIDProveedorD.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDProveedorD.EntityName = "Proveedor"
        Me.FwiIDProveedorD.Location = New System.Drawing.Point(112, 69)
        Me.FwiIDProveedorD.Name = "FwiIDProveedorD"
        Me.FwiIDProveedorD.PrimaryDataFields = "IDProveedor"
        Me.FwiIDProveedorD.SecondaryDataFields = "IDProveedor"
        Me.FwiIDProveedorD.Size = New System.Drawing.Size(96, 23)
        Me.FwiIDProveedorD.TabIndex = 33
        Me.FwiIDProveedorD.ViewName = "tbMaestroProveedor"
        'BdgCICosteEntradaUva
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Cantidad", Cyrinex.Expertis.Engine.UI.CheckFieldType.Numeric, "")})
        Me.ClientSize = New System.Drawing.Size(880, 534)
        Me.EntityName = "BdgEntrada"
        Me.KeyField = "IDEntrada"
        Me.Name = "BdgCICosteEntradaUva"
        Me.Text = "BdgCICosteEntradaUva"
        Me.UseCheck = True
        Me.ViewName = "frmBdgCICosteEntradaUva"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.CmbTipoCartillista, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FwiIdBodega, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiVendimia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiTipoVariedad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LbTipoCartillista As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbTipoCartillista As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblBodega As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiIdBodega As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents fwiVendimia As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiTipoVariedad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiFechaH As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiIDProveedorH As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiNEntradaH As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiIDFinca As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiIDMunicipio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiIDVariedad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiFechaD As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiNEntradaD As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiIDCartillista As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiIDProveedorD As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTipoVariedad As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents FwiFechaH As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents FwiIDProveedorH As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FwiNEntradaH As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FwiIDFinca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FwiIDMunicipio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FwiIDVariedad As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FwiFechaD As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents FwiNEntradaD As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FwiIDCartillista As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FwiIDProveedorD As Cyrinex.Expertis.Engine.UI.AdvSearch
End Class
