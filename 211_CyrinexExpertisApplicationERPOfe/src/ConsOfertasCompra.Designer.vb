Partial Class ConsOfertasCompra
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents fwiIdOferta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiIdOferta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiIdArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiIdArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaTopeResp As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaTopeResp As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaAltaInf As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaAltaInf As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiSuIdOferta As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiSuIdOferta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaAltaSup As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaAltaSup As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaConfirmacion As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaConfirmacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwAdjudicado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblFwAdjudicado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwConfirmado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblFwConfirmado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwEnviado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblFwEnviado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiIdCentroGestion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiIdCentroGestion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiAgrupOferta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiIdOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiIdOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents AdvAgrupOferta As Cyrinex.Expertis.Engine.UI.AdvSearch

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim FwAdjudicado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim FwConfirmado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim FwEnviado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim fwiEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConsOfertasCompra))
        Me.fwiIdOferta = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblfwiIdOferta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblfwiEstado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiIdArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblfwiIdArticulo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblfwiProveedor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiFechaTopeResp = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblfwiFechaTopeResp = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiFechaAltaInf = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblfwiFechaAltaInf = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiSuIdOferta = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblfwiSuIdOferta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiFechaAltaSup = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblfwiFechaAltaSup = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiFechaConfirmacion = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblfwiFechaConfirmacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwAdjudicado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblFwAdjudicado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwConfirmado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblFwConfirmado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwEnviado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblFwEnviado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiIdCentroGestion = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblfwiIdCentroGestion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblfwiAgrupOferta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiIdOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblfwiIdOperario = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiEstado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.AdvAgrupOferta = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.FwAdjudicado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FwConfirmado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FwEnviado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.AdvAgrupOferta)
        Me.FilterPanel.Controls.Add(Me.fwiEstado)
        Me.FilterPanel.Controls.Add(Me.lblfwiIdOferta)
        Me.FilterPanel.Controls.Add(Me.lblfwiEstado)
        Me.FilterPanel.Controls.Add(Me.lblfwiIdArticulo)
        Me.FilterPanel.Controls.Add(Me.lblfwiProveedor)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaTopeResp)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaAltaInf)
        Me.FilterPanel.Controls.Add(Me.lblfwiSuIdOferta)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaAltaSup)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaConfirmacion)
        Me.FilterPanel.Controls.Add(Me.lblFwAdjudicado)
        Me.FilterPanel.Controls.Add(Me.lblFwConfirmado)
        Me.FilterPanel.Controls.Add(Me.lblFwEnviado)
        Me.FilterPanel.Controls.Add(Me.lblfwiIdCentroGestion)
        Me.FilterPanel.Controls.Add(Me.lblfwiAgrupOferta)
        Me.FilterPanel.Controls.Add(Me.lblfwiIdOperario)
        Me.FilterPanel.Controls.Add(Me.fwiIdOferta)
        Me.FilterPanel.Controls.Add(Me.fwiIdArticulo)
        Me.FilterPanel.Controls.Add(Me.fwiProveedor)
        Me.FilterPanel.Controls.Add(Me.fwiFechaTopeResp)
        Me.FilterPanel.Controls.Add(Me.fwiFechaAltaInf)
        Me.FilterPanel.Controls.Add(Me.fwiSuIdOferta)
        Me.FilterPanel.Controls.Add(Me.fwiFechaAltaSup)
        Me.FilterPanel.Controls.Add(Me.fwiFechaConfirmacion)
        Me.FilterPanel.Controls.Add(Me.FwAdjudicado)
        Me.FilterPanel.Controls.Add(Me.FwConfirmado)
        Me.FilterPanel.Controls.Add(Me.FwEnviado)
        Me.FilterPanel.Controls.Add(Me.fwiIdCentroGestion)
        Me.FilterPanel.Controls.Add(Me.fwiIdOperario)
        Me.FilterPanel.Size = New System.Drawing.Size(688, 144)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 189)
        '
        'Grid
        '
        Me.Grid.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("Precio", "Actualizar Precio", Cyrinex.Expertis.Engine.UI.CheckFieldType.Txt, "")})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "OfertaLinea"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IdLineaOferta"
        Me.Grid.Size = New System.Drawing.Size(688, 189)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vctlConsOfertasCompraOfertasCompra"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.False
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
        Me.MainPanel.Size = New System.Drawing.Size(688, 333)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 333)
        '
        'fwiIdOferta
        '
        Me.fwiIdOferta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIdOferta.EntityName = "OfertaCabecera"
        Me.fwiIdOferta.Location = New System.Drawing.Point(96, 16)
        Me.fwiIdOferta.Name = "fwiIdOferta"
        Me.fwiIdOferta.SecondaryDataFields = "IdOferta"
        Me.fwiIdOferta.Size = New System.Drawing.Size(96, 23)
        Me.fwiIdOferta.TabIndex = 0
        '
        'lblfwiIdOferta
        '
        Me.lblfwiIdOferta.Location = New System.Drawing.Point(8, 18)
        Me.lblfwiIdOferta.Name = "lblfwiIdOferta"
        Me.lblfwiIdOferta.Size = New System.Drawing.Size(65, 13)
        Me.lblfwiIdOferta.TabIndex = 0
        Me.lblfwiIdOferta.Tag = "IdRec=6930;"
        Me.lblfwiIdOferta.Text = "Nº. Oferta"
        '
        'lblfwiEstado
        '
        Me.lblfwiEstado.Location = New System.Drawing.Point(8, 90)
        Me.lblfwiEstado.Name = "lblfwiEstado"
        Me.lblfwiEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblfwiEstado.TabIndex = 17
        Me.lblfwiEstado.Tag = "IdRec=4405;"
        Me.lblfwiEstado.Text = "Estado"
        '
        'fwiIdArticulo
        '
        Me.fwiIdArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIdArticulo.EntityName = "Articulo"
        Me.fwiIdArticulo.Location = New System.Drawing.Point(96, 64)
        Me.fwiIdArticulo.Name = "fwiIdArticulo"
        Me.fwiIdArticulo.SecondaryDataFields = "IDArticulo"
        Me.fwiIdArticulo.Size = New System.Drawing.Size(96, 23)
        Me.fwiIdArticulo.TabIndex = 2
        '
        'lblfwiIdArticulo
        '
        Me.lblfwiIdArticulo.Location = New System.Drawing.Point(8, 66)
        Me.lblfwiIdArticulo.Name = "lblfwiIdArticulo"
        Me.lblfwiIdArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblfwiIdArticulo.TabIndex = 18
        Me.lblfwiIdArticulo.Tag = "IdRec=4377;"
        Me.lblfwiIdArticulo.Text = "Artículo"
        '
        'fwiProveedor
        '
        Me.fwiProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.fwiProveedor.EntityName = "Proveedor"
        Me.fwiProveedor.Location = New System.Drawing.Point(336, 40)
        Me.fwiProveedor.Name = "fwiProveedor"
        Me.fwiProveedor.SecondaryDataFields = "IDProveedor"
        Me.fwiProveedor.Size = New System.Drawing.Size(93, 23)
        Me.fwiProveedor.TabIndex = 6
        '
        'lblfwiProveedor
        '
        Me.lblfwiProveedor.Location = New System.Drawing.Point(200, 42)
        Me.lblfwiProveedor.Name = "lblfwiProveedor"
        Me.lblfwiProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblfwiProveedor.TabIndex = 20
        Me.lblfwiProveedor.Tag = "IdRec=4352;"
        Me.lblfwiProveedor.Text = "Proveedor"
        '
        'fwiFechaTopeResp
        '
        Me.fwiFechaTopeResp.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaTopeResp.Location = New System.Drawing.Point(592, 64)
        Me.fwiFechaTopeResp.Name = "fwiFechaTopeResp"
        Me.fwiFechaTopeResp.Size = New System.Drawing.Size(88, 21)
        Me.fwiFechaTopeResp.TabIndex = 12
        '
        'lblfwiFechaTopeResp
        '
        Me.lblfwiFechaTopeResp.Location = New System.Drawing.Point(440, 66)
        Me.lblfwiFechaTopeResp.Name = "lblfwiFechaTopeResp"
        Me.lblfwiFechaTopeResp.Size = New System.Drawing.Size(148, 13)
        Me.lblfwiFechaTopeResp.TabIndex = 22
        Me.lblfwiFechaTopeResp.Tag = "IdRec=6933;"
        Me.lblfwiFechaTopeResp.Text = "Fecha Tope Respuesta <"
        '
        'fwiFechaAltaInf
        '
        Me.fwiFechaAltaInf.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaAltaInf.Location = New System.Drawing.Point(592, 16)
        Me.fwiFechaAltaInf.Name = "fwiFechaAltaInf"
        Me.fwiFechaAltaInf.Size = New System.Drawing.Size(88, 21)
        Me.fwiFechaAltaInf.TabIndex = 10
        '
        'lblfwiFechaAltaInf
        '
        Me.lblfwiFechaAltaInf.Location = New System.Drawing.Point(440, 18)
        Me.lblfwiFechaAltaInf.Name = "lblfwiFechaAltaInf"
        Me.lblfwiFechaAltaInf.Size = New System.Drawing.Size(88, 13)
        Me.lblfwiFechaAltaInf.TabIndex = 23
        Me.lblfwiFechaAltaInf.Tag = "IdRec=4451;"
        Me.lblfwiFechaAltaInf.Text = "Fecha Alta >="
        '
        'fwiSuIdOferta
        '
        Me.fwiSuIdOferta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiSuIdOferta.Location = New System.Drawing.Point(96, 40)
        Me.fwiSuIdOferta.Name = "fwiSuIdOferta"
        Me.fwiSuIdOferta.Size = New System.Drawing.Size(96, 21)
        Me.fwiSuIdOferta.TabIndex = 1
        '
        'lblfwiSuIdOferta
        '
        Me.lblfwiSuIdOferta.Location = New System.Drawing.Point(8, 42)
        Me.lblfwiSuIdOferta.Name = "lblfwiSuIdOferta"
        Me.lblfwiSuIdOferta.Size = New System.Drawing.Size(84, 13)
        Me.lblfwiSuIdOferta.TabIndex = 24
        Me.lblfwiSuIdOferta.Tag = "IdRec=6931;"
        Me.lblfwiSuIdOferta.Text = "Su Nº. Oferta"
        '
        'fwiFechaAltaSup
        '
        Me.fwiFechaAltaSup.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaAltaSup.Location = New System.Drawing.Point(592, 40)
        Me.fwiFechaAltaSup.Name = "fwiFechaAltaSup"
        Me.fwiFechaAltaSup.Size = New System.Drawing.Size(88, 21)
        Me.fwiFechaAltaSup.TabIndex = 11
        '
        'lblfwiFechaAltaSup
        '
        Me.lblfwiFechaAltaSup.Location = New System.Drawing.Point(440, 42)
        Me.lblfwiFechaAltaSup.Name = "lblfwiFechaAltaSup"
        Me.lblfwiFechaAltaSup.Size = New System.Drawing.Size(88, 13)
        Me.lblfwiFechaAltaSup.TabIndex = 25
        Me.lblfwiFechaAltaSup.Tag = "IdRec=4450;"
        Me.lblfwiFechaAltaSup.Text = "Fecha Alta <="
        '
        'fwiFechaConfirmacion
        '
        Me.fwiFechaConfirmacion.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaConfirmacion.Location = New System.Drawing.Point(336, 64)
        Me.fwiFechaConfirmacion.Name = "fwiFechaConfirmacion"
        Me.fwiFechaConfirmacion.Size = New System.Drawing.Size(93, 21)
        Me.fwiFechaConfirmacion.TabIndex = 7
        '
        'lblfwiFechaConfirmacion
        '
        Me.lblfwiFechaConfirmacion.Location = New System.Drawing.Point(200, 66)
        Me.lblfwiFechaConfirmacion.Name = "lblfwiFechaConfirmacion"
        Me.lblfwiFechaConfirmacion.Size = New System.Drawing.Size(133, 13)
        Me.lblfwiFechaConfirmacion.TabIndex = 26
        Me.lblfwiFechaConfirmacion.Tag = "IdRec=6932;"
        Me.lblfwiFechaConfirmacion.Text = "Fecha Confirmación >"
        '
        'FwAdjudicado
        '
        FwAdjudicado_DesignTimeLayout.LayoutString = resources.GetString("FwAdjudicado_DesignTimeLayout.LayoutString")
        Me.FwAdjudicado.DesignTimeLayout = FwAdjudicado_DesignTimeLayout
        Me.FwAdjudicado.DisabledBackColor = System.Drawing.Color.White
        Me.FwAdjudicado.DisplayMember = "Text"
        Me.FwAdjudicado.Location = New System.Drawing.Point(96, 112)
        Me.FwAdjudicado.Name = "FwAdjudicado"
        Me.FwAdjudicado.SelectedIndex = -1
        Me.FwAdjudicado.SelectedItem = Nothing
        Me.FwAdjudicado.Size = New System.Drawing.Size(96, 21)
        Me.FwAdjudicado.TabIndex = 4
        Me.FwAdjudicado.ValueMember = "Value"
        '
        'lblFwAdjudicado
        '
        Me.lblFwAdjudicado.Location = New System.Drawing.Point(8, 114)
        Me.lblFwAdjudicado.Name = "lblFwAdjudicado"
        Me.lblFwAdjudicado.Size = New System.Drawing.Size(70, 13)
        Me.lblFwAdjudicado.TabIndex = 27
        Me.lblFwAdjudicado.Tag = "IdRec=9514;"
        Me.lblFwAdjudicado.Text = "Adjudicado"
        '
        'FwConfirmado
        '
        FwConfirmado_DesignTimeLayout.LayoutString = resources.GetString("FwConfirmado_DesignTimeLayout.LayoutString")
        Me.FwConfirmado.DesignTimeLayout = FwConfirmado_DesignTimeLayout
        Me.FwConfirmado.DisabledBackColor = System.Drawing.Color.White
        Me.FwConfirmado.DisplayMember = "Text"
        Me.FwConfirmado.Location = New System.Drawing.Point(336, 88)
        Me.FwConfirmado.Name = "FwConfirmado"
        Me.FwConfirmado.SelectedIndex = -1
        Me.FwConfirmado.SelectedItem = Nothing
        Me.FwConfirmado.Size = New System.Drawing.Size(93, 21)
        Me.FwConfirmado.TabIndex = 8
        Me.FwConfirmado.ValueMember = "Value"
        '
        'lblFwConfirmado
        '
        Me.lblFwConfirmado.Location = New System.Drawing.Point(200, 90)
        Me.lblFwConfirmado.Name = "lblFwConfirmado"
        Me.lblFwConfirmado.Size = New System.Drawing.Size(74, 13)
        Me.lblFwConfirmado.TabIndex = 28
        Me.lblFwConfirmado.Tag = "IdRec=6466;"
        Me.lblFwConfirmado.Text = "Confirmado"
        '
        'FwEnviado
        '
        FwEnviado_DesignTimeLayout.LayoutString = resources.GetString("FwEnviado_DesignTimeLayout.LayoutString")
        Me.FwEnviado.DesignTimeLayout = FwEnviado_DesignTimeLayout
        Me.FwEnviado.DisabledBackColor = System.Drawing.Color.White
        Me.FwEnviado.DisplayMember = "Text"
        Me.FwEnviado.Location = New System.Drawing.Point(336, 112)
        Me.FwEnviado.Name = "FwEnviado"
        Me.FwEnviado.SelectedIndex = -1
        Me.FwEnviado.SelectedItem = Nothing
        Me.FwEnviado.Size = New System.Drawing.Size(93, 21)
        Me.FwEnviado.TabIndex = 9
        Me.FwEnviado.ValueMember = "Value"
        '
        'lblFwEnviado
        '
        Me.lblFwEnviado.Location = New System.Drawing.Point(200, 114)
        Me.lblFwEnviado.Name = "lblFwEnviado"
        Me.lblFwEnviado.Size = New System.Drawing.Size(52, 13)
        Me.lblFwEnviado.TabIndex = 29
        Me.lblFwEnviado.Tag = "IdRec=8063;"
        Me.lblFwEnviado.Text = "Enviado"
        '
        'fwiIdCentroGestion
        '
        Me.fwiIdCentroGestion.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIdCentroGestion.EntityName = "CentroGestion"
        Me.fwiIdCentroGestion.Location = New System.Drawing.Point(336, 16)
        Me.fwiIdCentroGestion.Name = "fwiIdCentroGestion"
        Me.fwiIdCentroGestion.SecondaryDataFields = "IDCentroGestion"
        Me.fwiIdCentroGestion.Size = New System.Drawing.Size(93, 23)
        Me.fwiIdCentroGestion.TabIndex = 5
        '
        'lblfwiIdCentroGestion
        '
        Me.lblfwiIdCentroGestion.Location = New System.Drawing.Point(200, 18)
        Me.lblfwiIdCentroGestion.Name = "lblfwiIdCentroGestion"
        Me.lblfwiIdCentroGestion.Size = New System.Drawing.Size(93, 13)
        Me.lblfwiIdCentroGestion.TabIndex = 30
        Me.lblfwiIdCentroGestion.Tag = "IdRec=4409;"
        Me.lblfwiIdCentroGestion.Text = "Centro Gestión"
        '
        'lblfwiAgrupOferta
        '
        Me.lblfwiAgrupOferta.Location = New System.Drawing.Point(440, 90)
        Me.lblfwiAgrupOferta.Name = "lblfwiAgrupOferta"
        Me.lblfwiAgrupOferta.Size = New System.Drawing.Size(107, 13)
        Me.lblfwiAgrupOferta.TabIndex = 32
        Me.lblfwiAgrupOferta.Tag = "IdRec=7865;"
        Me.lblfwiAgrupOferta.Text = "Agrupador Oferta"
        '
        'fwiIdOperario
        '
        Me.fwiIdOperario.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIdOperario.EntityName = "Operario"
        Me.fwiIdOperario.Location = New System.Drawing.Point(592, 112)
        Me.fwiIdOperario.Name = "fwiIdOperario"
        Me.fwiIdOperario.SecondaryDataFields = "IDOperario"
        Me.fwiIdOperario.Size = New System.Drawing.Size(88, 23)
        Me.fwiIdOperario.TabIndex = 14
        '
        'lblfwiIdOperario
        '
        Me.lblfwiIdOperario.Location = New System.Drawing.Point(440, 114)
        Me.lblfwiIdOperario.Name = "lblfwiIdOperario"
        Me.lblfwiIdOperario.Size = New System.Drawing.Size(66, 13)
        Me.lblfwiIdOperario.TabIndex = 33
        Me.lblfwiIdOperario.Tag = ""
        Me.lblfwiIdOperario.Text = "Solicitante"
        '
        'fwiEstado
        '
        fwiEstado_DesignTimeLayout.LayoutString = resources.GetString("fwiEstado_DesignTimeLayout.LayoutString")
        Me.fwiEstado.DesignTimeLayout = fwiEstado_DesignTimeLayout
        Me.fwiEstado.DisabledBackColor = System.Drawing.Color.White
        Me.fwiEstado.DisplayMember = "Text"
        Me.fwiEstado.Location = New System.Drawing.Point(96, 89)
        Me.fwiEstado.Name = "fwiEstado"
        Me.fwiEstado.SelectedIndex = -1
        Me.fwiEstado.SelectedItem = Nothing
        Me.fwiEstado.Size = New System.Drawing.Size(96, 21)
        Me.fwiEstado.TabIndex = 3
        Me.fwiEstado.ValueMember = "Value"
        '
        'AdvAgrupOferta
        '
        Me.AdvAgrupOferta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvAgrupOferta.EntityName = "OfertaCabecera"
        Me.AdvAgrupOferta.Location = New System.Drawing.Point(592, 88)
        Me.AdvAgrupOferta.Name = "AdvAgrupOferta"
        Me.AdvAgrupOferta.SecondaryDataFields = "AgrupadorOferta"
        Me.AdvAgrupOferta.Size = New System.Drawing.Size(88, 23)
        Me.AdvAgrupOferta.TabIndex = 13
        '
        'ConsOfertasCompra
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("Precio", "Actualizar Precio", Cyrinex.Expertis.Engine.UI.CheckFieldType.Txt, "")})
        Me.ClientSize = New System.Drawing.Size(696, 421)
        Me.EntityName = "OfertaLinea"
        Me.KeyField = "IdLineaOferta"
        Me.Name = "ConsOfertasCompra"
        Me.UseCheck = True
        Me.ViewName = "vctlConsOfertasCompraOfertasCompra"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.FwAdjudicado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FwConfirmado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FwEnviado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiEstado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
