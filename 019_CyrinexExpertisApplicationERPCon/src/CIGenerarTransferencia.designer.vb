Partial Class CIGenerarTransferencia
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbEstadoLinea_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbEstadoLinea1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIGenerarTransferencia))
        Me.lblEstadoLinea = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbEstadoLinea = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblCentroGestionDestino = New Cyrinex.Expertis.Engine.UI.Label
        Me.advCentroGestionDestino = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblAlmacenDestino = New Cyrinex.Expertis.Engine.UI.Label
        Me.advAlmacenDestino = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIdSolicitud = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIdSolicitud1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbIdSolicitud1 = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblIdSolicitud2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdSolicitud = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Label7 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaPrevistaNecesidad = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.clbFechaPrevistaNecesidad1 = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbEstadoLinea1 = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.PnlDatos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FwiFechaAlbaran = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaAlbaran = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiContador = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.MainPanelCIMntoContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cmbEstadoLinea, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEstadoLinea1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDatos.suspendlayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.cmbEstadoLinea1)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.Label5)
        Me.FilterPanel.Controls.Add(Me.lblEstadoLinea)
        Me.FilterPanel.Controls.Add(Me.lblCentroGestionDestino)
        Me.FilterPanel.Controls.Add(Me.lblAlmacenDestino)
        Me.FilterPanel.Controls.Add(Me.lblIdSolicitud)
        Me.FilterPanel.Controls.Add(Me.lblIdSolicitud1)
        Me.FilterPanel.Controls.Add(Me.lblIdSolicitud2)
        Me.FilterPanel.Controls.Add(Me.clbFechaPrevistaNecesidad1)
        Me.FilterPanel.Controls.Add(Me.clbFechaPrevistaNecesidad)
        Me.FilterPanel.Controls.Add(Me.advIdSolicitud)
        Me.FilterPanel.Controls.Add(Me.advAlmacenDestino)
        Me.FilterPanel.Controls.Add(Me.advCentroGestionDestino)
        Me.FilterPanel.Controls.Add(Me.cmbEstadoLinea)
        Me.FilterPanel.Controls.Add(Me.Label7)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 261)
        Me.FilterPanel.Size = New System.Drawing.Size(736, 104)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Location = New System.Drawing.Point(0, 30)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(736, 231)
        '
        'Grid
        '
        Me.Grid.AlternatingColors = True
        Me.Grid.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadATransferir", "Cantidad", 0, "CantidadSolicitada")})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "SolicitudTransferenciaLinea"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IdSolicitudLinea"
        Me.Grid.Size = New System.Drawing.Size(736, 231)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "VfrmGenerarTransferencia"
        '
        'UiCommandManager1
        '
        '
        'Toolbar
        '
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        Me.Toolbar.Size = New System.Drawing.Size(320, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.PnlDatos)
        Me.MainPanel.Size = New System.Drawing.Size(736, 365)
        Me.MainPanel.Controls.SetChildIndex(Me.FilterPanel, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.PnlDatos, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.CIMntoGridPanel, 0)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(736, 365)
        '
        'lblEstadoLinea
        '
        Me.lblEstadoLinea.Location = New System.Drawing.Point(251, 30)
        Me.lblEstadoLinea.Name = "lblEstadoLinea"
        Me.lblEstadoLinea.Size = New System.Drawing.Size(101, 13)
        Me.lblEstadoLinea.TabIndex = 2
        Me.lblEstadoLinea.Text = "Estado Línea <>"
        '
        'cmbEstadoLinea
        '
        Me.TryDataBinding(Me.cmbEstadoLinea, New System.Windows.Forms.Binding("Value", Me, "EstadoLinea", True))
        cmbEstadoLinea_DesignTimeLayout.LayoutString = resources.GetString("cmbEstadoLinea_DesignTimeLayout.LayoutString")
        Me.cmbEstadoLinea.DesignTimeLayout = cmbEstadoLinea_DesignTimeLayout
        Me.cmbEstadoLinea.DisabledBackColor = System.Drawing.Color.White
        Me.cmbEstadoLinea.DisplayMember = "Text"
        Me.cmbEstadoLinea.Location = New System.Drawing.Point(372, 22)
        Me.cmbEstadoLinea.Name = "cmbEstadoLinea"
        Me.cmbEstadoLinea.SelectedIndex = -1
        Me.cmbEstadoLinea.SelectedItem = Nothing
        Me.cmbEstadoLinea.Size = New System.Drawing.Size(112, 21)
        Me.cmbEstadoLinea.TabIndex = 4
        Me.cmbEstadoLinea.ValueMember = "Value"
        '
        'lblCentroGestionDestino
        '
        Me.lblCentroGestionDestino.Location = New System.Drawing.Point(7, 80)
        Me.lblCentroGestionDestino.Name = "lblCentroGestionDestino"
        Me.lblCentroGestionDestino.Size = New System.Drawing.Size(114, 13)
        Me.lblCentroGestionDestino.TabIndex = 6
        Me.lblCentroGestionDestino.Text = "C. Gestión Destino"
        '
        'advCentroGestionDestino
        '
        Me.TryDataBinding(Me.advCentroGestionDestino, New System.Windows.Forms.Binding("Text", Me.advCentroGestionDestino, "IDCentroGestion", True))
        Me.advCentroGestionDestino.DisabledBackColor = System.Drawing.Color.White
        Me.advCentroGestionDestino.EntityName = "CentroGestion"
        Me.advCentroGestionDestino.Location = New System.Drawing.Point(127, 70)
        Me.advCentroGestionDestino.Name = "advCentroGestionDestino"
        Me.advCentroGestionDestino.SecondaryDataFields = "IDCentroGestion"
        Me.advCentroGestionDestino.Size = New System.Drawing.Size(112, 23)
        Me.advCentroGestionDestino.TabIndex = 3
        Me.advCentroGestionDestino.ViewName = "tbMaestroCentroGestion"
        '
        'lblAlmacenDestino
        '
        Me.lblAlmacenDestino.Location = New System.Drawing.Point(7, 55)
        Me.lblAlmacenDestino.Name = "lblAlmacenDestino"
        Me.lblAlmacenDestino.Size = New System.Drawing.Size(103, 13)
        Me.lblAlmacenDestino.TabIndex = 10
        Me.lblAlmacenDestino.Text = "Almacén Destino"
        '
        'advAlmacenDestino
        '
        Me.TryDataBinding(Me.advAlmacenDestino, New System.Windows.Forms.Binding("Text", Me.advAlmacenDestino, "IDAlmacen", True))
        Me.advAlmacenDestino.DisabledBackColor = System.Drawing.Color.White
        Me.advAlmacenDestino.EntityName = "Almacen"
        Me.advAlmacenDestino.Location = New System.Drawing.Point(127, 45)
        Me.advAlmacenDestino.Name = "advAlmacenDestino"
        Me.advAlmacenDestino.SecondaryDataFields = "IDAlmacen"
        Me.advAlmacenDestino.Size = New System.Drawing.Size(112, 23)
        Me.advAlmacenDestino.TabIndex = 2
        Me.advAlmacenDestino.ViewName = "tbMaestroAlmacen"
        '
        'lblIdSolicitud
        '
        Me.lblIdSolicitud.Location = New System.Drawing.Point(-75, 10)
        Me.lblIdSolicitud.Name = "lblIdSolicitud"
        Me.lblIdSolicitud.Size = New System.Drawing.Size(67, 13)
        Me.lblIdSolicitud.TabIndex = 14
        Me.lblIdSolicitud.Text = "IdSolicitud"
        '
        'lblIdSolicitud1
        '
        Me.lblIdSolicitud1.Location = New System.Drawing.Point(-75, 10)
        Me.lblIdSolicitud1.Name = "lblIdSolicitud1"
        Me.lblIdSolicitud1.Size = New System.Drawing.Size(67, 13)
        Me.lblIdSolicitud1.TabIndex = 16
        Me.lblIdSolicitud1.Text = "IdSolicitud"
        '
        'clbIdSolicitud1
        '
        Me.TryDataBinding(Me.clbIdSolicitud1, New System.Windows.Forms.Binding("BindableValue", Me, "IdSolicitud", True))
        Me.clbIdSolicitud1.DisabledBackColor = System.Drawing.Color.White
        Me.clbIdSolicitud1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.clbIdSolicitud1.Location = New System.Drawing.Point(10, 10)
        Me.clbIdSolicitud1.Name = "clbIdSolicitud1"
        Me.clbIdSolicitud1.Size = New System.Drawing.Size(121, 21)
        Me.clbIdSolicitud1.TabIndex = 17
        '
        'lblIdSolicitud2
        '
        Me.lblIdSolicitud2.Location = New System.Drawing.Point(7, 30)
        Me.lblIdSolicitud2.Name = "lblIdSolicitud2"
        Me.lblIdSolicitud2.Size = New System.Drawing.Size(55, 13)
        Me.lblIdSolicitud2.TabIndex = 17
        Me.lblIdSolicitud2.Text = "Solicitud"
        '
        'advIdSolicitud
        '
        Me.TryDataBinding(Me.advIdSolicitud, New System.Windows.Forms.Binding("Text", Me, "IdSolicitud", True))
        Me.advIdSolicitud.DisabledBackColor = System.Drawing.Color.White
        Me.advIdSolicitud.DisplayField = "Nsolicitud"
        Me.advIdSolicitud.EntityName = "SolicitudTransferenciaCabecera"
        Me.advIdSolicitud.Location = New System.Drawing.Point(127, 20)
        Me.advIdSolicitud.Name = "advIdSolicitud"
        Me.advIdSolicitud.SecondaryDataFields = "IdSolicitud"
        Me.advIdSolicitud.Size = New System.Drawing.Size(112, 23)
        Me.advIdSolicitud.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(498, 55)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(103, 13)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "F. Prevista Hasta"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(251, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(107, 13)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "F. Prevista Desde"
        '
        'clbFechaPrevistaNecesidad
        '
        Me.TryDataBinding(Me.clbFechaPrevistaNecesidad, New System.Windows.Forms.Binding("BindableValue", Me, "FechaPrevistaNecesidad", True))
        Me.clbFechaPrevistaNecesidad.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaPrevistaNecesidad.Location = New System.Drawing.Point(372, 47)
        Me.clbFechaPrevistaNecesidad.Name = "clbFechaPrevistaNecesidad"
        Me.clbFechaPrevistaNecesidad.Size = New System.Drawing.Size(112, 21)
        Me.clbFechaPrevistaNecesidad.TabIndex = 6
        '
        'clbFechaPrevistaNecesidad1
        '
        Me.TryDataBinding(Me.clbFechaPrevistaNecesidad1, New System.Windows.Forms.Binding("BindableValue", Me, "FechaPrevistaNecesidad", True))
        Me.clbFechaPrevistaNecesidad1.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaPrevistaNecesidad1.Location = New System.Drawing.Point(610, 47)
        Me.clbFechaPrevistaNecesidad1.Name = "clbFechaPrevistaNecesidad1"
        Me.clbFechaPrevistaNecesidad1.Size = New System.Drawing.Size(120, 21)
        Me.clbFechaPrevistaNecesidad1.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(498, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 13)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Estado Línea <>"
        '
        'cmbEstadoLinea1
        '
        Me.TryDataBinding(Me.cmbEstadoLinea1, New System.Windows.Forms.Binding("Value", Me, "EstadoLinea", True))
        cmbEstadoLinea1_DesignTimeLayout.LayoutString = resources.GetString("cmbEstadoLinea1_DesignTimeLayout.LayoutString")
        Me.cmbEstadoLinea1.DesignTimeLayout = cmbEstadoLinea1_DesignTimeLayout
        Me.cmbEstadoLinea1.DisabledBackColor = System.Drawing.Color.White
        Me.cmbEstadoLinea1.DisplayMember = "Text"
        Me.cmbEstadoLinea1.Location = New System.Drawing.Point(610, 22)
        Me.cmbEstadoLinea1.Name = "cmbEstadoLinea1"
        Me.cmbEstadoLinea1.SelectedIndex = -1
        Me.cmbEstadoLinea1.SelectedItem = Nothing
        Me.cmbEstadoLinea1.Size = New System.Drawing.Size(121, 21)
        Me.cmbEstadoLinea1.TabIndex = 5
        Me.cmbEstadoLinea1.ValueMember = "Value"
        '
        'PnlDatos
        '
        Me.PnlDatos.Controls.Add(Me.FwiFechaAlbaran)
        Me.PnlDatos.Controls.Add(Me.lblfwiFechaAlbaran)
        Me.PnlDatos.Controls.Add(Me.lblFwiContador)
        Me.PnlDatos.Controls.Add(Me.FwiContador)
        Me.PnlDatos.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDatos.Location = New System.Drawing.Point(0, 0)
        Me.PnlDatos.Name = "PnlDatos"
        Me.PnlDatos.Size = New System.Drawing.Size(736, 30)
        Me.PnlDatos.TabIndex = 2
        '
        'FwiFechaAlbaran
        '
        Me.FwiFechaAlbaran.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaAlbaran.Location = New System.Drawing.Point(104, 5)
        Me.FwiFechaAlbaran.Name = "FwiFechaAlbaran"
        Me.FwiFechaAlbaran.Size = New System.Drawing.Size(96, 21)
        Me.FwiFechaAlbaran.TabIndex = 54
        '
        'lblfwiFechaAlbaran
        '
        Me.lblfwiFechaAlbaran.Location = New System.Drawing.Point(8, 7)
        Me.lblfwiFechaAlbaran.Name = "lblfwiFechaAlbaran"
        Me.lblfwiFechaAlbaran.Size = New System.Drawing.Size(88, 13)
        Me.lblfwiFechaAlbaran.TabIndex = 57
        Me.lblfwiFechaAlbaran.Text = "Fecha Albarán"
        '
        'lblFwiContador
        '
        Me.lblFwiContador.Location = New System.Drawing.Point(240, 7)
        Me.lblFwiContador.Name = "lblFwiContador"
        Me.lblFwiContador.Size = New System.Drawing.Size(60, 13)
        Me.lblFwiContador.TabIndex = 56
        Me.lblFwiContador.Tag = "IdRec=4809;"
        Me.lblFwiContador.Text = "Contador"
        '
        'FwiContador
        '
        Me.FwiContador.DisabledBackColor = System.Drawing.Color.White
        Me.FwiContador.EntityName = "EntidadContador"
        Me.FwiContador.Location = New System.Drawing.Point(304, 4)
        Me.FwiContador.Name = "FwiContador"
        Me.FwiContador.SecondaryDataFields = "IDContador"
        Me.FwiContador.Size = New System.Drawing.Size(94, 23)
        Me.FwiContador.TabIndex = 55
        Me.FwiContador.ViewName = "VContadorTransferencia"
        '
        'CIGenerarTransferencia
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadATransferir", "Cantidad", 0, "CantidadSolicitada")})
        Me.ClientSize = New System.Drawing.Size(744, 453)
        Me.EntityName = "SolicitudTransferenciaLinea"
        Me.KeyField = "IdSolicitudLinea"
        Me.Name = "CIGenerarTransferencia"
        Me.Text = "GenerarTransferencia"
        Me.UseCheck = True
        Me.ViewName = "VfrmGenerarTransferencia"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.MainPanelCIMntoContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cmbEstadoLinea, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEstadoLinea1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDatos.ResumeLayout(False)
        Me.PnlDatos.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblEstadoLinea As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbEstadoLinea As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblCentroGestionDestino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advCentroGestionDestino As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblAlmacenDestino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advAlmacenDestino As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIdSolicitud As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIdSolicitud1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbIdSolicitud1 As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblIdSolicitud2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdSolicitud As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label7 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaPrevistaNecesidad As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents clbFechaPrevistaNecesidad1 As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbEstadoLinea1 As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents PnlDatos As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FwiFechaAlbaran As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaAlbaran As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiContador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiContador As Cyrinex.Expertis.Engine.UI.AdvSearch
End Class
