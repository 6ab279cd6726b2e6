Imports Cyrinex.Expertis.Engine.UI
Partial Class CIOferta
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
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public WithEvents lblfwiFechaOfMenorQue As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblfwiEstado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblfwiFechaOfMayorQue As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblfwiEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblfwiCentroGestion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblfwiTipoOferta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblfwiCliente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblfwiUsuario As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblfwiNumOferta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblfwiFechaVigenciaMayorQue As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblfwiFechaVigenciaMenorQue As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim Grid_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim cboEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboIDUsuario_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIOferta))
        Me.txtRevOferta = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.cbxFechaOfMenorQue = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblfwiFechaOfMenorQue = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboEstado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblfwiEstado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFechaOfMayorQue = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblfwiFechaOfMayorQue = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblfwiEmpresa = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advCentroGestion = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblfwiCentroGestion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advTipoOferta = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblfwiTipoOferta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblfwiCliente = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblfwiUsuario = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advNumOferta = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblfwiNumOferta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFechaVigenciaMayorQue = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblfwiFechaVigenciaMayorQue = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFechaVigenciaMenorQue = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblfwiFechaVigenciaMenorQue = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboIDUsuario = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cboEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboIDUsuario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.cboIDUsuario)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.txtRevOferta)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaOfMenorQue)
        Me.FilterPanel.Controls.Add(Me.cbxFechaOfMenorQue)
        Me.FilterPanel.Controls.Add(Me.lblfwiEstado)
        Me.FilterPanel.Controls.Add(Me.cboEstado)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaOfMayorQue)
        Me.FilterPanel.Controls.Add(Me.cbxFechaOfMayorQue)
        Me.FilterPanel.Controls.Add(Me.lblfwiEmpresa)
        Me.FilterPanel.Controls.Add(Me.advEmpresa)
        Me.FilterPanel.Controls.Add(Me.lblfwiCentroGestion)
        Me.FilterPanel.Controls.Add(Me.advCentroGestion)
        Me.FilterPanel.Controls.Add(Me.lblfwiTipoOferta)
        Me.FilterPanel.Controls.Add(Me.advTipoOferta)
        Me.FilterPanel.Controls.Add(Me.lblfwiCliente)
        Me.FilterPanel.Controls.Add(Me.advCliente)
        Me.FilterPanel.Controls.Add(Me.lblfwiUsuario)
        Me.FilterPanel.Controls.Add(Me.lblfwiNumOferta)
        Me.FilterPanel.Controls.Add(Me.advNumOferta)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaVigenciaMayorQue)
        Me.FilterPanel.Controls.Add(Me.cbxFechaVigenciaMayorQue)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaVigenciaMenorQue)
        Me.FilterPanel.Controls.Add(Me.cbxFechaVigenciaMenorQue)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 309)
        Me.FilterPanel.Size = New System.Drawing.Size(673, 112)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(673, 309)
        '
        'Grid
        '
        Grid_DesignTimeLayout_Reference_0.Instance = resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance")
        Grid_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {Grid_DesignTimeLayout_Reference_0})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = ""
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.FrozenColumns = 4
        Me.Grid.ImageList = Me.ImageList1
        Me.Grid.Size = New System.Drawing.Size(673, 309)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = ""
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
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
        Me.Toolbar.Size = New System.Drawing.Size(203, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(673, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(673, 421)
        '
        'txtRevOferta
        '
        Me.txtRevOferta.DisabledBackColor = System.Drawing.Color.White
        Me.txtRevOferta.Location = New System.Drawing.Point(179, 16)
        Me.txtRevOferta.Name = "txtRevOferta"
        Me.txtRevOferta.Size = New System.Drawing.Size(29, 21)
        Me.txtRevOferta.TabIndex = 13
        '
        'cbxFechaOfMenorQue
        '
        Me.cbxFechaOfMenorQue.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaOfMenorQue.Location = New System.Drawing.Point(88, 88)
        Me.cbxFechaOfMenorQue.Name = "cbxFechaOfMenorQue"
        Me.cbxFechaOfMenorQue.Size = New System.Drawing.Size(88, 21)
        Me.cbxFechaOfMenorQue.TabIndex = 12
        '
        'lblfwiFechaOfMenorQue
        '
        Me.lblfwiFechaOfMenorQue.Location = New System.Drawing.Point(8, 88)
        Me.lblfwiFechaOfMenorQue.Name = "lblfwiFechaOfMenorQue"
        Me.lblfwiFechaOfMenorQue.Size = New System.Drawing.Size(74, 13)
        Me.lblfwiFechaOfMenorQue.TabIndex = 14
        Me.lblfwiFechaOfMenorQue.Tag = "IdRec=9691;"
        Me.lblfwiFechaOfMenorQue.Text = "Fecha Of. <"
        '
        'cboEstado
        '
        cboEstado_DesignTimeLayout.LayoutString = resources.GetString("cboEstado_DesignTimeLayout.LayoutString")
        Me.cboEstado.DesignTimeLayout = cboEstado_DesignTimeLayout
        Me.cboEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cboEstado.EntityName = "OfertaComercialEstado"
        Me.cboEstado.Location = New System.Drawing.Point(536, 18)
        Me.cboEstado.Name = "cboEstado"
        Me.cboEstado.PrimaryDataFields = "IDEstadoOferta"
        Me.cboEstado.SecondaryDataFields = "IDEstado"
        Me.cboEstado.SelectedIndex = -1
        Me.cboEstado.SelectedItem = Nothing
        Me.cboEstado.Size = New System.Drawing.Size(128, 21)
        Me.cboEstado.TabIndex = 11
        '
        'lblfwiEstado
        '
        Me.lblfwiEstado.Location = New System.Drawing.Point(440, 20)
        Me.lblfwiEstado.Name = "lblfwiEstado"
        Me.lblfwiEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblfwiEstado.TabIndex = 15
        Me.lblfwiEstado.Tag = "IdRec=4405;"
        Me.lblfwiEstado.Text = "Estado"
        '
        'cbxFechaOfMayorQue
        '
        Me.cbxFechaOfMayorQue.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaOfMayorQue.Location = New System.Drawing.Point(88, 64)
        Me.cbxFechaOfMayorQue.Name = "cbxFechaOfMayorQue"
        Me.cbxFechaOfMayorQue.Size = New System.Drawing.Size(88, 21)
        Me.cbxFechaOfMayorQue.TabIndex = 10
        '
        'lblfwiFechaOfMayorQue
        '
        Me.lblfwiFechaOfMayorQue.Location = New System.Drawing.Point(8, 64)
        Me.lblfwiFechaOfMayorQue.Name = "lblfwiFechaOfMayorQue"
        Me.lblfwiFechaOfMayorQue.Size = New System.Drawing.Size(74, 13)
        Me.lblfwiFechaOfMayorQue.TabIndex = 16
        Me.lblfwiFechaOfMayorQue.Tag = "IdRec=9690;"
        Me.lblfwiFechaOfMayorQue.Text = "Fecha Of. >"
        '
        'advEmpresa
        '
        Me.advEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advEmpresa.EntityName = "Empresa"
        Me.advEmpresa.Location = New System.Drawing.Point(307, 40)
        Me.advEmpresa.Name = "advEmpresa"
        Me.advEmpresa.PrimaryDataFields = "IDEmpresa"
        Me.advEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advEmpresa.Size = New System.Drawing.Size(121, 23)
        Me.advEmpresa.TabIndex = 9
        Me.advEmpresa.ViewName = "tbMaestroEmpresa"
        '
        'lblfwiEmpresa
        '
        Me.lblfwiEmpresa.Location = New System.Drawing.Point(227, 40)
        Me.lblfwiEmpresa.Name = "lblfwiEmpresa"
        Me.lblfwiEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblfwiEmpresa.TabIndex = 17
        Me.lblfwiEmpresa.Tag = "IdRec=55249;"
        Me.lblfwiEmpresa.Text = "Empresa"
        '
        'advCentroGestion
        '
        Me.advCentroGestion.DisabledBackColor = System.Drawing.Color.White
        Me.advCentroGestion.EntityName = "UsuarioCentroGestion"
        Me.advCentroGestion.Location = New System.Drawing.Point(536, 64)
        Me.advCentroGestion.Name = "advCentroGestion"
        Me.advCentroGestion.PrimaryDataFields = "IDCentroGestion"
        Me.advCentroGestion.SecondaryDataFields = "IDCentroGestion"
        Me.advCentroGestion.Size = New System.Drawing.Size(128, 23)
        Me.advCentroGestion.TabIndex = 8
        Me.advCentroGestion.ViewName = "tbUsuarioCentroGestion"
        '
        'lblfwiCentroGestion
        '
        Me.lblfwiCentroGestion.Location = New System.Drawing.Point(440, 66)
        Me.lblfwiCentroGestion.Name = "lblfwiCentroGestion"
        Me.lblfwiCentroGestion.Size = New System.Drawing.Size(93, 13)
        Me.lblfwiCentroGestion.TabIndex = 19
        Me.lblfwiCentroGestion.Tag = "IdRec=4409;"
        Me.lblfwiCentroGestion.Text = "Centro Gestión"
        '
        'advTipoOferta
        '
        Me.advTipoOferta.DisabledBackColor = System.Drawing.Color.White
        Me.advTipoOferta.EntityName = "OfertaComercialTipo"
        Me.advTipoOferta.Location = New System.Drawing.Point(307, 16)
        Me.advTipoOferta.Name = "advTipoOferta"
        Me.advTipoOferta.PrimaryDataFields = "IDTipoOfertaComercial"
        Me.advTipoOferta.SecondaryDataFields = "IDTipoOfertaComercial"
        Me.advTipoOferta.Size = New System.Drawing.Size(121, 23)
        Me.advTipoOferta.TabIndex = 7
        Me.advTipoOferta.ViewName = "tbOfertaComercialTipo"
        '
        'lblfwiTipoOferta
        '
        Me.lblfwiTipoOferta.Location = New System.Drawing.Point(227, 16)
        Me.lblfwiTipoOferta.Name = "lblfwiTipoOferta"
        Me.lblfwiTipoOferta.Size = New System.Drawing.Size(71, 13)
        Me.lblfwiTipoOferta.TabIndex = 21
        Me.lblfwiTipoOferta.Tag = "IdRec=9680;"
        Me.lblfwiTipoOferta.Text = "Tipo Oferta"
        '
        'advCliente
        '
        Me.advCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advCliente.EntityName = "Cliente"
        Me.advCliente.Location = New System.Drawing.Point(72, 40)
        Me.advCliente.Name = "advCliente"
        Me.advCliente.PrimaryDataFields = "IDCliente"
        Me.advCliente.SecondaryDataFields = "IDCliente"
        Me.advCliente.Size = New System.Drawing.Size(136, 23)
        Me.advCliente.TabIndex = 6
        Me.advCliente.ViewName = "tbMaestroCliente"
        '
        'lblfwiCliente
        '
        Me.lblfwiCliente.Location = New System.Drawing.Point(7, 40)
        Me.lblfwiCliente.Name = "lblfwiCliente"
        Me.lblfwiCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblfwiCliente.TabIndex = 23
        Me.lblfwiCliente.Tag = "IdRec=4365;"
        Me.lblfwiCliente.Text = "Cliente"
        '
        'lblfwiUsuario
        '
        Me.lblfwiUsuario.Location = New System.Drawing.Point(440, 43)
        Me.lblfwiUsuario.Name = "lblfwiUsuario"
        Me.lblfwiUsuario.Size = New System.Drawing.Size(50, 13)
        Me.lblfwiUsuario.TabIndex = 25
        Me.lblfwiUsuario.Tag = "IdRec=4362;"
        Me.lblfwiUsuario.Text = "Usuario"
        '
        'advNumOferta
        '
        Me.advNumOferta.DisabledBackColor = System.Drawing.Color.White
        Me.advNumOferta.EntityName = "OfertaComercialCabecera"
        Me.advNumOferta.Location = New System.Drawing.Point(72, 16)
        Me.advNumOferta.Name = "advNumOferta"
        Me.advNumOferta.PrimaryDataFields = "NumOferta"
        Me.advNumOferta.SecondaryDataFields = "NumOferta"
        Me.advNumOferta.Size = New System.Drawing.Size(67, 23)
        Me.advNumOferta.TabIndex = 4
        Me.advNumOferta.ViewName = "tbOfertaComercialCabecera"
        '
        'lblfwiNumOferta
        '
        Me.lblfwiNumOferta.Location = New System.Drawing.Point(7, 16)
        Me.lblfwiNumOferta.Name = "lblfwiNumOferta"
        Me.lblfwiNumOferta.Size = New System.Drawing.Size(61, 13)
        Me.lblfwiNumOferta.TabIndex = 27
        Me.lblfwiNumOferta.Tag = "IdRec=6930;"
        Me.lblfwiNumOferta.Text = "Nº Oferta"
        '
        'cbxFechaVigenciaMayorQue
        '
        Me.cbxFechaVigenciaMayorQue.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaVigenciaMayorQue.Location = New System.Drawing.Point(339, 64)
        Me.cbxFechaVigenciaMayorQue.Name = "cbxFechaVigenciaMayorQue"
        Me.cbxFechaVigenciaMayorQue.Size = New System.Drawing.Size(88, 21)
        Me.cbxFechaVigenciaMayorQue.TabIndex = 3
        '
        'lblfwiFechaVigenciaMayorQue
        '
        Me.lblfwiFechaVigenciaMayorQue.Location = New System.Drawing.Point(227, 64)
        Me.lblfwiFechaVigenciaMayorQue.Name = "lblfwiFechaVigenciaMayorQue"
        Me.lblfwiFechaVigenciaMayorQue.Size = New System.Drawing.Size(105, 13)
        Me.lblfwiFechaVigenciaMayorQue.TabIndex = 29
        Me.lblfwiFechaVigenciaMayorQue.Tag = "IdRec=9689;"
        Me.lblfwiFechaVigenciaMayorQue.Text = "Fecha Vigencia >"
        '
        'cbxFechaVigenciaMenorQue
        '
        Me.cbxFechaVigenciaMenorQue.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaVigenciaMenorQue.Location = New System.Drawing.Point(339, 88)
        Me.cbxFechaVigenciaMenorQue.Name = "cbxFechaVigenciaMenorQue"
        Me.cbxFechaVigenciaMenorQue.Size = New System.Drawing.Size(88, 21)
        Me.cbxFechaVigenciaMenorQue.TabIndex = 2
        '
        'lblfwiFechaVigenciaMenorQue
        '
        Me.lblfwiFechaVigenciaMenorQue.Location = New System.Drawing.Point(227, 88)
        Me.lblfwiFechaVigenciaMenorQue.Name = "lblfwiFechaVigenciaMenorQue"
        Me.lblfwiFechaVigenciaMenorQue.Size = New System.Drawing.Size(105, 13)
        Me.lblfwiFechaVigenciaMenorQue.TabIndex = 30
        Me.lblfwiFechaVigenciaMenorQue.Tag = "IdRec=9688;"
        Me.lblfwiFechaVigenciaMenorQue.Text = "Fecha Vigencia <"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(144, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 13)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Rev."
        '
        'cboIDUsuario
        '
        Me.TryDataBinding(Me.cboIDUsuario, New System.Windows.Forms.Binding("Value", Me, "IDUsuario", True))
        cboIDUsuario_DesignTimeLayout.LayoutString = resources.GetString("cboIDUsuario_DesignTimeLayout.LayoutString")
        Me.cboIDUsuario.DesignTimeLayout = cboIDUsuario_DesignTimeLayout
        Me.cboIDUsuario.DisabledBackColor = System.Drawing.Color.White
        Me.cboIDUsuario.DisplayMember = "CUsuario"
        Me.cboIDUsuario.Location = New System.Drawing.Point(536, 40)
        Me.cboIDUsuario.Name = "cboIDUsuario"
        Me.cboIDUsuario.SelectedIndex = -1
        Me.cboIDUsuario.SelectedItem = Nothing
        Me.cboIDUsuario.Size = New System.Drawing.Size(128, 21)
        Me.cboIDUsuario.TabIndex = 33
        Me.cboIDUsuario.ValueMember = "IDUsuario"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "xObservaciones.ico")
        '
        'CIOferta
        '
        Me.AllowDynamicFilter = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(681, 509)
        Me.EntityName = ""
        Me.Name = "CIOferta"
        Me.ViewName = ""
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cboEstado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboIDUsuario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents txtRevOferta As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents cbxFechaOfMenorQue As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents cboEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cbxFechaOfMayorQue As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents advEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents advCentroGestion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents advTipoOferta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents advCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents advNumOferta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents cbxFechaVigenciaMayorQue As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents cbxFechaVigenciaMenorQue As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
    Public WithEvents cboIDUsuario As Cyrinex.Expertis.Engine.UI.ComboBox
End Class
