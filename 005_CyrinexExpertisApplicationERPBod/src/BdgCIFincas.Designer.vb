<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgCIFincas
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents advIDFinca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDFinca As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDFinca1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDMunicipio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDMunicipio1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDMunicipio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDpropietario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDpropietario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDTipoViñedo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDTipoViñedo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDVariedad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDVariedad As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advExplotacionFinca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblZona As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advZonaFinca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDFincaPadre As Cyrinex.Expertis.Engine.UI.AdvSearch

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCIFincas))
        Me.advIDFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDFinca = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDFinca1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDFincaPadre = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDMunicipio = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDMunicipio1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDMunicipio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDpropietario = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDpropietario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDTipoViñedo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDTipoViñedo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDVariedad = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDVariedad = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.advExplotacionFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblZona = New Cyrinex.Expertis.Engine.UI.Label
        Me.advZonaFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch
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
        Me.FilterPanel.Controls.Add(Me.Label2)
        Me.FilterPanel.Controls.Add(Me.advExplotacionFinca)
        Me.FilterPanel.Controls.Add(Me.lblZona)
        Me.FilterPanel.Controls.Add(Me.advZonaFinca)
        Me.FilterPanel.Controls.Add(Me.advIDVariedad)
        Me.FilterPanel.Controls.Add(Me.advIDTipoViñedo)
        Me.FilterPanel.Controls.Add(Me.advIDpropietario)
        Me.FilterPanel.Controls.Add(Me.advIDMunicipio)
        Me.FilterPanel.Controls.Add(Me.advIDFincaPadre)
        Me.FilterPanel.Controls.Add(Me.advIDFinca)
        Me.FilterPanel.Controls.Add(Me.lblIDFinca)
        Me.FilterPanel.Controls.Add(Me.lblIDFinca1)
        Me.FilterPanel.Controls.Add(Me.lblIDMunicipio)
        Me.FilterPanel.Controls.Add(Me.lblIDMunicipio1)
        Me.FilterPanel.Controls.Add(Me.lblIDpropietario)
        Me.FilterPanel.Controls.Add(Me.lblIDTipoViñedo)
        Me.FilterPanel.Controls.Add(Me.lblIDVariedad)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 163)
        Me.FilterPanel.Size = New System.Drawing.Size(752, 122)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(752, 163)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "BdgFinca"
        Me.Grid.Size = New System.Drawing.Size(752, 163)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.RowUpdate
        Me.Grid.ViewName = "frmBdgCIFinca"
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
        Me.MainPanel.Size = New System.Drawing.Size(752, 285)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(752, 285)
        '
        'advIDFinca
        '
        Me.TryDataBinding(Me.advIDFinca, New System.Windows.Forms.Binding("Text", Me, "IDFinca", True))
        Me.advIDFinca.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFinca.EntityName = "BdgFinca"
        Me.advIDFinca.Location = New System.Drawing.Point(96, 24)
        Me.advIDFinca.Name = "advIDFinca"
        Me.advIDFinca.PrimaryDataFields = "IDFinca"
        Me.advIDFinca.SecondaryDataFields = "CFinca"
        Me.advIDFinca.Size = New System.Drawing.Size(121, 23)
        Me.advIDFinca.TabIndex = 1
        '
        'lblIDFinca
        '
        Me.lblIDFinca.Location = New System.Drawing.Point(8, 29)
        Me.lblIDFinca.Name = "lblIDFinca"
        Me.lblIDFinca.Size = New System.Drawing.Size(36, 13)
        Me.lblIDFinca.TabIndex = 0
        Me.lblIDFinca.Text = "Finca"
        '
        'lblIDFinca1
        '
        Me.lblIDFinca1.Location = New System.Drawing.Point(256, 29)
        Me.lblIDFinca1.Name = "lblIDFinca1"
        Me.lblIDFinca1.Size = New System.Drawing.Size(73, 13)
        Me.lblIDFinca1.TabIndex = 2
        Me.lblIDFinca1.Text = "Finca Padre"
        '
        'advIDFincaPadre
        '
        Me.TryDataBinding(Me.advIDFincaPadre, New System.Windows.Forms.Binding("Text", Me, "IDFincaPadre", True))
        Me.advIDFincaPadre.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFincaPadre.EntityName = "BdgFinca"
        Me.advIDFincaPadre.Location = New System.Drawing.Point(344, 24)
        Me.advIDFincaPadre.Name = "advIDFincaPadre"
        Me.advIDFincaPadre.PrimaryDataFields = "IDFinca"
        Me.advIDFincaPadre.SecondaryDataFields = "CFinca"
        Me.advIDFincaPadre.Size = New System.Drawing.Size(121, 23)
        Me.advIDFincaPadre.TabIndex = 3
        '
        'lblIDMunicipio
        '
        Me.lblIDMunicipio.Location = New System.Drawing.Point(392, 29)
        Me.lblIDMunicipio.Name = "lblIDMunicipio"
        Me.lblIDMunicipio.Size = New System.Drawing.Size(73, 13)
        Me.lblIDMunicipio.TabIndex = 4
        Me.lblIDMunicipio.Text = "IDMunicipio"
        '
        'lblIDMunicipio1
        '
        Me.lblIDMunicipio1.Location = New System.Drawing.Point(504, 29)
        Me.lblIDMunicipio1.Name = "lblIDMunicipio1"
        Me.lblIDMunicipio1.Size = New System.Drawing.Size(59, 13)
        Me.lblIDMunicipio1.TabIndex = 5
        Me.lblIDMunicipio1.Text = "Municipio"
        '
        'advIDMunicipio
        '
        Me.TryDataBinding(Me.advIDMunicipio, New System.Windows.Forms.Binding("Text", Me, "IDMunicipio", True))
        Me.advIDMunicipio.DisabledBackColor = System.Drawing.Color.White
        Me.advIDMunicipio.EntityName = "BdgMunicipio"
        Me.advIDMunicipio.Location = New System.Drawing.Point(592, 24)
        Me.advIDMunicipio.Name = "advIDMunicipio"
        Me.advIDMunicipio.PrimaryDataFields = "IDMunicipio"
        Me.advIDMunicipio.SecondaryDataFields = "IDMunicipio"
        Me.advIDMunicipio.Size = New System.Drawing.Size(121, 23)
        Me.advIDMunicipio.TabIndex = 6
        '
        'lblIDpropietario
        '
        Me.lblIDpropietario.Location = New System.Drawing.Point(8, 61)
        Me.lblIDpropietario.Name = "lblIDpropietario"
        Me.lblIDpropietario.Size = New System.Drawing.Size(69, 13)
        Me.lblIDpropietario.TabIndex = 7
        Me.lblIDpropietario.Text = "Propietario"
        '
        'advIDpropietario
        '
        Me.TryDataBinding(Me.advIDpropietario, New System.Windows.Forms.Binding("Text", Me, "IDpropietario", True))
        Me.advIDpropietario.DisabledBackColor = System.Drawing.Color.White
        Me.advIDpropietario.EntityName = "Proveedor"
        Me.advIDpropietario.Location = New System.Drawing.Point(96, 56)
        Me.advIDpropietario.Name = "advIDpropietario"
        Me.advIDpropietario.PrimaryDataFields = "IDpropietario"
        Me.advIDpropietario.SecondaryDataFields = "IDProveedor"
        Me.advIDpropietario.Size = New System.Drawing.Size(121, 23)
        Me.advIDpropietario.TabIndex = 8
        '
        'lblIDTipoViñedo
        '
        Me.lblIDTipoViñedo.Location = New System.Drawing.Point(504, 61)
        Me.lblIDTipoViñedo.Name = "lblIDTipoViñedo"
        Me.lblIDTipoViñedo.Size = New System.Drawing.Size(74, 13)
        Me.lblIDTipoViñedo.TabIndex = 9
        Me.lblIDTipoViñedo.Text = "Tipo Viñedo"
        '
        'advIDTipoViñedo
        '
        Me.TryDataBinding(Me.advIDTipoViñedo, New System.Windows.Forms.Binding("Text", Me, "IDTipoViñedo", True))
        Me.advIDTipoViñedo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDTipoViñedo.EntityName = "BdgTipoVinedo"
        Me.advIDTipoViñedo.Location = New System.Drawing.Point(592, 56)
        Me.advIDTipoViñedo.Name = "advIDTipoViñedo"
        Me.advIDTipoViñedo.PrimaryDataFields = "IDTipoViñedo"
        Me.advIDTipoViñedo.SecondaryDataFields = "IDTipoViñedo"
        Me.advIDTipoViñedo.Size = New System.Drawing.Size(121, 23)
        Me.advIDTipoViñedo.TabIndex = 14
        '
        'lblIDVariedad
        '
        Me.lblIDVariedad.Location = New System.Drawing.Point(256, 61)
        Me.lblIDVariedad.Name = "lblIDVariedad"
        Me.lblIDVariedad.Size = New System.Drawing.Size(57, 13)
        Me.lblIDVariedad.TabIndex = 11
        Me.lblIDVariedad.Text = "Variedad"
        '
        'advIDVariedad
        '
        Me.TryDataBinding(Me.advIDVariedad, New System.Windows.Forms.Binding("Text", Me, "IDVariedad", True))
        Me.advIDVariedad.DisabledBackColor = System.Drawing.Color.White
        Me.advIDVariedad.EntityName = "BdgVariedad"
        Me.advIDVariedad.Location = New System.Drawing.Point(344, 56)
        Me.advIDVariedad.Name = "advIDVariedad"
        Me.advIDVariedad.PrimaryDataFields = "IDVariedad"
        Me.advIDVariedad.SecondaryDataFields = "IDVariedad"
        Me.advIDVariedad.Size = New System.Drawing.Size(121, 23)
        Me.advIDVariedad.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 93)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "Explotación"
        '
        'advExplotacionFinca
        '
        Me.advExplotacionFinca.DisabledBackColor = System.Drawing.Color.White
        Me.advExplotacionFinca.EntityName = "BdgExplotacionFinca"
        Me.advExplotacionFinca.Location = New System.Drawing.Point(96, 88)
        Me.advExplotacionFinca.Name = "advExplotacionFinca"
        Me.advExplotacionFinca.PrimaryDataFields = "IDExplotacionFinca"
        Me.advExplotacionFinca.SecondaryDataFields = "IDExplotacionFinca"
        Me.advExplotacionFinca.Size = New System.Drawing.Size(121, 23)
        Me.advExplotacionFinca.TabIndex = 16
        '
        'lblZona
        '
        Me.lblZona.Location = New System.Drawing.Point(256, 93)
        Me.lblZona.Name = "lblZona"
        Me.lblZona.Size = New System.Drawing.Size(36, 13)
        Me.lblZona.TabIndex = 47
        Me.lblZona.Text = "Zona"
        '
        'advZonaFinca
        '
        Me.advZonaFinca.DisabledBackColor = System.Drawing.Color.White
        Me.advZonaFinca.EntityName = "BdgZonaFinca"
        Me.advZonaFinca.Location = New System.Drawing.Point(344, 88)
        Me.advZonaFinca.Name = "advZonaFinca"
        Me.advZonaFinca.PrimaryDataFields = "IDZonaFinca"
        Me.advZonaFinca.SecondaryDataFields = "IDZonaFinca"
        Me.advZonaFinca.Size = New System.Drawing.Size(121, 23)
        Me.advZonaFinca.TabIndex = 18
        '
        'BdgCIFincas
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(760, 373)
        Me.EntityName = "BdgFinca"
        Me.Name = "BdgCIFincas"
        Me.Text = "BdgCIFincas"
        Me.ViewName = "frmBdgCIFinca"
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

End Class
