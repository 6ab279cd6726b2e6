Imports Cyrinex.Expertis.Engine.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIConsultaVacaciones
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIConsultaVacaciones))
        Me.advClienteProv = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblClienteProv = New Cyrinex.Expertis.Engine.UI.Label
        Me.advPoblacion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.txtPoblacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.advIDPais = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDProvincia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCodPostal = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPoblacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblProvincia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDPais = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.advIDProvincia)
        Me.FilterPanel.Controls.Add(Me.lblIDPais)
        Me.FilterPanel.Controls.Add(Me.advIDPais)
        Me.FilterPanel.Controls.Add(Me.txtPoblacion)
        Me.FilterPanel.Controls.Add(Me.lblProvincia)
        Me.FilterPanel.Controls.Add(Me.lblPoblacion)
        Me.FilterPanel.Controls.Add(Me.lblCodPostal)
        Me.FilterPanel.Controls.Add(Me.advPoblacion)
        Me.FilterPanel.Controls.Add(Me.lblClienteProv)
        Me.FilterPanel.Controls.Add(Me.advClienteProv)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 310)
        Me.FilterPanel.Size = New System.Drawing.Size(728, 90)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(728, 310)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "Cliente"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.PrimaryDataFields = "IDCliente"
        Me.Grid.SecondaryDataFields = "IDCliente"
        Me.Grid.Size = New System.Drawing.Size(728, 310)
        Me.Grid.ViewName = "vCIClientesVacaciones"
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
        Me.MainPanel.Size = New System.Drawing.Size(728, 400)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(728, 400)
        '
        'advClienteProv
        '
        Me.advClienteProv.DisabledBackColor = System.Drawing.Color.White
        Me.advClienteProv.Location = New System.Drawing.Point(82, 26)
        Me.advClienteProv.Name = "advClienteProv"
        Me.advClienteProv.Size = New System.Drawing.Size(100, 23)
        Me.advClienteProv.TabIndex = 1
        '
        'lblClienteProv
        '
        Me.lblClienteProv.Location = New System.Drawing.Point(8, 31)
        Me.lblClienteProv.Name = "lblClienteProv"
        Me.lblClienteProv.Size = New System.Drawing.Size(47, 13)
        Me.lblClienteProv.TabIndex = 0
        Me.lblClienteProv.Text = "Cliente"
        '
        'advPoblacion
        '
        Me.advPoblacion.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescPoblacion", Me.txtPoblacion), New Cyrinex.Expertis.Engine.UI.ASSelectedField("IDPais", Me.advIDPais)})
        Me.advPoblacion.DisabledBackColor = System.Drawing.Color.White
        Me.advPoblacion.EntityName = "Poblacion"
        Me.advPoblacion.Location = New System.Drawing.Point(546, 26)
        Me.advPoblacion.Name = "advPoblacion"
        Me.advPoblacion.SecondaryDataFields = "CodPostal"
        Me.advPoblacion.Size = New System.Drawing.Size(100, 23)
        Me.advPoblacion.TabIndex = 7
        '
        'txtPoblacion
        '
        Me.txtPoblacion.DisabledBackColor = System.Drawing.Color.White
        Me.txtPoblacion.Location = New System.Drawing.Point(546, 56)
        Me.txtPoblacion.Name = "txtPoblacion"
        Me.txtPoblacion.Size = New System.Drawing.Size(100, 21)
        Me.txtPoblacion.TabIndex = 9
        '
        'advIDPais
        '
        Me.advIDPais.DisabledBackColor = System.Drawing.Color.White
        Me.advIDPais.EntityName = "Pais"
        Me.advIDPais.Location = New System.Drawing.Point(303, 26)
        Me.advIDPais.Name = "advIDPais"
        Me.advIDPais.SecondaryDataFields = "IDPais"
        Me.advIDPais.Size = New System.Drawing.Size(100, 23)
        Me.advIDPais.TabIndex = 3
        '
        'advIDProvincia
        '
        Me.advIDProvincia.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("IDPais", Me.advIDPais)})
        Me.advIDProvincia.DisabledBackColor = System.Drawing.Color.White
        Me.advIDProvincia.DisplayField = "DescProvincia"
        Me.advIDProvincia.EntityName = "Provincia"
        Me.advIDProvincia.Location = New System.Drawing.Point(303, 55)
        Me.advIDProvincia.Name = "advIDProvincia"
        Me.advIDProvincia.SecondaryDataFields = "IDProvincia"
        Me.advIDProvincia.Size = New System.Drawing.Size(100, 23)
        Me.advIDProvincia.TabIndex = 5
        '
        'lblCodPostal
        '
        Me.lblCodPostal.Location = New System.Drawing.Point(455, 31)
        Me.lblCodPostal.Name = "lblCodPostal"
        Me.lblCodPostal.Size = New System.Drawing.Size(85, 13)
        Me.lblCodPostal.TabIndex = 6
        Me.lblCodPostal.Text = "Código Postal"
        '
        'lblPoblacion
        '
        Me.lblPoblacion.Location = New System.Drawing.Point(455, 60)
        Me.lblPoblacion.Name = "lblPoblacion"
        Me.lblPoblacion.Size = New System.Drawing.Size(61, 13)
        Me.lblPoblacion.TabIndex = 8
        Me.lblPoblacion.Text = "Población"
        '
        'lblProvincia
        '
        Me.lblProvincia.Location = New System.Drawing.Point(236, 60)
        Me.lblProvincia.Name = "lblProvincia"
        Me.lblProvincia.Size = New System.Drawing.Size(59, 13)
        Me.lblProvincia.TabIndex = 4
        Me.lblProvincia.Text = "Provincia"
        '
        'lblIDPais
        '
        Me.lblIDPais.Location = New System.Drawing.Point(236, 31)
        Me.lblIDPais.Name = "lblIDPais"
        Me.lblIDPais.Size = New System.Drawing.Size(30, 13)
        Me.lblIDPais.TabIndex = 2
        Me.lblIDPais.Text = "Pais"
        '
        'CIConsultaVacaciones
        '
        Me.AllowUpdate = True
        Me.ClientSize = New System.Drawing.Size(736, 488)
        Me.EntityName = "Cliente"
        Me.Name = "CIConsultaVacaciones"
        Me.ViewName = "vCIClientesVacaciones"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents advClienteProv As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advPoblacion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblClienteProv As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblProvincia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblPoblacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCodPostal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPoblacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblIDPais As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDPais As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDProvincia As Cyrinex.Expertis.Engine.UI.AdvSearch
End Class
