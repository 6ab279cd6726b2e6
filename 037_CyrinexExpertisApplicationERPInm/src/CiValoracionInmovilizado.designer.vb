Imports Cyrinex.Expertis.Engine.UI

Partial Class CiValoracionInmovilizado
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Descartar reemplazos de Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblIDElemento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDElemento As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDGrupoAmortizacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDGrupoAmortizacion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDInmovilizado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDInmovilizado As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDActivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDActivo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDCodigoAmortizacionContable As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDCodigoAmortizacionContable As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblMesContabilizacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbMesContabilizacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblAñoContabilizacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbAñoContabilizacion As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FrmConsulta As Cyrinex.Expertis.Engine.UI.Frame

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CiValoracionInmovilizado))
        Me.lblIDElemento = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDElemento = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblIDGrupoAmortizacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDGrupoAmortizacion = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblIDInmovilizado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDInmovilizado = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblIDActivo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDActivo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblIDCodigoAmortizacionContable = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDCodigoAmortizacionContable = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblMesContabilizacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cmbMesContabilizacion = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblAñoContabilizacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ntbAñoContabilizacion = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.FrmConsulta = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cmbMesContabilizacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmConsulta.SuspendLayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.FrmConsulta)
        Me.FilterPanel.Controls.Add(Me.advIDCodigoAmortizacionContable)
        Me.FilterPanel.Controls.Add(Me.advIDActivo)
        Me.FilterPanel.Controls.Add(Me.advIDInmovilizado)
        Me.FilterPanel.Controls.Add(Me.advIDGrupoAmortizacion)
        Me.FilterPanel.Controls.Add(Me.advIDElemento)
        Me.FilterPanel.Controls.Add(Me.lblIDElemento)
        Me.FilterPanel.Controls.Add(Me.lblIDGrupoAmortizacion)
        Me.FilterPanel.Controls.Add(Me.lblIDInmovilizado)
        Me.FilterPanel.Controls.Add(Me.lblIDActivo)
        Me.FilterPanel.Controls.Add(Me.lblIDCodigoAmortizacionContable)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 254)
        Me.FilterPanel.Size = New System.Drawing.Size(736, 104)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(736, 254)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = ""
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDMarca"
        Me.Grid.PrimaryDataFields = ""
        Me.Grid.SecondaryDataFields = ""
        Me.Grid.Size = New System.Drawing.Size(736, 254)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = ""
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
        Me.MainPanel.Size = New System.Drawing.Size(736, 358)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(736, 358)
        '
        'lblIDElemento
        '
        Me.lblIDElemento.Location = New System.Drawing.Point(8, 24)
        Me.lblIDElemento.Name = "lblIDElemento"
        Me.lblIDElemento.Size = New System.Drawing.Size(60, 13)
        Me.lblIDElemento.TabIndex = 0
        Me.lblIDElemento.Text = "Elemento"
        Me.lblIDElemento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'advIDElemento
        '
        Me.advIDElemento.DisabledBackColor = System.Drawing.Color.White
        Me.advIDElemento.EntityName = "ElementoAmortizable"
        Me.advIDElemento.Location = New System.Drawing.Point(128, 24)
        Me.advIDElemento.Name = "advIDElemento"
        Me.advIDElemento.SecondaryDataFields = "IDElemento"
        Me.advIDElemento.Size = New System.Drawing.Size(120, 23)
        Me.advIDElemento.TabIndex = 1
        '
        'lblIDGrupoAmortizacion
        '
        Me.lblIDGrupoAmortizacion.Location = New System.Drawing.Point(8, 48)
        Me.lblIDGrupoAmortizacion.Name = "lblIDGrupoAmortizacion"
        Me.lblIDGrupoAmortizacion.Size = New System.Drawing.Size(120, 13)
        Me.lblIDGrupoAmortizacion.TabIndex = 2
        Me.lblIDGrupoAmortizacion.Text = "Grupo Amortización"
        Me.lblIDGrupoAmortizacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'advIDGrupoAmortizacion
        '
        Me.advIDGrupoAmortizacion.DisabledBackColor = System.Drawing.Color.White
        Me.advIDGrupoAmortizacion.EntityName = "GrupoAmortizacion"
        Me.advIDGrupoAmortizacion.Location = New System.Drawing.Point(128, 48)
        Me.advIDGrupoAmortizacion.Name = "advIDGrupoAmortizacion"
        Me.advIDGrupoAmortizacion.SecondaryDataFields = "IDGrupoAmortiz"
        Me.advIDGrupoAmortizacion.Size = New System.Drawing.Size(120, 23)
        Me.advIDGrupoAmortizacion.TabIndex = 2
        '
        'lblIDInmovilizado
        '
        Me.lblIDInmovilizado.Location = New System.Drawing.Point(272, 24)
        Me.lblIDInmovilizado.Name = "lblIDInmovilizado"
        Me.lblIDInmovilizado.Size = New System.Drawing.Size(80, 13)
        Me.lblIDInmovilizado.TabIndex = 4
        Me.lblIDInmovilizado.Text = "Inmovilizado"
        Me.lblIDInmovilizado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'advIDInmovilizado
        '
        Me.advIDInmovilizado.DisabledBackColor = System.Drawing.Color.White
        Me.advIDInmovilizado.EntityName = "Inmovilizado"
        Me.advIDInmovilizado.Location = New System.Drawing.Point(360, 24)
        Me.advIDInmovilizado.Name = "advIDInmovilizado"
        Me.advIDInmovilizado.SecondaryDataFields = "IDInmovilizado"
        Me.advIDInmovilizado.Size = New System.Drawing.Size(120, 23)
        Me.advIDInmovilizado.TabIndex = 4
        '
        'lblIDActivo
        '
        Me.lblIDActivo.Location = New System.Drawing.Point(272, 48)
        Me.lblIDActivo.Name = "lblIDActivo"
        Me.lblIDActivo.Size = New System.Drawing.Size(42, 13)
        Me.lblIDActivo.TabIndex = 6
        Me.lblIDActivo.Text = "Activo"
        Me.lblIDActivo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'advIDActivo
        '
        Me.advIDActivo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDActivo.EntityName = "Activo"
        Me.advIDActivo.Location = New System.Drawing.Point(360, 48)
        Me.advIDActivo.Name = "advIDActivo"
        Me.advIDActivo.SecondaryDataFields = "IDActivo"
        Me.advIDActivo.Size = New System.Drawing.Size(120, 23)
        Me.advIDActivo.TabIndex = 5
        '
        'lblIDCodigoAmortizacionContable
        '
        Me.lblIDCodigoAmortizacionContable.Location = New System.Drawing.Point(8, 72)
        Me.lblIDCodigoAmortizacionContable.Name = "lblIDCodigoAmortizacionContable"
        Me.lblIDCodigoAmortizacionContable.Size = New System.Drawing.Size(109, 13)
        Me.lblIDCodigoAmortizacionContable.TabIndex = 8
        Me.lblIDCodigoAmortizacionContable.Text = "Tipo Amortización"
        Me.lblIDCodigoAmortizacionContable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'advIDCodigoAmortizacionContable
        '
        Me.advIDCodigoAmortizacionContable.DisabledBackColor = System.Drawing.Color.White
        Me.advIDCodigoAmortizacionContable.EntityName = "TipoAmortizacionCabecera"
        Me.advIDCodigoAmortizacionContable.Location = New System.Drawing.Point(128, 72)
        Me.advIDCodigoAmortizacionContable.Name = "advIDCodigoAmortizacionContable"
        Me.advIDCodigoAmortizacionContable.SecondaryDataFields = "IDTipoAmortizacion"
        Me.advIDCodigoAmortizacionContable.Size = New System.Drawing.Size(120, 23)
        Me.advIDCodigoAmortizacionContable.TabIndex = 3
        '
        'lblMesContabilizacion
        '
        Me.lblMesContabilizacion.Location = New System.Drawing.Point(8, 16)
        Me.lblMesContabilizacion.Name = "lblMesContabilizacion"
        Me.lblMesContabilizacion.Size = New System.Drawing.Size(78, 13)
        Me.lblMesContabilizacion.TabIndex = 14
        Me.lblMesContabilizacion.Text = "Mes Contab."
        Me.lblMesContabilizacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbMesContabilizacion
        '
        Me.cmbMesContabilizacion.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.TryDataBinding(Me.cmbMesContabilizacion, New System.Windows.Forms.Binding("Value", Me, "MesContabilizacion", True))
        GridEXLayout1.LayoutString = resources.GetString("cmbMesContabilizacion_DesignTimeLayout.LayoutString")
        Me.cmbMesContabilizacion.DesignTimeLayout = GridEXLayout1
        Me.cmbMesContabilizacion.DisabledBackColor = System.Drawing.Color.White
        Me.cmbMesContabilizacion.DisplayMember = "Mes"
        Me.cmbMesContabilizacion.Location = New System.Drawing.Point(112, 16)
        Me.cmbMesContabilizacion.Name = "cmbMesContabilizacion"
        Me.cmbMesContabilizacion.SelectedIndex = -1
        Me.cmbMesContabilizacion.SelectedItem = Nothing
        Me.cmbMesContabilizacion.Size = New System.Drawing.Size(120, 21)
        Me.cmbMesContabilizacion.TabIndex = 7
        '
        'lblAñoContabilizacion
        '
        Me.lblAñoContabilizacion.Location = New System.Drawing.Point(8, 48)
        Me.lblAñoContabilizacion.Name = "lblAñoContabilizacion"
        Me.lblAñoContabilizacion.Size = New System.Drawing.Size(78, 13)
        Me.lblAñoContabilizacion.TabIndex = 16
        Me.lblAñoContabilizacion.Text = "Año Contab."
        Me.lblAñoContabilizacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ntbAñoContabilizacion
        '
        Me.TryDataBinding(Me.ntbAñoContabilizacion, New System.Windows.Forms.Binding("Value", Me, "AñoContabilizacion", True))
        Me.ntbAñoContabilizacion.DecimalDigits = 0
        Me.ntbAñoContabilizacion.DisabledBackColor = System.Drawing.Color.White
        Me.ntbAñoContabilizacion.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.General
        Me.ntbAñoContabilizacion.Location = New System.Drawing.Point(112, 48)
        Me.ntbAñoContabilizacion.Name = "ntbAñoContabilizacion"
        Me.ntbAñoContabilizacion.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.ntbAñoContabilizacion.Size = New System.Drawing.Size(121, 21)
        Me.ntbAñoContabilizacion.TabIndex = 8
        '
        'FrmConsulta
        '
        Me.FrmConsulta.Controls.Add(Me.ntbAñoContabilizacion)
        Me.FrmConsulta.Controls.Add(Me.lblMesContabilizacion)
        Me.FrmConsulta.Controls.Add(Me.cmbMesContabilizacion)
        Me.FrmConsulta.Controls.Add(Me.lblAñoContabilizacion)
        Me.FrmConsulta.Dock = System.Windows.Forms.DockStyle.Right
        Me.FrmConsulta.Location = New System.Drawing.Point(493, 17)
        Me.FrmConsulta.Name = "FrmConsulta"
        Me.FrmConsulta.Size = New System.Drawing.Size(240, 84)
        Me.FrmConsulta.TabIndex = 6
        Me.FrmConsulta.TabStop = False
        Me.FrmConsulta.Text = "Datos Consulta"
        '
        'CiValoracionInmovilizado
        '
        Me.AllowDynamicFilter = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(744, 446)
        Me.EntityName = ""
        Me.KeyField = "IDMarca"
        Me.Name = "CiValoracionInmovilizado"
        Me.Text = "CiValoracionInmovilizado"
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
        CType(Me.cmbMesContabilizacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmConsulta.ResumeLayout(False)
        Me.FrmConsulta.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
