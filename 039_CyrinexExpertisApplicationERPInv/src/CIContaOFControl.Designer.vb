<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIContaOFControl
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
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIContaOFControl))
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblOrden = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvOrden = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCentro = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCentro = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblOperacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvOperacion = New Cyrinex.Expertis.Engine.UI.AdvSearch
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
        Me.FilterPanel.Controls.Add(Me.lblOperacion)
        Me.FilterPanel.Controls.Add(Me.AdvOperacion)
        Me.FilterPanel.Controls.Add(Me.lblCentro)
        Me.FilterPanel.Controls.Add(Me.AdvCentro)
        Me.FilterPanel.Controls.Add(Me.lblOrden)
        Me.FilterPanel.Controls.Add(Me.AdvOrden)
        Me.FilterPanel.Controls.Add(Me.lblArticulo)
        Me.FilterPanel.Controls.Add(Me.advArticulo)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 425)
        Me.FilterPanel.Size = New System.Drawing.Size(807, 69)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(807, 425)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "OrdenRuta"
        Me.Grid.KeyField = "IDOrdenRuta"
        Me.Grid.PrimaryDataFields = "IDOrdenRuta"
        Me.Grid.SecondaryDataFields = "IDOrdenRuta"
        Me.Grid.Size = New System.Drawing.Size(807, 425)
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vCTLCIContaOFControl"
        '
        'CheckAll
        '
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'UncheckAll
        '
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(320, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(807, 494)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(807, 494)
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(32, 31)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblArticulo.TabIndex = 110
        Me.lblArticulo.Tag = ""
        Me.lblArticulo.Text = "Artículo"
        '
        'advArticulo
        '
        Me.advArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.advArticulo.EntityName = "Articulo"
        Me.advArticulo.Location = New System.Drawing.Point(87, 26)
        Me.advArticulo.Name = "advArticulo"
        Me.advArticulo.SecondaryDataFields = "IDArticulo"
        Me.advArticulo.Size = New System.Drawing.Size(108, 23)
        Me.advArticulo.TabIndex = 0
        Me.advArticulo.ViewName = "tbMaestroArticulo"
        '
        'lblOrden
        '
        Me.lblOrden.Location = New System.Drawing.Point(225, 31)
        Me.lblOrden.Name = "lblOrden"
        Me.lblOrden.Size = New System.Drawing.Size(42, 13)
        Me.lblOrden.TabIndex = 112
        Me.lblOrden.Tag = ""
        Me.lblOrden.Text = "Orden"
        '
        'AdvOrden
        '
        Me.AdvOrden.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOrden.DisplayField = "NOrden"
        Me.AdvOrden.EntityName = "OrdenFabricacion"
        Me.AdvOrden.Location = New System.Drawing.Point(273, 26)
        Me.AdvOrden.Name = "AdvOrden"
        Me.AdvOrden.SecondaryDataFields = "IDOrden"
        Me.AdvOrden.Size = New System.Drawing.Size(108, 23)
        Me.AdvOrden.TabIndex = 1
        Me.AdvOrden.ViewName = "tbOrdenFabricacion"
        '
        'lblCentro
        '
        Me.lblCentro.Location = New System.Drawing.Point(617, 31)
        Me.lblCentro.Name = "lblCentro"
        Me.lblCentro.Size = New System.Drawing.Size(46, 13)
        Me.lblCentro.TabIndex = 114
        Me.lblCentro.Tag = ""
        Me.lblCentro.Text = "Centro"
        '
        'AdvCentro
        '
        Me.AdvCentro.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCentro.EntityName = "Centro"
        Me.AdvCentro.Location = New System.Drawing.Point(669, 26)
        Me.AdvCentro.Name = "AdvCentro"
        Me.AdvCentro.SecondaryDataFields = "IDCentro"
        Me.AdvCentro.Size = New System.Drawing.Size(108, 23)
        Me.AdvCentro.TabIndex = 3
        Me.AdvCentro.ViewName = "tbMaestroCentro"
        '
        'lblOperacion
        '
        Me.lblOperacion.Location = New System.Drawing.Point(402, 31)
        Me.lblOperacion.Name = "lblOperacion"
        Me.lblOperacion.Size = New System.Drawing.Size(65, 13)
        Me.lblOperacion.TabIndex = 116
        Me.lblOperacion.Tag = ""
        Me.lblOperacion.Text = "Operación"
        '
        'AdvOperacion
        '
        Me.AdvOperacion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOperacion.EntityName = "Operacion"
        Me.AdvOperacion.Location = New System.Drawing.Point(472, 26)
        Me.AdvOperacion.Name = "AdvOperacion"
        Me.AdvOperacion.SecondaryDataFields = "IDOperacion"
        Me.AdvOperacion.Size = New System.Drawing.Size(108, 23)
        Me.AdvOperacion.TabIndex = 2
        Me.AdvOperacion.ViewName = "tbMaestroOperacion"
        '
        'CIContaOFControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(815, 582)
        Me.EntityName = "OrdenRuta"
        Me.KeyField = "IDOrdenRuta"
        Me.Name = "CIContaOFControl"
        Me.Text = "Contabilización de Producto En Curso"
        Me.UseCheck = True
        Me.ViewName = "vCTLCIContaOFControl"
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
    Public WithEvents lblCentro As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvCentro As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblOrden As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvOrden As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents advArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblOperacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvOperacion As Cyrinex.Expertis.Engine.UI.AdvSearch
End Class
