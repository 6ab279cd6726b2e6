<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIRiesgoAseguradoPlazo
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cmbEspecial_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbEmpresas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIRiesgoAseguradoPlazo))
        Me.cmbEspecial = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.LblEspecial = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lbltxtTitulo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtTitulo = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lbladvContable = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lbladvIDCliente = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advContable = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.advIDCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.cbxFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblcbxFecha = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CmbEmpresas = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.LblEmpresa = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ChkMultiEmpresa = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.FrameCabecera = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cmbEspecial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbEmpresas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameCabecera.SuspendLayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.CmbEmpresas)
        Me.FilterPanel.Controls.Add(Me.LblEmpresa)
        Me.FilterPanel.Controls.Add(Me.ChkMultiEmpresa)
        Me.FilterPanel.Controls.Add(Me.cmbEspecial)
        Me.FilterPanel.Controls.Add(Me.LblEspecial)
        Me.FilterPanel.Controls.Add(Me.lbltxtTitulo)
        Me.FilterPanel.Controls.Add(Me.txtTitulo)
        Me.FilterPanel.Controls.Add(Me.lbladvContable)
        Me.FilterPanel.Controls.Add(Me.lbladvIDCliente)
        Me.FilterPanel.Controls.Add(Me.advContable)
        Me.FilterPanel.Controls.Add(Me.advIDCliente)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 325)
        Me.FilterPanel.Size = New System.Drawing.Size(642, 78)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Location = New System.Drawing.Point(0, 41)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(642, 284)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "Cobro"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.KeyField = "IDCobro"
        Me.Grid.Size = New System.Drawing.Size(642, 284)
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
        Me.MainPanel.Controls.Add(Me.FrameCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(642, 403)
        Me.MainPanel.Controls.SetChildIndex(Me.FrameCabecera, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.FilterPanel, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.CIMntoGridPanel, 0)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(642, 403)
        '
        'cmbEspecial
        '
        Me.cmbEspecial.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cmbEspecial_DesignTimeLayout.LayoutString = resources.GetString("cmbEspecial_DesignTimeLayout.LayoutString")
        Me.cmbEspecial.DesignTimeLayout = cmbEspecial_DesignTimeLayout
        Me.cmbEspecial.DisabledBackColor = System.Drawing.Color.White
        Me.cmbEspecial.DisplayMember = "Text"
        Me.cmbEspecial.Location = New System.Drawing.Point(244, 48)
        Me.cmbEspecial.Name = "cmbEspecial"
        Me.cmbEspecial.SelectedIndex = -1
        Me.cmbEspecial.SelectedItem = Nothing
        Me.cmbEspecial.Size = New System.Drawing.Size(87, 21)
        Me.cmbEspecial.TabIndex = 64
        Me.cmbEspecial.ValueMember = "Value"
        '
        'LblEspecial
        '
        Me.LblEspecial.Location = New System.Drawing.Point(188, 52)
        Me.LblEspecial.Name = "LblEspecial"
        Me.LblEspecial.Size = New System.Drawing.Size(53, 13)
        Me.LblEspecial.TabIndex = 69
        Me.LblEspecial.Text = "Especial"
        Me.LblEspecial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbltxtTitulo
        '
        Me.lbltxtTitulo.Location = New System.Drawing.Point(188, 24)
        Me.lbltxtTitulo.Name = "lbltxtTitulo"
        Me.lbltxtTitulo.Size = New System.Drawing.Size(38, 13)
        Me.lbltxtTitulo.TabIndex = 68
        Me.lbltxtTitulo.Text = "Titulo"
        '
        'txtTitulo
        '
        Me.txtTitulo.DisabledBackColor = System.Drawing.Color.White
        Me.txtTitulo.Location = New System.Drawing.Point(244, 20)
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New System.Drawing.Size(393, 21)
        Me.txtTitulo.TabIndex = 63
        '
        'lbladvContable
        '
        Me.lbladvContable.Location = New System.Drawing.Point(13, 53)
        Me.lbladvContable.Name = "lbladvContable"
        Me.lbladvContable.Size = New System.Drawing.Size(58, 13)
        Me.lbladvContable.TabIndex = 67
        Me.lbladvContable.Text = "Contable"
        '
        'lbladvIDCliente
        '
        Me.lbladvIDCliente.Location = New System.Drawing.Point(13, 25)
        Me.lbladvIDCliente.Name = "lbladvIDCliente"
        Me.lbladvIDCliente.Size = New System.Drawing.Size(47, 13)
        Me.lbladvIDCliente.TabIndex = 66
        Me.lbladvIDCliente.Text = "Cliente"
        '
        'advContable
        '
        Me.advContable.DisabledBackColor = System.Drawing.Color.White
        Me.advContable.EntityName = "PlanContable"
        Me.advContable.Location = New System.Drawing.Point(77, 48)
        Me.advContable.Name = "advContable"
        Me.advContable.SecondaryDataFields = "IDCContable"
        Me.advContable.Size = New System.Drawing.Size(104, 23)
        Me.advContable.TabIndex = 61
        Me.advContable.ViewName = "tbPlanContable"
        '
        'advIDCliente
        '
        Me.advIDCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advIDCliente.EntityName = "Cliente"
        Me.advIDCliente.Location = New System.Drawing.Point(77, 20)
        Me.advIDCliente.Name = "advIDCliente"
        Me.advIDCliente.PrimaryDataFields = "IDCliente"
        Me.advIDCliente.SecondaryDataFields = "IDCliente"
        Me.advIDCliente.Size = New System.Drawing.Size(104, 23)
        Me.advIDCliente.TabIndex = 60
        Me.advIDCliente.ViewName = "tbMaestroCliente"
        '
        'cbxFecha
        '
        Me.cbxFecha.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFecha.Location = New System.Drawing.Point(99, 14)
        Me.cbxFecha.Name = "cbxFecha"
        Me.cbxFecha.Size = New System.Drawing.Size(102, 21)
        Me.cbxFecha.TabIndex = 62
        '
        'lblcbxFecha
        '
        Me.lblcbxFecha.Location = New System.Drawing.Point(7, 18)
        Me.lblcbxFecha.Name = "lblcbxFecha"
        Me.lblcbxFecha.Size = New System.Drawing.Size(86, 13)
        Me.lblcbxFecha.TabIndex = 65
        Me.lblcbxFecha.Text = "Fecha Cálculo"
        '
        'CmbEmpresas
        '
        CmbEmpresas_DesignTimeLayout.LayoutString = resources.GetString("CmbEmpresas_DesignTimeLayout.LayoutString")
        Me.CmbEmpresas.DesignTimeLayout = CmbEmpresas_DesignTimeLayout
        Me.CmbEmpresas.DisabledBackColor = System.Drawing.Color.White
        Me.CmbEmpresas.DisplayMember = "DescBaseDatos"
        Me.CmbEmpresas.Location = New System.Drawing.Point(541, 48)
        Me.CmbEmpresas.Name = "CmbEmpresas"
        Me.CmbEmpresas.SelectedIndex = -1
        Me.CmbEmpresas.SelectedItem = Nothing
        Me.CmbEmpresas.Size = New System.Drawing.Size(96, 21)
        Me.CmbEmpresas.TabIndex = 71
        Me.CmbEmpresas.ValueMember = "IDBaseDatos"
        Me.CmbEmpresas.Visible = False
        '
        'LblEmpresa
        '
        Me.LblEmpresa.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblEmpresa.Location = New System.Drawing.Point(478, 52)
        Me.LblEmpresa.Name = "LblEmpresa"
        Me.LblEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.LblEmpresa.TabIndex = 72
        Me.LblEmpresa.Text = "Empresa"
        Me.LblEmpresa.Visible = False
        '
        'ChkMultiEmpresa
        '
        Me.ChkMultiEmpresa.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkMultiEmpresa.Location = New System.Drawing.Point(340, 48)
        Me.ChkMultiEmpresa.Name = "ChkMultiEmpresa"
        Me.ChkMultiEmpresa.Size = New System.Drawing.Size(126, 23)
        Me.ChkMultiEmpresa.TabIndex = 70
        Me.ChkMultiEmpresa.Text = "Multi-Empresa"
        '
        'FrameCabecera
        '
        Me.FrameCabecera.Controls.Add(Me.cbxFecha)
        Me.FrameCabecera.Controls.Add(Me.lblcbxFecha)
        Me.FrameCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrameCabecera.Location = New System.Drawing.Point(0, 0)
        Me.FrameCabecera.Name = "FrameCabecera"
        Me.FrameCabecera.Size = New System.Drawing.Size(642, 41)
        Me.FrameCabecera.TabIndex = 73
        Me.FrameCabecera.TabStop = False
        '
        'CIRiesgoAseguradoPlazo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(650, 491)
        Me.EntityName = "Cobro"
        Me.KeyField = "IDCobro"
        Me.Name = "CIRiesgoAseguradoPlazo"
        Me.Text = "Riesgo Asegurado por Plazo"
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
        CType(Me.cmbEspecial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbEmpresas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameCabecera.ResumeLayout(False)
        Me.FrameCabecera.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents CmbEmpresas As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents LblEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ChkMultiEmpresa As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents cmbEspecial As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents LblEspecial As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lbltxtTitulo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtTitulo As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lbladvContable As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lbladvIDCliente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents advContable As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents advIDCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents cbxFecha As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblcbxFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FrameCabecera As Cyrinex.Expertis.Engine.UI.Frame
End Class
