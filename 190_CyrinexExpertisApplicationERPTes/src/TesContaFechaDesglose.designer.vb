Option Strict Off
Option Explicit On
Partial Class TesContaFechaDesglose
#Region "Windows Form Designer generated code "
    'Form overrides dispose to clean up the component list.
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TesContaFechaDesglose))
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbEspecial_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.cbxFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblcbxFecha = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lbladvContable = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lbladvIDProveedor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lbladvIDCliente = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advContable = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.advIDProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.advIDCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lbltxtTitulo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtTitulo = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.cmbEspecial = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.LblEspecial = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cmbEspecial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.cmbEspecial)
        Me.FilterPanel.Controls.Add(Me.LblEspecial)
        Me.FilterPanel.Controls.Add(Me.lbltxtTitulo)
        Me.FilterPanel.Controls.Add(Me.txtTitulo)
        Me.FilterPanel.Controls.Add(Me.lbladvContable)
        Me.FilterPanel.Controls.Add(Me.lbladvIDProveedor)
        Me.FilterPanel.Controls.Add(Me.lbladvIDCliente)
        Me.FilterPanel.Controls.Add(Me.advContable)
        Me.FilterPanel.Controls.Add(Me.advIDProveedor)
        Me.FilterPanel.Controls.Add(Me.advIDCliente)
        Me.FilterPanel.Controls.Add(Me.cbxFecha)
        Me.FilterPanel.Controls.Add(Me.lblcbxFecha)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 243)
        Me.FilterPanel.Size = New System.Drawing.Size(648, 90)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(648, 243)
        '
        'Grid
        '
        Me.Grid.DataSource = Me
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "Cobro"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.KeyField = "IDCobro"
        Me.Grid.PrimaryDataFields = "IDCobro"
        Me.Grid.SecondaryDataFields = "IDCobro"
        Me.Grid.Size = New System.Drawing.Size(648, 243)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "CtlCIComparacionSaldoCobroFechaDesglose"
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
        Me.MainPanel.Size = New System.Drawing.Size(648, 333)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(648, 333)
        '
        'cbxFecha
        '
        Me.cbxFecha.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFecha.Location = New System.Drawing.Point(80, 64)
        Me.cbxFecha.Name = "cbxFecha"
        Me.cbxFecha.Size = New System.Drawing.Size(104, 21)
        Me.cbxFecha.TabIndex = 2
        '
        'lblcbxFecha
        '
        Me.lblcbxFecha.Location = New System.Drawing.Point(16, 64)
        Me.lblcbxFecha.Name = "lblcbxFecha"
        Me.lblcbxFecha.Size = New System.Drawing.Size(44, 13)
        Me.lblcbxFecha.TabIndex = 45
        Me.lblcbxFecha.Text = "Fecha "
        '
        'lbladvContable
        '
        Me.lbladvContable.Location = New System.Drawing.Point(16, 40)
        Me.lbladvContable.Name = "lbladvContable"
        Me.lbladvContable.Size = New System.Drawing.Size(58, 13)
        Me.lbladvContable.TabIndex = 52
        Me.lbladvContable.Text = "Contable"
        '
        'lbladvIDProveedor
        '
        Me.lbladvIDProveedor.Location = New System.Drawing.Point(16, 16)
        Me.lbladvIDProveedor.Name = "lbladvIDProveedor"
        Me.lbladvIDProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lbladvIDProveedor.TabIndex = 51
        Me.lbladvIDProveedor.Text = "Proveedor"
        Me.lbladvIDProveedor.Visible = False
        '
        'lbladvIDCliente
        '
        Me.lbladvIDCliente.Location = New System.Drawing.Point(16, 16)
        Me.lbladvIDCliente.Name = "lbladvIDCliente"
        Me.lbladvIDCliente.Size = New System.Drawing.Size(47, 13)
        Me.lbladvIDCliente.TabIndex = 50
        Me.lbladvIDCliente.Text = "Cliente"
        '
        'advContable
        '
        Me.advContable.DisabledBackColor = System.Drawing.Color.White
        Me.advContable.EntityName = "PlanContable"
        Me.advContable.Location = New System.Drawing.Point(80, 40)
        Me.advContable.Name = "advContable"
        Me.advContable.SecondaryDataFields = "IDCContable"
        Me.advContable.Size = New System.Drawing.Size(104, 23)
        Me.advContable.TabIndex = 1
        Me.advContable.ViewName = "tbPlanContable"
        '
        'advIDProveedor
        '
        Me.advIDProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.advIDProveedor.EntityName = "Proveedor"
        Me.advIDProveedor.Location = New System.Drawing.Point(80, 16)
        Me.advIDProveedor.Name = "advIDProveedor"
        Me.advIDProveedor.SecondaryDataFields = "IDProveedor"
        Me.advIDProveedor.Size = New System.Drawing.Size(104, 23)
        Me.advIDProveedor.TabIndex = 0
        Me.advIDProveedor.ViewName = "tbMaestroProveedor"
        Me.advIDProveedor.Visible = False
        '
        'advIDCliente
        '
        Me.advIDCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advIDCliente.EntityName = "Cliente"
        Me.advIDCliente.Location = New System.Drawing.Point(80, 16)
        Me.advIDCliente.Name = "advIDCliente"
        Me.advIDCliente.PrimaryDataFields = "IDCliente"
        Me.advIDCliente.SecondaryDataFields = "IDCliente"
        Me.advIDCliente.Size = New System.Drawing.Size(104, 23)
        Me.advIDCliente.TabIndex = 0
        Me.advIDCliente.ViewName = "tbMaestroCliente"
        '
        'lbltxtTitulo
        '
        Me.lbltxtTitulo.Location = New System.Drawing.Point(232, 16)
        Me.lbltxtTitulo.Name = "lbltxtTitulo"
        Me.lbltxtTitulo.Size = New System.Drawing.Size(38, 13)
        Me.lbltxtTitulo.TabIndex = 54
        Me.lbltxtTitulo.Text = "Titulo"
        '
        'txtTitulo
        '
        Me.txtTitulo.DisabledBackColor = System.Drawing.Color.White
        Me.txtTitulo.Location = New System.Drawing.Point(288, 16)
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New System.Drawing.Size(352, 21)
        Me.txtTitulo.TabIndex = 3
        '
        'cmbEspecial
        '
        Me.cmbEspecial.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cmbEspecial_DesignTimeLayout.LayoutString = resources.GetString("cmbEspecial_DesignTimeLayout.LayoutString")
        Me.cmbEspecial.DesignTimeLayout = cmbEspecial_DesignTimeLayout
        Me.cmbEspecial.DisabledBackColor = System.Drawing.Color.White
        Me.cmbEspecial.DisplayMember = "Text"
        Me.cmbEspecial.Location = New System.Drawing.Point(288, 40)
        Me.cmbEspecial.Name = "cmbEspecial"
        Me.cmbEspecial.SelectedIndex = -1
        Me.cmbEspecial.SelectedItem = Nothing
        Me.cmbEspecial.Size = New System.Drawing.Size(87, 21)
        Me.cmbEspecial.TabIndex = 4
        Me.cmbEspecial.ValueMember = "Value"
        '
        'LblEspecial
        '
        Me.LblEspecial.Location = New System.Drawing.Point(232, 40)
        Me.LblEspecial.Name = "LblEspecial"
        Me.LblEspecial.Size = New System.Drawing.Size(53, 13)
        Me.LblEspecial.TabIndex = 58
        Me.LblEspecial.Text = "Especial"
        Me.LblEspecial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TesContaFechaDesglose
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(656, 421)
        Me.EntityName = "Cobro"
        Me.KeyField = "IDCobro"
        Me.Name = "TesContaFechaDesglose"
        Me.Text = "TesContaFechaDesglose"
        Me.ViewName = "CtlCIComparacionSaldoCobroFechaDesglose"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cmbEspecial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

	End Sub
    Protected WithEvents cbxFecha As Cyrinex.Expertis.Engine.UI.CalendarBox
    Protected WithEvents lblcbxFecha As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents lbladvContable As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents lbladvIDProveedor As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents lbladvIDCliente As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents advContable As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents advIDProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents advIDCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents lbltxtTitulo As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents txtTitulo As Cyrinex.Expertis.Engine.UI.TextBox
    Protected WithEvents cmbEspecial As Cyrinex.Expertis.Engine.UI.ComboBox
    Protected WithEvents LblEspecial As Cyrinex.Expertis.Engine.UI.Label
#End Region 

End Class
