Option Compare Text
Option Strict Off
Option Explicit On
Partial Class CIFichClientes
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not (components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents LblCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblDocTipoIdent As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblPais As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvPais As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblNIFRepren As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbDocIdent As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents TxtNIFRepresen As Cyrinex.Expertis.Engine.UI.TextBox
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbDocIdent_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIFichClientes))
        Me.LblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblDocTipoIdent = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbDocIdent = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblPais = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvPais = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblNIFRepren = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtNIFRepresen = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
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
        Me.FilterPanel.Controls.Add(Me.AdvCliente)
        Me.FilterPanel.Controls.Add(Me.LblCliente)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 342)
        Me.FilterPanel.Size = New System.Drawing.Size(864, 88)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(864, 342)
        '
        'Grid
        '
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = ""
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDCliente"
        Me.Grid.Size = New System.Drawing.Size(864, 342)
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
        Me.MainPanel.Size = New System.Drawing.Size(864, 430)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(864, 430)
        '
        'LblCliente
        '
        Me.LblCliente.Location = New System.Drawing.Point(8, 24)
        Me.LblCliente.Name = "LblCliente"
        Me.LblCliente.Size = New System.Drawing.Size(47, 13)
        Me.LblCliente.TabIndex = 0
        Me.LblCliente.Text = "Cliente"
        Me.LblCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvCliente
        '
        Me.AdvCliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCliente.EntityName = "Cliente"
        Me.AdvCliente.Location = New System.Drawing.Point(64, 24)
        Me.AdvCliente.Name = "AdvCliente"
        Me.AdvCliente.SecondaryDataFields = "IDCliente"
        Me.AdvCliente.Size = New System.Drawing.Size(144, 23)
        Me.AdvCliente.TabIndex = 0
        '
        'LblDocTipoIdent
        '
        Me.LblDocTipoIdent.Location = New System.Drawing.Point(336, 24)
        Me.LblDocTipoIdent.Name = "LblDocTipoIdent"
        Me.LblDocTipoIdent.Size = New System.Drawing.Size(100, 13)
        Me.LblDocTipoIdent.TabIndex = 2
        Me.LblDocTipoIdent.Text = "Tipo Documento"
        Me.LblDocTipoIdent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.CmbDocIdent.TabIndex = 2
        Me.CmbDocIdent.ValueMember = "Value"
        '
        'LblPais
        '
        Me.LblPais.Location = New System.Drawing.Point(8, 56)
        Me.LblPais.Name = "LblPais"
        Me.LblPais.Size = New System.Drawing.Size(30, 13)
        Me.LblPais.TabIndex = 4
        Me.LblPais.Text = "País"
        Me.LblPais.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvPais
        '
        Me.AdvPais.DisabledBackColor = System.Drawing.Color.White
        Me.AdvPais.EntityName = "Pais"
        Me.AdvPais.Location = New System.Drawing.Point(64, 56)
        Me.AdvPais.Name = "AdvPais"
        Me.AdvPais.SecondaryDataFields = "IDPais"
        Me.AdvPais.Size = New System.Drawing.Size(144, 23)
        Me.AdvPais.TabIndex = 1
        '
        'LblNIFRepren
        '
        Me.LblNIFRepren.Location = New System.Drawing.Point(336, 56)
        Me.LblNIFRepren.Name = "LblNIFRepren"
        Me.LblNIFRepren.Size = New System.Drawing.Size(147, 13)
        Me.LblNIFRepren.TabIndex = 6
        Me.LblNIFRepren.Text = "NIF Representante Legal"
        Me.LblNIFRepren.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtNIFRepresen
        '
        Me.TxtNIFRepresen.DisabledBackColor = System.Drawing.Color.White
        Me.TxtNIFRepresen.Location = New System.Drawing.Point(496, 56)
        Me.TxtNIFRepresen.Name = "TxtNIFRepresen"
        Me.TxtNIFRepresen.Size = New System.Drawing.Size(144, 21)
        Me.TxtNIFRepresen.TabIndex = 3
        '
        'CIFichClientes
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(872, 518)
        Me.EntityName = ""
        Me.KeyField = "IDCliente"
        Me.Name = "CIFichClientes"
        Me.Text = "CIFichClientes"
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

End Class
