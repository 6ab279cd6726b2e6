Partial Class BdgCIResultAnalisisFincaDetallada
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxAnalisis_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxAnalisis2_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCIResultAnalisisFincaDetallada))
        Me.frmPanel = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cbxAnalisis = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Label10 = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDMunicipio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDFinca = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDMunicipio1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDProveedorFra = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label6 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCodigoFossFinca = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.advIDFincaPadre = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblExplotacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.advNFincaAnalisis = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblNFincaAnalisis = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label9 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label8 = New Cyrinex.Expertis.Engine.UI.Label
        Me.CldFechaH = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.CldFechaD = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxAnalisis2 = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.txtValorVariableHasta4 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtValorVariableHasta3 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtValorVariableHasta2 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtValorVariableHasta1 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label14 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label15 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label16 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label17 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtValorVariableDesde4 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtValorVariableDesde3 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtValorVariableDesde2 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtValorVariableDesde1 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label13 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label12 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label11 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblVariable4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIdVariable4 = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblVariable3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIdVariable3 = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblVariable2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIdVariable2 = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblVariable1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIdVariable1 = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.frmPanel.SuspendLayout()
        CType(Me.cbxAnalisis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxAnalisis2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.txtValorVariableHasta4)
        Me.FilterPanel.Controls.Add(Me.txtValorVariableHasta3)
        Me.FilterPanel.Controls.Add(Me.txtValorVariableHasta2)
        Me.FilterPanel.Controls.Add(Me.txtValorVariableHasta1)
        Me.FilterPanel.Controls.Add(Me.Label14)
        Me.FilterPanel.Controls.Add(Me.Label15)
        Me.FilterPanel.Controls.Add(Me.Label16)
        Me.FilterPanel.Controls.Add(Me.Label17)
        Me.FilterPanel.Controls.Add(Me.txtValorVariableDesde4)
        Me.FilterPanel.Controls.Add(Me.txtValorVariableDesde3)
        Me.FilterPanel.Controls.Add(Me.txtValorVariableDesde2)
        Me.FilterPanel.Controls.Add(Me.txtValorVariableDesde1)
        Me.FilterPanel.Controls.Add(Me.Label13)
        Me.FilterPanel.Controls.Add(Me.Label12)
        Me.FilterPanel.Controls.Add(Me.Label11)
        Me.FilterPanel.Controls.Add(Me.Label2)
        Me.FilterPanel.Controls.Add(Me.lblVariable4)
        Me.FilterPanel.Controls.Add(Me.AdvIdVariable4)
        Me.FilterPanel.Controls.Add(Me.lblVariable3)
        Me.FilterPanel.Controls.Add(Me.AdvIdVariable3)
        Me.FilterPanel.Controls.Add(Me.lblVariable2)
        Me.FilterPanel.Controls.Add(Me.AdvIdVariable2)
        Me.FilterPanel.Controls.Add(Me.lblVariable1)
        Me.FilterPanel.Controls.Add(Me.AdvIdVariable1)
        Me.FilterPanel.Controls.Add(Me.cbxAnalisis2)
        Me.FilterPanel.Controls.Add(Me.Label9)
        Me.FilterPanel.Controls.Add(Me.Label8)
        Me.FilterPanel.Controls.Add(Me.lblExplotacion)
        Me.FilterPanel.Controls.Add(Me.lblNFincaAnalisis)
        Me.FilterPanel.Controls.Add(Me.Label6)
        Me.FilterPanel.Controls.Add(Me.lblIDProveedorFra)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.lblIDFinca)
        Me.FilterPanel.Controls.Add(Me.lblIDMunicipio1)
        Me.FilterPanel.Controls.Add(Me.CldFechaH)
        Me.FilterPanel.Controls.Add(Me.CldFechaD)
        Me.FilterPanel.Controls.Add(Me.advIDFincaPadre)
        Me.FilterPanel.Controls.Add(Me.advNFincaAnalisis)
        Me.FilterPanel.Controls.Add(Me.txtCodigoFossFinca)
        Me.FilterPanel.Controls.Add(Me.advIDProveedor)
        Me.FilterPanel.Controls.Add(Me.advIDMunicipio)
        Me.FilterPanel.Controls.Add(Me.advIDFinca)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 197)
        Me.FilterPanel.Size = New System.Drawing.Size(752, 152)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.frmPanel)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(752, 197)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.frmPanel, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.Location = New System.Drawing.Point(0, 56)
        Me.Grid.Size = New System.Drawing.Size(752, 141)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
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
        Me.MainPanel.Size = New System.Drawing.Size(752, 349)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(752, 349)
        '
        'frmPanel
        '
        Me.frmPanel.Controls.Add(Me.cbxAnalisis)
        Me.frmPanel.Controls.Add(Me.Label10)
        Me.frmPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.frmPanel.Location = New System.Drawing.Point(0, 0)
        Me.frmPanel.Name = "frmPanel"
        Me.frmPanel.Size = New System.Drawing.Size(752, 56)
        Me.frmPanel.TabIndex = 3
        Me.frmPanel.TabStop = False
        Me.frmPanel.Text = "Plantilla"
        '
        'cbxAnalisis
        '
        cbxAnalisis_DesignTimeLayout.LayoutString = resources.GetString("cbxAnalisis_DesignTimeLayout.LayoutString")
        Me.cbxAnalisis.DesignTimeLayout = cbxAnalisis_DesignTimeLayout
        Me.cbxAnalisis.DisabledBackColor = System.Drawing.Color.White
        Me.cbxAnalisis.Location = New System.Drawing.Point(336, 24)
        Me.cbxAnalisis.Name = "cbxAnalisis"
        Me.cbxAnalisis.SelectedIndex = -1
        Me.cbxAnalisis.SelectedItem = Nothing
        Me.cbxAnalisis.Size = New System.Drawing.Size(88, 21)
        Me.cbxAnalisis.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(280, 27)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 13)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Análisis"
        '
        'advIDMunicipio
        '
        Me.TryDataBinding(Me.advIDMunicipio, New System.Windows.Forms.Binding("Text", Me, "IDMunicipio", True))
        Me.advIDMunicipio.DisabledBackColor = System.Drawing.Color.White
        Me.advIDMunicipio.EntityName = "BdgMunicipio"
        Me.advIDMunicipio.Location = New System.Drawing.Point(92, 53)
        Me.advIDMunicipio.Name = "advIDMunicipio"
        Me.advIDMunicipio.SecondaryDataFields = "IDMunicipio"
        Me.advIDMunicipio.Size = New System.Drawing.Size(96, 23)
        Me.advIDMunicipio.TabIndex = 2
        '
        'advIDFinca
        '
        Me.TryDataBinding(Me.advIDFinca, New System.Windows.Forms.Binding("Text", Me, "IDFinca", True))
        Me.advIDFinca.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFinca.DisplayField = "CFinca"
        Me.advIDFinca.EntityName = "BdgFinca"
        Me.advIDFinca.Location = New System.Drawing.Point(92, 29)
        Me.advIDFinca.Name = "advIDFinca"
        Me.advIDFinca.SecondaryDataFields = "IdFinca"
        Me.advIDFinca.Size = New System.Drawing.Size(96, 23)
        Me.advIDFinca.TabIndex = 1
        '
        'lblIDFinca
        '
        Me.lblIDFinca.Location = New System.Drawing.Point(8, 29)
        Me.lblIDFinca.Name = "lblIDFinca"
        Me.lblIDFinca.Size = New System.Drawing.Size(36, 13)
        Me.lblIDFinca.TabIndex = 13
        Me.lblIDFinca.Text = "Finca"
        '
        'lblIDMunicipio1
        '
        Me.lblIDMunicipio1.Location = New System.Drawing.Point(8, 53)
        Me.lblIDMunicipio1.Name = "lblIDMunicipio1"
        Me.lblIDMunicipio1.Size = New System.Drawing.Size(59, 13)
        Me.lblIDMunicipio1.TabIndex = 18
        Me.lblIDMunicipio1.Text = "Municipio"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(196, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Análisis"
        '
        'advIDProveedor
        '
        Me.TryDataBinding(Me.advIDProveedor, New System.Windows.Forms.Binding("Text", Me, "IDProveedorFra", True))
        Me.advIDProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.advIDProveedor.EntityName = "Proveedor"
        Me.advIDProveedor.Location = New System.Drawing.Point(280, 100)
        Me.advIDProveedor.Name = "advIDProveedor"
        Me.advIDProveedor.SecondaryDataFields = "IDProveedor"
        Me.advIDProveedor.Size = New System.Drawing.Size(96, 23)
        Me.advIDProveedor.TabIndex = 8
        '
        'lblIDProveedorFra
        '
        Me.lblIDProveedorFra.Location = New System.Drawing.Point(196, 100)
        Me.lblIDProveedorFra.Name = "lblIDProveedorFra"
        Me.lblIDProveedorFra.Size = New System.Drawing.Size(66, 13)
        Me.lblIDProveedorFra.TabIndex = 42
        Me.lblIDProveedorFra.Text = "Proveedor"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(196, 123)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(76, 13)
        Me.Label6.TabIndex = 46
        Me.Label6.Text = "Codigo Foss"
        '
        'txtCodigoFossFinca
        '
        Me.txtCodigoFossFinca.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodigoFossFinca.Location = New System.Drawing.Point(280, 123)
        Me.txtCodigoFossFinca.Name = "txtCodigoFossFinca"
        Me.txtCodigoFossFinca.Size = New System.Drawing.Size(96, 21)
        Me.txtCodigoFossFinca.TabIndex = 9
        '
        'advIDFincaPadre
        '
        Me.TryDataBinding(Me.advIDFincaPadre, New System.Windows.Forms.Binding("Text", Me, "CExplotacion", True))
        Me.advIDFincaPadre.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFincaPadre.DisplayField = "CFinca"
        Me.advIDFincaPadre.EntityName = "bdgFinca"
        Me.advIDFincaPadre.Location = New System.Drawing.Point(280, 76)
        Me.advIDFincaPadre.Name = "advIDFincaPadre"
        Me.advIDFincaPadre.PrimaryDataFields = "CFinca"
        Me.advIDFincaPadre.SecondaryDataFields = "CFinca"
        Me.advIDFincaPadre.Size = New System.Drawing.Size(96, 23)
        Me.advIDFincaPadre.TabIndex = 7
        '
        'lblExplotacion
        '
        Me.lblExplotacion.Location = New System.Drawing.Point(196, 75)
        Me.lblExplotacion.Name = "lblExplotacion"
        Me.lblExplotacion.Size = New System.Drawing.Size(72, 13)
        Me.lblExplotacion.TabIndex = 53
        Me.lblExplotacion.Text = "Explotacion"
        '
        'advNFincaAnalisis
        '
        Me.advNFincaAnalisis.DisabledBackColor = System.Drawing.Color.White
        Me.advNFincaAnalisis.DisplayField = "NFincaAnalisis"
        Me.advNFincaAnalisis.EntityName = "BdgFincaAnalisis"
        Me.advNFincaAnalisis.Location = New System.Drawing.Point(280, 53)
        Me.advNFincaAnalisis.Name = "advNFincaAnalisis"
        Me.advNFincaAnalisis.SecondaryDataFields = "IDFinca;fecha;idAnalisis"
        Me.advNFincaAnalisis.Size = New System.Drawing.Size(96, 23)
        Me.advNFincaAnalisis.TabIndex = 6
        Me.advNFincaAnalisis.ViewName = "advFincaAnalisis"
        '
        'lblNFincaAnalisis
        '
        Me.lblNFincaAnalisis.Location = New System.Drawing.Point(196, 53)
        Me.lblNFincaAnalisis.Name = "lblNFincaAnalisis"
        Me.lblNFincaAnalisis.Size = New System.Drawing.Size(81, 13)
        Me.lblNFincaAnalisis.TabIndex = 51
        Me.lblNFincaAnalisis.Text = "Cód. Análisis"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 100)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(76, 13)
        Me.Label9.TabIndex = 58
        Me.Label9.Text = "Fecha Hasta"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 78)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 13)
        Me.Label8.TabIndex = 57
        Me.Label8.Text = "Fecha Desde"
        '
        'CldFechaH
        '
        Me.CldFechaH.DisabledBackColor = System.Drawing.Color.White
        Me.CldFechaH.Location = New System.Drawing.Point(92, 100)
        Me.CldFechaH.Name = "CldFechaH"
        Me.CldFechaH.Size = New System.Drawing.Size(96, 21)
        Me.CldFechaH.TabIndex = 4
        '
        'CldFechaD
        '
        Me.CldFechaD.DisabledBackColor = System.Drawing.Color.White
        Me.CldFechaD.Location = New System.Drawing.Point(92, 76)
        Me.CldFechaD.Name = "CldFechaD"
        Me.CldFechaD.Size = New System.Drawing.Size(96, 21)
        Me.CldFechaD.TabIndex = 3
        '
        'cbxAnalisis2
        '
        cbxAnalisis2_DesignTimeLayout.LayoutString = resources.GetString("cbxAnalisis2_DesignTimeLayout.LayoutString")
        Me.cbxAnalisis2.DesignTimeLayout = cbxAnalisis2_DesignTimeLayout
        Me.cbxAnalisis2.DisabledBackColor = System.Drawing.Color.White
        Me.cbxAnalisis2.Location = New System.Drawing.Point(280, 29)
        Me.cbxAnalisis2.Name = "cbxAnalisis2"
        Me.cbxAnalisis2.SelectedIndex = -1
        Me.cbxAnalisis2.SelectedItem = Nothing
        Me.cbxAnalisis2.Size = New System.Drawing.Size(96, 21)
        Me.cbxAnalisis2.TabIndex = 5
        '
        'txtValorVariableHasta4
        '
        Me.txtValorVariableHasta4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtValorVariableHasta4.DecimalDigits = 4
        Me.txtValorVariableHasta4.DisabledBackColor = System.Drawing.Color.White
        Me.txtValorVariableHasta4.Location = New System.Drawing.Point(664, 102)
        Me.txtValorVariableHasta4.Name = "txtValorVariableHasta4"
        Me.txtValorVariableHasta4.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.txtValorVariableHasta4.Size = New System.Drawing.Size(80, 21)
        Me.txtValorVariableHasta4.TabIndex = 21
        '
        'txtValorVariableHasta3
        '
        Me.txtValorVariableHasta3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtValorVariableHasta3.DecimalDigits = 4
        Me.txtValorVariableHasta3.DisabledBackColor = System.Drawing.Color.White
        Me.txtValorVariableHasta3.Location = New System.Drawing.Point(664, 78)
        Me.txtValorVariableHasta3.Name = "txtValorVariableHasta3"
        Me.txtValorVariableHasta3.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.txtValorVariableHasta3.Size = New System.Drawing.Size(80, 21)
        Me.txtValorVariableHasta3.TabIndex = 18
        '
        'txtValorVariableHasta2
        '
        Me.txtValorVariableHasta2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtValorVariableHasta2.DecimalDigits = 4
        Me.txtValorVariableHasta2.DisabledBackColor = System.Drawing.Color.White
        Me.txtValorVariableHasta2.Location = New System.Drawing.Point(664, 54)
        Me.txtValorVariableHasta2.Name = "txtValorVariableHasta2"
        Me.txtValorVariableHasta2.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.txtValorVariableHasta2.Size = New System.Drawing.Size(80, 21)
        Me.txtValorVariableHasta2.TabIndex = 15
        '
        'txtValorVariableHasta1
        '
        Me.txtValorVariableHasta1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtValorVariableHasta1.DecimalDigits = 4
        Me.txtValorVariableHasta1.DisabledBackColor = System.Drawing.Color.White
        Me.txtValorVariableHasta1.Location = New System.Drawing.Point(664, 30)
        Me.txtValorVariableHasta1.Name = "txtValorVariableHasta1"
        Me.txtValorVariableHasta1.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.txtValorVariableHasta1.Size = New System.Drawing.Size(80, 21)
        Me.txtValorVariableHasta1.TabIndex = 12
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(640, 102)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(25, 13)
        Me.Label14.TabIndex = 138
        Me.Label14.Text = "<="
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(640, 78)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(25, 13)
        Me.Label15.TabIndex = 137
        Me.Label15.Text = "<="
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(640, 54)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(25, 13)
        Me.Label16.TabIndex = 136
        Me.Label16.Text = "<="
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(640, 30)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(25, 13)
        Me.Label17.TabIndex = 135
        Me.Label17.Text = "<="
        '
        'txtValorVariableDesde4
        '
        Me.txtValorVariableDesde4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtValorVariableDesde4.DecimalDigits = 4
        Me.txtValorVariableDesde4.DisabledBackColor = System.Drawing.Color.White
        Me.txtValorVariableDesde4.Location = New System.Drawing.Point(552, 102)
        Me.txtValorVariableDesde4.Name = "txtValorVariableDesde4"
        Me.txtValorVariableDesde4.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.txtValorVariableDesde4.Size = New System.Drawing.Size(80, 21)
        Me.txtValorVariableDesde4.TabIndex = 20
        '
        'txtValorVariableDesde3
        '
        Me.txtValorVariableDesde3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtValorVariableDesde3.DecimalDigits = 4
        Me.txtValorVariableDesde3.DisabledBackColor = System.Drawing.Color.White
        Me.txtValorVariableDesde3.Location = New System.Drawing.Point(552, 78)
        Me.txtValorVariableDesde3.Name = "txtValorVariableDesde3"
        Me.txtValorVariableDesde3.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.txtValorVariableDesde3.Size = New System.Drawing.Size(80, 21)
        Me.txtValorVariableDesde3.TabIndex = 17
        '
        'txtValorVariableDesde2
        '
        Me.txtValorVariableDesde2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtValorVariableDesde2.DecimalDigits = 4
        Me.txtValorVariableDesde2.DisabledBackColor = System.Drawing.Color.White
        Me.txtValorVariableDesde2.Location = New System.Drawing.Point(552, 54)
        Me.txtValorVariableDesde2.Name = "txtValorVariableDesde2"
        Me.txtValorVariableDesde2.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.txtValorVariableDesde2.Size = New System.Drawing.Size(80, 21)
        Me.txtValorVariableDesde2.TabIndex = 14
        '
        'txtValorVariableDesde1
        '
        Me.txtValorVariableDesde1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtValorVariableDesde1.DecimalDigits = 4
        Me.txtValorVariableDesde1.DisabledBackColor = System.Drawing.Color.White
        Me.txtValorVariableDesde1.Location = New System.Drawing.Point(552, 30)
        Me.txtValorVariableDesde1.Name = "txtValorVariableDesde1"
        Me.txtValorVariableDesde1.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.txtValorVariableDesde1.Size = New System.Drawing.Size(80, 21)
        Me.txtValorVariableDesde1.TabIndex = 11
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(520, 102)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(25, 13)
        Me.Label13.TabIndex = 134
        Me.Label13.Text = ">="
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(520, 78)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(25, 13)
        Me.Label12.TabIndex = 133
        Me.Label12.Text = ">="
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(520, 54)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(25, 13)
        Me.Label11.TabIndex = 132
        Me.Label11.Text = ">="
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(520, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 13)
        Me.Label2.TabIndex = 131
        Me.Label2.Text = ">="
        '
        'lblVariable4
        '
        Me.lblVariable4.Location = New System.Drawing.Point(392, 102)
        Me.lblVariable4.Name = "lblVariable4"
        Me.lblVariable4.Size = New System.Drawing.Size(31, 13)
        Me.lblVariable4.TabIndex = 130
        Me.lblVariable4.Text = "Var."
        '
        'AdvIdVariable4
        '
        Me.AdvIdVariable4.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdVariable4.EntityName = "BdgAnalisisVariable"
        Me.AdvIdVariable4.Location = New System.Drawing.Point(424, 102)
        Me.AdvIdVariable4.Name = "AdvIdVariable4"
        Me.AdvIdVariable4.SecondaryDataFields = "IdVariable"
        Me.AdvIdVariable4.Size = New System.Drawing.Size(88, 23)
        Me.AdvIdVariable4.TabIndex = 19
        '
        'lblVariable3
        '
        Me.lblVariable3.Location = New System.Drawing.Point(392, 78)
        Me.lblVariable3.Name = "lblVariable3"
        Me.lblVariable3.Size = New System.Drawing.Size(31, 13)
        Me.lblVariable3.TabIndex = 129
        Me.lblVariable3.Text = "Var."
        '
        'AdvIdVariable3
        '
        Me.AdvIdVariable3.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdVariable3.EntityName = "BdgAnalisisVariable"
        Me.AdvIdVariable3.Location = New System.Drawing.Point(424, 78)
        Me.AdvIdVariable3.Name = "AdvIdVariable3"
        Me.AdvIdVariable3.SecondaryDataFields = "IdVariable"
        Me.AdvIdVariable3.Size = New System.Drawing.Size(88, 23)
        Me.AdvIdVariable3.TabIndex = 16
        '
        'lblVariable2
        '
        Me.lblVariable2.Location = New System.Drawing.Point(392, 54)
        Me.lblVariable2.Name = "lblVariable2"
        Me.lblVariable2.Size = New System.Drawing.Size(31, 13)
        Me.lblVariable2.TabIndex = 128
        Me.lblVariable2.Text = "Var."
        '
        'AdvIdVariable2
        '
        Me.AdvIdVariable2.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdVariable2.EntityName = "BdgAnalisisVariable"
        Me.AdvIdVariable2.Location = New System.Drawing.Point(424, 54)
        Me.AdvIdVariable2.Name = "AdvIdVariable2"
        Me.AdvIdVariable2.SecondaryDataFields = "IdVariable"
        Me.AdvIdVariable2.Size = New System.Drawing.Size(88, 23)
        Me.AdvIdVariable2.TabIndex = 13
        '
        'lblVariable1
        '
        Me.lblVariable1.Location = New System.Drawing.Point(392, 30)
        Me.lblVariable1.Name = "lblVariable1"
        Me.lblVariable1.Size = New System.Drawing.Size(31, 13)
        Me.lblVariable1.TabIndex = 127
        Me.lblVariable1.Text = "Var."
        '
        'AdvIdVariable1
        '
        Me.AdvIdVariable1.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdVariable1.EntityName = "BdgAnalisisVariable"
        Me.AdvIdVariable1.Location = New System.Drawing.Point(424, 30)
        Me.AdvIdVariable1.Name = "AdvIdVariable1"
        Me.AdvIdVariable1.SecondaryDataFields = "IdVariable"
        Me.AdvIdVariable1.Size = New System.Drawing.Size(88, 23)
        Me.AdvIdVariable1.TabIndex = 10
        '
        'BdgCIResultAnalisisFincaDetallada
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(760, 437)
        Me.Name = "BdgCIResultAnalisisFincaDetallada"
        Me.Text = "BdgCIFincasDetallada"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.frmPanel.ResumeLayout(False)
        Me.frmPanel.PerformLayout()
        CType(Me.cbxAnalisis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxAnalisis2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents frmPanel As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Label10 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDMunicipio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDFinca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDFinca As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDMunicipio1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDProveedorFra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label6 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtCodigoFossFinca As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents advIDFincaPadre As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblExplotacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advNFincaAnalisis As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblNFincaAnalisis As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label9 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label8 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CldFechaH As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents CldFechaD As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxAnalisis As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cbxAnalisis2 As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents txtValorVariableHasta4 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtValorVariableHasta3 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtValorVariableHasta2 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtValorVariableHasta1 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label14 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label15 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label16 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label17 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtValorVariableDesde4 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtValorVariableDesde3 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtValorVariableDesde2 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtValorVariableDesde1 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label13 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label12 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label11 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblVariable4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIdVariable4 As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblVariable3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIdVariable3 As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblVariable2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIdVariable2 As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblVariable1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIdVariable1 As Cyrinex.Expertis.Engine.UI.AdvSearch
End Class
