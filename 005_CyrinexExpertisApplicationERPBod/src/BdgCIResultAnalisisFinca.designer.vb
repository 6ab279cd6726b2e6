<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgCIResultAnalisisFinca
#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	
	Friend WithEvents lblIDFinca As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDFinca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblFechaD As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents dttFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents dttFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIdVariable As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblValorH As System.Windows.Forms.Label
    Friend WithEvents lblValorD As System.Windows.Forms.Label
    Friend WithEvents NTxtValorHasta As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NTxtValorDesde As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblIdAnalisis As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIdAnalisis As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulbDescFinca As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblNFincaAnalisis As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advNFincaAnalisis As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblMunicipio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblExplotacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDMunicipio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDpropietario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advExplotacionFinca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblZona As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advZonaFinca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDFincaPadre As Cyrinex.Expertis.Engine.UI.AdvSearch
    'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCIResultAnalisisFinca))
        Me.lblIDFinca = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.ulbDescFinca = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.LblFechaD = New Cyrinex.Expertis.Engine.UI.Label()
        Me.dttFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.dttFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvIdVariable = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblValorH = New System.Windows.Forms.Label()
        Me.lblValorD = New System.Windows.Forms.Label()
        Me.NTxtValorHasta = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.NTxtValorDesde = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.LblIdAnalisis = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvIdAnalisis = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblNFincaAnalisis = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advNFincaAnalisis = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblMunicipio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblExplotacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblProveedor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDMunicipio = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.advIDpropietario = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.advIDFincaPadre = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advExplotacionFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblZona = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advZonaFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.advExplotacionFinca)
        Me.FilterPanel.Controls.Add(Me.lblZona)
        Me.FilterPanel.Controls.Add(Me.advZonaFinca)
        Me.FilterPanel.Controls.Add(Me.advIDFincaPadre)
        Me.FilterPanel.Controls.Add(Me.advIDpropietario)
        Me.FilterPanel.Controls.Add(Me.advIDMunicipio)
        Me.FilterPanel.Controls.Add(Me.lblProveedor)
        Me.FilterPanel.Controls.Add(Me.lblExplotacion)
        Me.FilterPanel.Controls.Add(Me.lblMunicipio)
        Me.FilterPanel.Controls.Add(Me.advNFincaAnalisis)
        Me.FilterPanel.Controls.Add(Me.ulbDescFinca)
        Me.FilterPanel.Controls.Add(Me.LblIdAnalisis)
        Me.FilterPanel.Controls.Add(Me.AdvIdAnalisis)
        Me.FilterPanel.Controls.Add(Me.lblValorH)
        Me.FilterPanel.Controls.Add(Me.lblValorD)
        Me.FilterPanel.Controls.Add(Me.NTxtValorHasta)
        Me.FilterPanel.Controls.Add(Me.NTxtValorDesde)
        Me.FilterPanel.Controls.Add(Me.Label3)
        Me.FilterPanel.Controls.Add(Me.AdvIdVariable)
        Me.FilterPanel.Controls.Add(Me.Label2)
        Me.FilterPanel.Controls.Add(Me.dttFechaHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaD)
        Me.FilterPanel.Controls.Add(Me.dttFechaDesde)
        Me.FilterPanel.Controls.Add(Me.advIDFinca)
        Me.FilterPanel.Controls.Add(Me.lblIDFinca)
        Me.FilterPanel.Controls.Add(Me.lblNFincaAnalisis)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 265)
        Me.FilterPanel.Size = New System.Drawing.Size(712, 131)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(712, 265)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "BdgVinoAnalisis"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Size = New System.Drawing.Size(712, 265)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "frmBdgCIResultAnalisisFincas"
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
        Me.MainPanel.Size = New System.Drawing.Size(712, 396)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(712, 396)
        '
        'lblIDFinca
        '
        Me.lblIDFinca.Location = New System.Drawing.Point(8, 27)
        Me.lblIDFinca.Name = "lblIDFinca"
        Me.lblIDFinca.Size = New System.Drawing.Size(36, 13)
        Me.lblIDFinca.TabIndex = 0
        Me.lblIDFinca.Text = "Finca"
        '
        'advIDFinca
        '
        Me.advIDFinca.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescFinca", Me.ulbDescFinca)})
        Me.advIDFinca.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFinca.DisplayField = "CFinca"
        Me.advIDFinca.EntityName = "BdgFinca"
        Me.advIDFinca.Location = New System.Drawing.Point(72, 22)
        Me.advIDFinca.Name = "advIDFinca"
        Me.advIDFinca.PrimaryDataFields = "CFinca"
        Me.advIDFinca.SecondaryDataFields = "CFinca"
        Me.advIDFinca.Size = New System.Drawing.Size(88, 23)
        Me.advIDFinca.TabIndex = 1
        '
        'ulbDescFinca
        '
        Me.ulbDescFinca.Location = New System.Drawing.Point(160, 23)
        Me.ulbDescFinca.Name = "ulbDescFinca"
        Me.ulbDescFinca.Size = New System.Drawing.Size(192, 21)
        Me.ulbDescFinca.TabIndex = 36
        '
        'LblFechaD
        '
        Me.LblFechaD.Location = New System.Drawing.Point(168, 53)
        Me.LblFechaD.Name = "LblFechaD"
        Me.LblFechaD.Size = New System.Drawing.Size(80, 13)
        Me.LblFechaD.TabIndex = 15
        Me.LblFechaD.Text = "Fecha Desde"
        '
        'dttFechaDesde
        '
        Me.dttFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.dttFechaDesde.Location = New System.Drawing.Point(256, 49)
        Me.dttFechaDesde.Name = "dttFechaDesde"
        Me.dttFechaDesde.Size = New System.Drawing.Size(96, 21)
        Me.dttFechaDesde.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(168, 79)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 13)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Fecha Hasta"
        '
        'dttFechaHasta
        '
        Me.dttFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.dttFechaHasta.Location = New System.Drawing.Point(256, 75)
        Me.dttFechaHasta.Name = "dttFechaHasta"
        Me.dttFechaHasta.Size = New System.Drawing.Size(96, 21)
        Me.dttFechaHasta.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Variable"
        '
        'AdvIdVariable
        '
        Me.AdvIdVariable.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdVariable.EntityName = "BdgVariable"
        Me.AdvIdVariable.Location = New System.Drawing.Point(72, 48)
        Me.AdvIdVariable.Name = "AdvIdVariable"
        Me.AdvIdVariable.PrimaryDataFields = "IdVariable"
        Me.AdvIdVariable.SecondaryDataFields = "IdVariable"
        Me.AdvIdVariable.Size = New System.Drawing.Size(88, 23)
        Me.AdvIdVariable.TabIndex = 2
        '
        'lblValorH
        '
        Me.lblValorH.Location = New System.Drawing.Point(528, 51)
        Me.lblValorH.Name = "lblValorH"
        Me.lblValorH.Size = New System.Drawing.Size(80, 16)
        Me.lblValorH.TabIndex = 33
        Me.lblValorH.Text = "Valor Hasta"
        '
        'lblValorD
        '
        Me.lblValorD.Location = New System.Drawing.Point(528, 21)
        Me.lblValorD.Name = "lblValorD"
        Me.lblValorD.Size = New System.Drawing.Size(80, 24)
        Me.lblValorD.TabIndex = 32
        Me.lblValorD.Text = "Valor Desde"
        '
        'NTxtValorHasta
        '
        Me.NTxtValorHasta.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtValorHasta.Location = New System.Drawing.Point(608, 49)
        Me.NTxtValorHasta.Name = "NTxtValorHasta"
        Me.NTxtValorHasta.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.NTxtValorHasta.Size = New System.Drawing.Size(96, 21)
        Me.NTxtValorHasta.TabIndex = 12
        '
        'NTxtValorDesde
        '
        Me.NTxtValorDesde.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtValorDesde.Location = New System.Drawing.Point(608, 23)
        Me.NTxtValorDesde.Name = "NTxtValorDesde"
        Me.NTxtValorDesde.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.NTxtValorDesde.Size = New System.Drawing.Size(96, 21)
        Me.NTxtValorDesde.TabIndex = 11
        '
        'LblIdAnalisis
        '
        Me.LblIdAnalisis.Location = New System.Drawing.Point(8, 79)
        Me.LblIdAnalisis.Name = "LblIdAnalisis"
        Me.LblIdAnalisis.Size = New System.Drawing.Size(50, 13)
        Me.LblIdAnalisis.TabIndex = 35
        Me.LblIdAnalisis.Text = "Análisis"
        '
        'AdvIdAnalisis
        '
        Me.AdvIdAnalisis.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdAnalisis.EntityName = "BdgAnalisis"
        Me.AdvIdAnalisis.Location = New System.Drawing.Point(72, 74)
        Me.AdvIdAnalisis.Name = "AdvIdAnalisis"
        Me.AdvIdAnalisis.PrimaryDataFields = "IdAnalisis"
        Me.AdvIdAnalisis.SecondaryDataFields = "IdAnalisis"
        Me.AdvIdAnalisis.Size = New System.Drawing.Size(88, 23)
        Me.AdvIdAnalisis.TabIndex = 3
        '
        'lblNFincaAnalisis
        '
        Me.lblNFincaAnalisis.Location = New System.Drawing.Point(528, 79)
        Me.lblNFincaAnalisis.Name = "lblNFincaAnalisis"
        Me.lblNFincaAnalisis.Size = New System.Drawing.Size(81, 13)
        Me.lblNFincaAnalisis.TabIndex = 37
        Me.lblNFincaAnalisis.Text = "Cód. Análisis"
        '
        'advNFincaAnalisis
        '
        Me.advNFincaAnalisis.DisabledBackColor = System.Drawing.Color.White
        Me.advNFincaAnalisis.DisplayField = "NFincaAnalisis"
        Me.advNFincaAnalisis.EntityName = "BdgFincaAnalisis"
        Me.advNFincaAnalisis.Location = New System.Drawing.Point(608, 74)
        Me.advNFincaAnalisis.Name = "advNFincaAnalisis"
        Me.advNFincaAnalisis.SecondaryDataFields = "IDFinca;fecha;idAnalisis"
        Me.advNFincaAnalisis.Size = New System.Drawing.Size(96, 23)
        Me.advNFincaAnalisis.TabIndex = 13
        Me.advNFincaAnalisis.ViewName = "advFincaAnalisis"
        '
        'lblMunicipio
        '
        Me.lblMunicipio.Location = New System.Drawing.Point(360, 27)
        Me.lblMunicipio.Name = "lblMunicipio"
        Me.lblMunicipio.Size = New System.Drawing.Size(59, 13)
        Me.lblMunicipio.TabIndex = 39
        Me.lblMunicipio.Text = "Municipio"
        '
        'lblExplotacion
        '
        Me.lblExplotacion.Location = New System.Drawing.Point(360, 79)
        Me.lblExplotacion.Name = "lblExplotacion"
        Me.lblExplotacion.Size = New System.Drawing.Size(73, 13)
        Me.lblExplotacion.TabIndex = 40
        Me.lblExplotacion.Text = "Finca Padre"
        '
        'lblProveedor
        '
        Me.lblProveedor.Location = New System.Drawing.Point(360, 53)
        Me.lblProveedor.Name = "lblProveedor"
        Me.lblProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblProveedor.TabIndex = 41
        Me.lblProveedor.Text = "Proveedor"
        '
        'advIDMunicipio
        '
        Me.TryDataBinding(Me.advIDMunicipio, New System.Windows.Forms.Binding("Text", Me, "IDMunicipio", True))
        Me.advIDMunicipio.DisabledBackColor = System.Drawing.Color.White
        Me.advIDMunicipio.DisplayField = "IDMunicipio"
        Me.advIDMunicipio.EntityName = "bdgMunicipio"
        Me.advIDMunicipio.Location = New System.Drawing.Point(432, 22)
        Me.advIDMunicipio.Name = "advIDMunicipio"
        Me.advIDMunicipio.PrimaryDataFields = "IDMunicipio"
        Me.advIDMunicipio.SecondaryDataFields = "IDMunicipio"
        Me.advIDMunicipio.Size = New System.Drawing.Size(88, 23)
        Me.advIDMunicipio.TabIndex = 8
        '
        'advIDpropietario
        '
        Me.TryDataBinding(Me.advIDpropietario, New System.Windows.Forms.Binding("Text", Me, "IDpropietario", True))
        Me.advIDpropietario.DisabledBackColor = System.Drawing.Color.White
        Me.advIDpropietario.DisplayField = "IDProveedor"
        Me.advIDpropietario.EntityName = "Proveedor"
        Me.advIDpropietario.Location = New System.Drawing.Point(432, 48)
        Me.advIDpropietario.Name = "advIDpropietario"
        Me.advIDpropietario.PrimaryDataFields = "IDProveedor"
        Me.advIDpropietario.SecondaryDataFields = "IDProveedor"
        Me.advIDpropietario.Size = New System.Drawing.Size(88, 23)
        Me.advIDpropietario.TabIndex = 9
        '
        'advIDFincaPadre
        '
        Me.TryDataBinding(Me.advIDFincaPadre, New System.Windows.Forms.Binding("Text", Me, "CExplotacion", True))
        Me.advIDFincaPadre.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFincaPadre.DisplayField = "CFinca"
        Me.advIDFincaPadre.EntityName = "bdgFinca"
        Me.advIDFincaPadre.Location = New System.Drawing.Point(432, 74)
        Me.advIDFincaPadre.Name = "advIDFincaPadre"
        Me.advIDFincaPadre.PrimaryDataFields = "CFinca"
        Me.advIDFincaPadre.SecondaryDataFields = "CFinca"
        Me.advIDFincaPadre.Size = New System.Drawing.Size(88, 23)
        Me.advIDFincaPadre.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 106)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 13)
        Me.Label1.TabIndex = 52
        Me.Label1.Text = "Explotación"
        '
        'advExplotacionFinca
        '
        Me.advExplotacionFinca.DisabledBackColor = System.Drawing.Color.White
        Me.advExplotacionFinca.EntityName = "BdgExplotacionFinca"
        Me.advExplotacionFinca.Location = New System.Drawing.Point(72, 101)
        Me.advExplotacionFinca.Name = "advExplotacionFinca"
        Me.advExplotacionFinca.PrimaryDataFields = "IDExplotacionFinca"
        Me.advExplotacionFinca.SecondaryDataFields = "IDExplotacionFinca"
        Me.advExplotacionFinca.Size = New System.Drawing.Size(88, 23)
        Me.advExplotacionFinca.TabIndex = 4
        '
        'lblZona
        '
        Me.lblZona.Location = New System.Drawing.Point(168, 106)
        Me.lblZona.Name = "lblZona"
        Me.lblZona.Size = New System.Drawing.Size(36, 13)
        Me.lblZona.TabIndex = 51
        Me.lblZona.Text = "Zona"
        '
        'advZonaFinca
        '
        Me.advZonaFinca.DisabledBackColor = System.Drawing.Color.White
        Me.advZonaFinca.EntityName = "BdgZonaFinca"
        Me.advZonaFinca.Location = New System.Drawing.Point(256, 101)
        Me.advZonaFinca.Name = "advZonaFinca"
        Me.advZonaFinca.PrimaryDataFields = "IDZonaFinca"
        Me.advZonaFinca.SecondaryDataFields = "IDZonaFinca"
        Me.advZonaFinca.Size = New System.Drawing.Size(96, 23)
        Me.advZonaFinca.TabIndex = 7
        '
        'BdgCIResultAnalisisFinca
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(720, 484)
        Me.EntityName = "BdgVinoAnalisis"
        Me.Name = "BdgCIResultAnalisisFinca"
        Me.ViewName = "frmBdgCIResultAnalisisFincas"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
