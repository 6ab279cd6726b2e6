Option Strict Off
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIFichProveedores
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ObjLayOut As Janus.Windows.GridEX.GridEXLayout

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIFichProveedores))
        Dim CmbDocIdent_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout

        ObjLayOut = New Janus.Windows.GridEX.GridEXLayout
        CmbDocIdent_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout

        Me.TxtNIFRepresen = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblNIFRepren = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvPais = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblPais = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbDocIdent = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblDocTipoIdent = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.CmbDocIdent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.TxtNIFRepresen)
        Me.FilterPanel.Controls.Add(Me.LblNIFRepren)
        Me.FilterPanel.Controls.Add(Me.AdvPais)
        Me.FilterPanel.Controls.Add(Me.LblPais)
        Me.FilterPanel.Controls.Add(Me.CmbDocIdent)
        Me.FilterPanel.Controls.Add(Me.LblDocTipoIdent)
        Me.FilterPanel.Controls.Add(Me.AdvProveedor)
        Me.FilterPanel.Controls.Add(Me.LblProveedor)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 326)
        Me.FilterPanel.Size = New System.Drawing.Size(744, 88)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(744, 326)
        '
        'Grid
        '
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        ObjLayOut.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = ObjLayOut
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = ""
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDProveedor"
        Me.Grid.Size = New System.Drawing.Size(744, 326)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = ""
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(316, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(744, 414)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(744, 414)
        '
        'TxtNIFRepresen
        '
        Me.TxtNIFRepresen.DisabledBackColor = System.Drawing.Color.White
        Me.TxtNIFRepresen.Location = New System.Drawing.Point(496, 56)
        Me.TxtNIFRepresen.Name = "TxtNIFRepresen"
        Me.TxtNIFRepresen.Size = New System.Drawing.Size(144, 21)
        Me.TxtNIFRepresen.TabIndex = 12
        '
        'LblNIFRepren
        '
        Me.LblNIFRepren.Location = New System.Drawing.Point(336, 56)
        Me.LblNIFRepren.Name = "LblNIFRepren"
        Me.LblNIFRepren.Size = New System.Drawing.Size(147, 13)
        Me.LblNIFRepren.TabIndex = 14
        Me.LblNIFRepren.Text = "NIF Representante Legal"
        Me.LblNIFRepren.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvPais
        '
        Me.AdvPais.DisabledBackColor = System.Drawing.Color.White
        Me.AdvPais.EntityName = "Pais"
        Me.AdvPais.Location = New System.Drawing.Point(80, 56)
        Me.AdvPais.Name = "AdvPais"
        Me.AdvPais.SecondaryDataFields = "IDPais"
        Me.AdvPais.Size = New System.Drawing.Size(144, 23)
        Me.AdvPais.TabIndex = 9
        '
        'LblPais
        '
        Me.LblPais.Location = New System.Drawing.Point(8, 56)
        Me.LblPais.Name = "LblPais"
        Me.LblPais.Size = New System.Drawing.Size(30, 13)
        Me.LblPais.TabIndex = 13
        Me.LblPais.Text = "País"
        Me.LblPais.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbDocIdent
        '
        CmbDocIdent_DesignTimeLayout.LayoutString = resources.GetString("CmbDocIdent_DesignTimeLayout.LayoutString")
        Me.CmbDocIdent.DesignTimeLayout = CmbDocIdent_DesignTimeLayout
        Me.CmbDocIdent.DisabledBackColor = System.Drawing.Color.White
        Me.CmbDocIdent.DisplayMember = "Text"
        Me.CmbDocIdent.Location = New System.Drawing.Point(496, 24)
        Me.CmbDocIdent.Name = "CmbDocIdent"
        Me.CmbDocIdent.SelectedIndex = -1
        Me.CmbDocIdent.SelectedItem = Nothing
        Me.CmbDocIdent.Size = New System.Drawing.Size(144, 21)
        Me.CmbDocIdent.TabIndex = 11
        Me.CmbDocIdent.ValueMember = "Value"
        '
        'LblDocTipoIdent
        '
        Me.LblDocTipoIdent.Location = New System.Drawing.Point(336, 24)
        Me.LblDocTipoIdent.Name = "LblDocTipoIdent"
        Me.LblDocTipoIdent.Size = New System.Drawing.Size(100, 13)
        Me.LblDocTipoIdent.TabIndex = 10
        Me.LblDocTipoIdent.Text = "Tipo Documento"
        Me.LblDocTipoIdent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvProveedor
        '
        Me.AdvProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.AdvProveedor.EntityName = "Proveedor"
        Me.AdvProveedor.Location = New System.Drawing.Point(80, 24)
        Me.AdvProveedor.Name = "AdvProveedor"
        Me.AdvProveedor.SecondaryDataFields = "IDProveedor"
        Me.AdvProveedor.Size = New System.Drawing.Size(144, 23)
        Me.AdvProveedor.TabIndex = 8
        '
        'LblProveedor
        '
        Me.LblProveedor.Location = New System.Drawing.Point(8, 24)
        Me.LblProveedor.Name = "LblProveedor"
        Me.LblProveedor.Size = New System.Drawing.Size(66, 13)
        Me.LblProveedor.TabIndex = 7
        Me.LblProveedor.Text = "Proveedor"
        Me.LblProveedor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CIFichProveedores
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(752, 502)
        Me.EntityName = ""
        Me.KeyField = "IDProveedor"
        Me.Name = "CIFichProveedores"
        Me.Text = "CIFichProveedores"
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
        CType(Me.CmbDocIdent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

	Friend WithEvents TxtNIFRepresen As Cyrinex.Expertis.Engine.UI.TextBox
	Friend WithEvents LblNIFRepren As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents AdvPais As Cyrinex.Expertis.Engine.UI.AdvSearch
	Friend WithEvents LblPais As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents CmbDocIdent As Cyrinex.Expertis.Engine.UI.ComboBox
	Friend WithEvents LblDocTipoIdent As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents AdvProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
	Friend WithEvents LblProveedor As Cyrinex.Expertis.Engine.UI.Label

End Class
