<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIAltasBajasMensuales
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    Friend WithEvents AdvIDEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulbDescEmpresa As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Protected WithEvents cboAño As Cyrinex.Expertis.Engine.UI.ComboBox
    Protected WithEvents cboMes As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblDiscapacidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxDiscapacidad As Cyrinex.Expertis.Engine.UI.ComboBox
    Protected WithEvents ComboBox1 As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents rbtBaja As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents lblEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblMes As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAño As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblListar As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents rbtAlta As Cyrinex.Expertis.Engine.UI.RadioButton

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim Grid_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim cboAño_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboMes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxDiscapacidad_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIAltasBajasMensuales))
        Dim ComboBox1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.AdvIDEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulbDescEmpresa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblMes = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAño = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboAño = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cboMes = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblListar = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDiscapacidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxDiscapacidad = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.ComboBox1 = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.rbtAlta = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtBaja = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cboAño, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboMes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxDiscapacidad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.rbtBaja)
        Me.FilterPanel.Controls.Add(Me.rbtAlta)
        Me.FilterPanel.Controls.Add(Me.lblDiscapacidad)
        Me.FilterPanel.Controls.Add(Me.lblListar)
        Me.FilterPanel.Controls.Add(Me.lblAño)
        Me.FilterPanel.Controls.Add(Me.lblMes)
        Me.FilterPanel.Controls.Add(Me.lblEmpresa)
        Me.FilterPanel.Controls.Add(Me.cbxDiscapacidad)
        Me.FilterPanel.Controls.Add(Me.cboAño)
        Me.FilterPanel.Controls.Add(Me.ulbDescEmpresa)
        Me.FilterPanel.Controls.Add(Me.AdvIDEmpresa)
        Me.FilterPanel.Controls.Add(Me.cboMes)
        Me.FilterPanel.Controls.Add(Me.ComboBox1)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 276)
        Me.FilterPanel.Size = New System.Drawing.Size(680, 98)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(680, 276)
        '
        'Grid
        '
        Grid_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance"), Object)
        Grid_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {Grid_DesignTimeLayout_Reference_0})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "RHOperarioContrato"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.FrozenColumns = 1
        Me.Grid.ImageList = Me.ImageList1
        Me.Grid.Size = New System.Drawing.Size(680, 276)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCIRHAltasBajasMensuales"
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(222, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(680, 374)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(680, 374)
        '
        'AdvIDEmpresa
        '
        Me.AdvIDEmpresa.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescEmpresa", Me.ulbDescEmpresa)})
        Me.AdvIDEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDEmpresa.DisplayField = "IDEmpresa"
        Me.AdvIDEmpresa.EntityName = "RHEmpresa"
        Me.AdvIDEmpresa.Location = New System.Drawing.Point(128, 20)
        Me.AdvIDEmpresa.Name = "AdvIDEmpresa"
        Me.AdvIDEmpresa.Size = New System.Drawing.Size(112, 23)
        Me.AdvIDEmpresa.TabIndex = 0
        '
        'ulbDescEmpresa
        '
        Me.ulbDescEmpresa.Location = New System.Drawing.Point(244, 20)
        Me.ulbDescEmpresa.Name = "ulbDescEmpresa"
        Me.ulbDescEmpresa.Size = New System.Drawing.Size(428, 23)
        Me.ulbDescEmpresa.TabIndex = 1
        '
        'lblEmpresa
        '
        Me.lblEmpresa.Location = New System.Drawing.Point(16, 25)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblEmpresa.TabIndex = 2
        Me.lblEmpresa.Text = "Empresa"
        '
        'lblMes
        '
        Me.lblMes.Location = New System.Drawing.Point(16, 50)
        Me.lblMes.Name = "lblMes"
        Me.lblMes.Size = New System.Drawing.Size(29, 13)
        Me.lblMes.TabIndex = 5
        Me.lblMes.Text = "Mes"
        '
        'lblAño
        '
        Me.lblAño.Location = New System.Drawing.Point(264, 50)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Size = New System.Drawing.Size(29, 13)
        Me.lblAño.TabIndex = 6
        Me.lblAño.Text = "Año"
        '
        'cboAño
        '
        Me.cboAño.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cboAño_DesignTimeLayout.LayoutString = resources.GetString("cboAño_DesignTimeLayout.LayoutString")
        Me.cboAño.DesignTimeLayout = cboAño_DesignTimeLayout
        Me.cboAño.DisabledBackColor = System.Drawing.Color.White
        Me.cboAño.DisplayMember = "Año"
        Me.cboAño.Location = New System.Drawing.Point(304, 46)
        Me.cboAño.MaxLength = 4
        Me.cboAño.Name = "cboAño"
        Me.cboAño.SelectedIndex = -1
        Me.cboAño.SelectedItem = Nothing
        Me.cboAño.Size = New System.Drawing.Size(104, 21)
        Me.cboAño.TabIndex = 2
        Me.cboAño.ValueMember = "Año"
        '
        'cboMes
        '
        cboMes_DesignTimeLayout.LayoutString = resources.GetString("cboMes_DesignTimeLayout.LayoutString")
        Me.cboMes.DesignTimeLayout = cboMes_DesignTimeLayout
        Me.cboMes.DisabledBackColor = System.Drawing.Color.White
        Me.cboMes.DisplayMember = "Mes"
        Me.cboMes.Location = New System.Drawing.Point(128, 46)
        Me.cboMes.Name = "cboMes"
        Me.cboMes.SelectedIndex = -1
        Me.cboMes.SelectedItem = Nothing
        Me.cboMes.Size = New System.Drawing.Size(112, 21)
        Me.cboMes.TabIndex = 1
        Me.cboMes.ValueMember = "Mes"
        '
        'lblListar
        '
        Me.lblListar.Location = New System.Drawing.Point(500, 63)
        Me.lblListar.Name = "lblListar"
        Me.lblListar.Size = New System.Drawing.Size(38, 13)
        Me.lblListar.TabIndex = 10
        Me.lblListar.Text = "Listar"
        '
        'lblDiscapacidad
        '
        Me.lblDiscapacidad.Location = New System.Drawing.Point(16, 75)
        Me.lblDiscapacidad.Name = "lblDiscapacidad"
        Me.lblDiscapacidad.Size = New System.Drawing.Size(109, 13)
        Me.lblDiscapacidad.TabIndex = 23
        Me.lblDiscapacidad.Text = "Con Discapacidad"
        '
        'cbxDiscapacidad
        '
        Me.cbxDiscapacidad.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cbxDiscapacidad_DesignTimeLayout.LayoutString = resources.GetString("cbxDiscapacidad_DesignTimeLayout.LayoutString")
        Me.cbxDiscapacidad.DesignTimeLayout = cbxDiscapacidad_DesignTimeLayout
        Me.cbxDiscapacidad.DisabledBackColor = System.Drawing.Color.White
        Me.cbxDiscapacidad.Location = New System.Drawing.Point(128, 71)
        Me.cbxDiscapacidad.Name = "cbxDiscapacidad"
        Me.cbxDiscapacidad.SelectedIndex = -1
        Me.cbxDiscapacidad.SelectedItem = Nothing
        Me.cbxDiscapacidad.Size = New System.Drawing.Size(112, 21)
        Me.cbxDiscapacidad.TabIndex = 22
        '
        'ComboBox1
        '
        Me.ComboBox1.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        ComboBox1_DesignTimeLayout.LayoutString = resources.GetString("ComboBox1_DesignTimeLayout.LayoutString")
        Me.ComboBox1.DesignTimeLayout = ComboBox1_DesignTimeLayout
        Me.ComboBox1.DisabledBackColor = System.Drawing.Color.White
        Me.ComboBox1.DisplayMember = "Mes"
        Me.ComboBox1.Location = New System.Drawing.Point(128, 46)
        Me.ComboBox1.MaxLength = 4
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.SelectedIndex = -1
        Me.ComboBox1.SelectedItem = Nothing
        Me.ComboBox1.Size = New System.Drawing.Size(112, 21)
        Me.ComboBox1.TabIndex = 1
        Me.ComboBox1.ValueMember = "Mes"
        '
        'rbtAlta
        '
        Me.rbtAlta.Location = New System.Drawing.Point(548, 47)
        Me.rbtAlta.Name = "rbtAlta"
        Me.rbtAlta.Size = New System.Drawing.Size(120, 23)
        Me.rbtAlta.TabIndex = 24
        Me.rbtAlta.Text = "Altas  Mensuales"
        '
        'rbtBaja
        '
        Me.rbtBaja.Location = New System.Drawing.Point(548, 71)
        Me.rbtBaja.Name = "rbtBaja"
        Me.rbtBaja.Size = New System.Drawing.Size(120, 23)
        Me.rbtBaja.TabIndex = 25
        Me.rbtBaja.Text = "Bajas Mensuales"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "check.ico")
        Me.ImageList1.Images.SetKeyName(1, "delete.ico")
        '
        'CIAltasBajasMensuales
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(688, 462)
        Me.EntityName = "RHOperarioContrato"
        Me.Name = "CIAltasBajasMensuales"
        Me.Text = "Listado de Altas/Bajas Mensuales"
        Me.ViewName = "vCIRHAltasBajasMensuales"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cboAño, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboMes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxDiscapacidad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
