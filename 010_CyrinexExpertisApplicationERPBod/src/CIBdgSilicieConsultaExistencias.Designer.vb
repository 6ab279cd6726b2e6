<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIBdgSilicieConsultaExistencias
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboClave_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIBdgSilicieConsultaExistencias))
        Dim cboCodigoEpigrafe_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboEpigrafe_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboSynolor_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.txtRefProducto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtCodigoNC = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.cboClave = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cboCodigoEpigrafe = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cboEpigrafe = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.txtUltimoAsientoAct = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtUnidad = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.clbFechaMovimientoHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.clbFechaMovimientoDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaActualizacionHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaActualizacionDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblUltimoAsientoAct = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblUnidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblRefProducto = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCodigoNC = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblClave = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCodigoEpigrafe = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblEpigrafe = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDescripcionProducto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDescripcionProducto = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlModoPruebas = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblModoPruebas = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cboSynolor = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblSYNOLOR = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtNif = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblNif = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.MainPanelCIMntoContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cboClave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCodigoEpigrafe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboEpigrafe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlModoPruebas.suspendlayout()
        Me.pnlCabecera.suspendlayout()
        CType(Me.cboSynolor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.txtDescripcionProducto)
        Me.FilterPanel.Controls.Add(Me.lblDescripcionProducto)
        Me.FilterPanel.Controls.Add(Me.txtRefProducto)
        Me.FilterPanel.Controls.Add(Me.txtCodigoNC)
        Me.FilterPanel.Controls.Add(Me.cboClave)
        Me.FilterPanel.Controls.Add(Me.cboCodigoEpigrafe)
        Me.FilterPanel.Controls.Add(Me.cboEpigrafe)
        Me.FilterPanel.Controls.Add(Me.txtUltimoAsientoAct)
        Me.FilterPanel.Controls.Add(Me.txtUnidad)
        Me.FilterPanel.Controls.Add(Me.clbFechaMovimientoHasta)
        Me.FilterPanel.Controls.Add(Me.clbFechaMovimientoDesde)
        Me.FilterPanel.Controls.Add(Me.lblFechaActualizacionHasta)
        Me.FilterPanel.Controls.Add(Me.lblFechaActualizacionDesde)
        Me.FilterPanel.Controls.Add(Me.lblUltimoAsientoAct)
        Me.FilterPanel.Controls.Add(Me.lblUnidad)
        Me.FilterPanel.Controls.Add(Me.lblRefProducto)
        Me.FilterPanel.Controls.Add(Me.lblCodigoNC)
        Me.FilterPanel.Controls.Add(Me.lblClave)
        Me.FilterPanel.Controls.Add(Me.lblCodigoEpigrafe)
        Me.FilterPanel.Controls.Add(Me.lblEpigrafe)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 339)
        Me.FilterPanel.Size = New System.Drawing.Size(699, 97)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.pnlCabecera)
        Me.CIMntoGridPanel.Controls.Add(Me.pnlModoPruebas)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(699, 339)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.pnlModoPruebas, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.pnlCabecera, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.Location = New System.Drawing.Point(0, 60)
        Me.Grid.Size = New System.Drawing.Size(699, 279)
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
        Me.MainPanel.Size = New System.Drawing.Size(699, 436)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(699, 436)
        '
        'txtRefProducto
        '
        Me.txtRefProducto.DisabledBackColor = System.Drawing.Color.White
        Me.txtRefProducto.Location = New System.Drawing.Point(99, 17)
        Me.txtRefProducto.Name = "txtRefProducto"
        Me.txtRefProducto.Size = New System.Drawing.Size(252, 21)
        Me.txtRefProducto.TabIndex = 69
        '
        'txtCodigoNC
        '
        Me.txtCodigoNC.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodigoNC.Location = New System.Drawing.Point(591, 17)
        Me.txtCodigoNC.Name = "txtCodigoNC"
        Me.txtCodigoNC.Size = New System.Drawing.Size(80, 21)
        Me.txtCodigoNC.TabIndex = 68
        '
        'cboClave
        '
        cboClave_DesignTimeLayout.LayoutString = resources.GetString("cboClave_DesignTimeLayout.LayoutString")
        Me.cboClave.DesignTimeLayout = cboClave_DesignTimeLayout
        Me.cboClave.DisabledBackColor = System.Drawing.Color.White
        Me.cboClave.Location = New System.Drawing.Point(591, 43)
        Me.cboClave.Name = "cboClave"
        Me.cboClave.SelectedIndex = -1
        Me.cboClave.SelectedItem = Nothing
        Me.cboClave.Size = New System.Drawing.Size(80, 21)
        Me.cboClave.TabIndex = 67
        Me.cboClave.ValueMember = "IDCodigo"
        '
        'cboCodigoEpigrafe
        '
        cboCodigoEpigrafe_DesignTimeLayout.LayoutString = resources.GetString("cboCodigoEpigrafe_DesignTimeLayout.LayoutString")
        Me.cboCodigoEpigrafe.DesignTimeLayout = cboCodigoEpigrafe_DesignTimeLayout
        Me.cboCodigoEpigrafe.DisabledBackColor = System.Drawing.Color.White
        Me.cboCodigoEpigrafe.Location = New System.Drawing.Point(443, 43)
        Me.cboCodigoEpigrafe.Name = "cboCodigoEpigrafe"
        Me.cboCodigoEpigrafe.SelectedIndex = -1
        Me.cboCodigoEpigrafe.SelectedItem = Nothing
        Me.cboCodigoEpigrafe.Size = New System.Drawing.Size(80, 21)
        Me.cboCodigoEpigrafe.TabIndex = 66
        '
        'cboEpigrafe
        '
        cboEpigrafe_DesignTimeLayout.LayoutString = resources.GetString("cboEpigrafe_DesignTimeLayout.LayoutString")
        Me.cboEpigrafe.DesignTimeLayout = cboEpigrafe_DesignTimeLayout
        Me.cboEpigrafe.DisabledBackColor = System.Drawing.Color.White
        Me.cboEpigrafe.Location = New System.Drawing.Point(443, 17)
        Me.cboEpigrafe.Name = "cboEpigrafe"
        Me.cboEpigrafe.SelectedIndex = -1
        Me.cboEpigrafe.SelectedItem = Nothing
        Me.cboEpigrafe.Size = New System.Drawing.Size(80, 21)
        Me.cboEpigrafe.TabIndex = 65
        '
        'txtUltimoAsientoAct
        '
        Me.txtUltimoAsientoAct.DisabledBackColor = System.Drawing.Color.White
        Me.txtUltimoAsientoAct.Location = New System.Drawing.Point(443, 68)
        Me.txtUltimoAsientoAct.Name = "txtUltimoAsientoAct"
        Me.txtUltimoAsientoAct.Size = New System.Drawing.Size(80, 21)
        Me.txtUltimoAsientoAct.TabIndex = 63
        '
        'txtUnidad
        '
        Me.txtUnidad.DisabledBackColor = System.Drawing.Color.White
        Me.txtUnidad.Location = New System.Drawing.Point(591, 68)
        Me.txtUnidad.Name = "txtUnidad"
        Me.txtUnidad.Size = New System.Drawing.Size(80, 21)
        Me.txtUnidad.TabIndex = 62
        '
        'clbFechaMovimientoHasta
        '
        Me.clbFechaMovimientoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaMovimientoHasta.Location = New System.Drawing.Point(224, 68)
        Me.clbFechaMovimientoHasta.Name = "clbFechaMovimientoHasta"
        Me.clbFechaMovimientoHasta.Size = New System.Drawing.Size(75, 21)
        Me.clbFechaMovimientoHasta.TabIndex = 55
        '
        'clbFechaMovimientoDesde
        '
        Me.clbFechaMovimientoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaMovimientoDesde.Location = New System.Drawing.Point(99, 68)
        Me.clbFechaMovimientoDesde.Name = "clbFechaMovimientoDesde"
        Me.clbFechaMovimientoDesde.Size = New System.Drawing.Size(75, 21)
        Me.clbFechaMovimientoDesde.TabIndex = 54
        '
        'lblFechaActualizacionHasta
        '
        Me.lblFechaActualizacionHasta.Location = New System.Drawing.Point(180, 72)
        Me.lblFechaActualizacionHasta.Name = "lblFechaActualizacionHasta"
        Me.lblFechaActualizacionHasta.Size = New System.Drawing.Size(38, 13)
        Me.lblFechaActualizacionHasta.TabIndex = 49
        Me.lblFechaActualizacionHasta.Text = "hasta"
        '
        'lblFechaActualizacionDesde
        '
        Me.lblFechaActualizacionDesde.Location = New System.Drawing.Point(6, 72)
        Me.lblFechaActualizacionDesde.Name = "lblFechaActualizacionDesde"
        Me.lblFechaActualizacionDesde.Size = New System.Drawing.Size(119, 13)
        Me.lblFechaActualizacionDesde.TabIndex = 48
        Me.lblFechaActualizacionDesde.Text = "Actualización desde"
        '
        'lblUltimoAsientoAct
        '
        Me.lblUltimoAsientoAct.Location = New System.Drawing.Point(357, 72)
        Me.lblUltimoAsientoAct.Name = "lblUltimoAsientoAct"
        Me.lblUltimoAsientoAct.Size = New System.Drawing.Size(98, 13)
        Me.lblUltimoAsientoAct.TabIndex = 45
        Me.lblUltimoAsientoAct.Text = "Últ. Asiento Act."
        '
        'lblUnidad
        '
        Me.lblUnidad.Location = New System.Drawing.Point(529, 72)
        Me.lblUnidad.Name = "lblUnidad"
        Me.lblUnidad.Size = New System.Drawing.Size(46, 13)
        Me.lblUnidad.TabIndex = 44
        Me.lblUnidad.Text = "Unidad"
        '
        'lblRefProducto
        '
        Me.lblRefProducto.Location = New System.Drawing.Point(6, 21)
        Me.lblRefProducto.Name = "lblRefProducto"
        Me.lblRefProducto.Size = New System.Drawing.Size(83, 13)
        Me.lblRefProducto.TabIndex = 42
        Me.lblRefProducto.Text = "Ref. Producto"
        '
        'lblCodigoNC
        '
        Me.lblCodigoNC.Location = New System.Drawing.Point(529, 21)
        Me.lblCodigoNC.Name = "lblCodigoNC"
        Me.lblCodigoNC.Size = New System.Drawing.Size(68, 13)
        Me.lblCodigoNC.TabIndex = 41
        Me.lblCodigoNC.Text = "Código NC"
        '
        'lblClave
        '
        Me.lblClave.Location = New System.Drawing.Point(529, 47)
        Me.lblClave.Name = "lblClave"
        Me.lblClave.Size = New System.Drawing.Size(40, 13)
        Me.lblClave.TabIndex = 40
        Me.lblClave.Text = "Clave"
        '
        'lblCodigoEpigrafe
        '
        Me.lblCodigoEpigrafe.Location = New System.Drawing.Point(357, 47)
        Me.lblCodigoEpigrafe.Name = "lblCodigoEpigrafe"
        Me.lblCodigoEpigrafe.Size = New System.Drawing.Size(85, 13)
        Me.lblCodigoEpigrafe.TabIndex = 39
        Me.lblCodigoEpigrafe.Text = "Cód. Epígrafe"
        '
        'lblEpigrafe
        '
        Me.lblEpigrafe.Location = New System.Drawing.Point(357, 21)
        Me.lblEpigrafe.Name = "lblEpigrafe"
        Me.lblEpigrafe.Size = New System.Drawing.Size(54, 13)
        Me.lblEpigrafe.TabIndex = 38
        Me.lblEpigrafe.Text = "Epígrafe"
        '
        'txtDescripcionProducto
        '
        Me.txtDescripcionProducto.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescripcionProducto.Location = New System.Drawing.Point(99, 43)
        Me.txtDescripcionProducto.Name = "txtDescripcionProducto"
        Me.txtDescripcionProducto.Size = New System.Drawing.Size(252, 21)
        Me.txtDescripcionProducto.TabIndex = 73
        '
        'lblDescripcionProducto
        '
        Me.lblDescripcionProducto.Location = New System.Drawing.Point(6, 47)
        Me.lblDescripcionProducto.Name = "lblDescripcionProducto"
        Me.lblDescripcionProducto.Size = New System.Drawing.Size(93, 13)
        Me.lblDescripcionProducto.TabIndex = 72
        Me.lblDescripcionProducto.Text = "Desc. Producto"
        '
        'pnlModoPruebas
        '
        Me.pnlModoPruebas.Controls.Add(Me.lblModoPruebas)
        Me.pnlModoPruebas.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlModoPruebas.Location = New System.Drawing.Point(0, 0)
        Me.pnlModoPruebas.Name = "pnlModoPruebas"
        Me.pnlModoPruebas.Size = New System.Drawing.Size(699, 30)
        Me.pnlModoPruebas.TabIndex = 2
        '
        'lblModoPruebas
        '
        Me.lblModoPruebas.Location = New System.Drawing.Point(10, 9)
        Me.lblModoPruebas.Name = "lblModoPruebas"
        Me.lblModoPruebas.Size = New System.Drawing.Size(227, 13)
        Me.lblModoPruebas.TabIndex = 1
        Me.lblModoPruebas.Text = "ENTORNO DE PRUEBAS DE HACIENDA"
        '
        'pnlCabecera
        '
        Me.pnlCabecera.Controls.Add(Me.cboSynolor)
        Me.pnlCabecera.Controls.Add(Me.lblSYNOLOR)
        Me.pnlCabecera.Controls.Add(Me.txtNif)
        Me.pnlCabecera.Controls.Add(Me.lblNif)
        Me.pnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCabecera.Location = New System.Drawing.Point(0, 30)
        Me.pnlCabecera.Name = "pnlCabecera"
        Me.pnlCabecera.Size = New System.Drawing.Size(699, 30)
        Me.pnlCabecera.TabIndex = 3
        '
        'cboSynolor
        '
        cboSynolor_DesignTimeLayout.LayoutString = resources.GetString("cboSynolor_DesignTimeLayout.LayoutString")
        Me.cboSynolor.DesignTimeLayout = cboSynolor_DesignTimeLayout
        Me.cboSynolor.DisabledBackColor = System.Drawing.Color.White
        Me.cboSynolor.DisplayMember = "IDCAE"
        Me.cboSynolor.Location = New System.Drawing.Point(176, 3)
        Me.cboSynolor.Name = "cboSynolor"
        Me.cboSynolor.SelectedIndex = -1
        Me.cboSynolor.SelectedItem = Nothing
        Me.cboSynolor.Size = New System.Drawing.Size(100, 21)
        Me.cboSynolor.TabIndex = 3
        Me.cboSynolor.ValueMember = "IDCAE"
        '
        'lblSYNOLOR
        '
        Me.lblSYNOLOR.Location = New System.Drawing.Point(139, 7)
        Me.lblSYNOLOR.Name = "lblSYNOLOR"
        Me.lblSYNOLOR.Size = New System.Drawing.Size(31, 13)
        Me.lblSYNOLOR.TabIndex = 2
        Me.lblSYNOLOR.Text = "SYNOLOR"
        '
        'txtNif
        '
        Me.txtNif.DisabledBackColor = System.Drawing.Color.White
        Me.txtNif.Location = New System.Drawing.Point(48, 3)
        Me.txtNif.Name = "txtNif"
        Me.txtNif.ReadOnly = True
        Me.txtNif.Size = New System.Drawing.Size(80, 21)
        Me.txtNif.TabIndex = 1
        '
        'lblNif
        '
        Me.lblNif.Location = New System.Drawing.Point(16, 7)
        Me.lblNif.Name = "lblNif"
        Me.lblNif.Size = New System.Drawing.Size(26, 13)
        Me.lblNif.TabIndex = 0
        Me.lblNif.Text = "NIF"
        '
        'CIBdgSilicieConsultaExistencias
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(707, 524)
        Me.Name = "CIBdgSilicieConsultaExistencias"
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
        CType(Me.cboClave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCodigoEpigrafe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboEpigrafe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlModoPruebas.ResumeLayout(False)
        Me.pnlModoPruebas.PerformLayout()
        Me.pnlCabecera.ResumeLayout(False)
        Me.pnlCabecera.PerformLayout()
        CType(Me.cboSynolor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtRefProducto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtCodigoNC As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents cboClave As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cboCodigoEpigrafe As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cboEpigrafe As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents txtUltimoAsientoAct As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtUnidad As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents clbFechaMovimientoHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents clbFechaMovimientoDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaActualizacionHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaActualizacionDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblUltimoAsientoAct As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblUnidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblRefProducto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCodigoNC As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblClave As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCodigoEpigrafe As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblEpigrafe As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDescripcionProducto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDescripcionProducto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlModoPruebas As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblModoPruebas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cboSynolor As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblSYNOLOR As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtNif As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblNif As Cyrinex.Expertis.Engine.UI.Label
End Class
