<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgCIParteVinoOT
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
        Dim CmbTipoOperacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCIParteVinoOT))
        Me.Label15 = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.clbFechadesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvHora = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvCategoria = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Label14 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label12 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label11 = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbTipoOperacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.TxtNOperacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.CmbTipoOperacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.TxtNOperacion)
        Me.FilterPanel.Controls.Add(Me.CmbTipoOperacion)
        Me.FilterPanel.Controls.Add(Me.AdvHora)
        Me.FilterPanel.Controls.Add(Me.AdvCategoria)
        Me.FilterPanel.Controls.Add(Me.AdvOperario)
        Me.FilterPanel.Controls.Add(Me.Label14)
        Me.FilterPanel.Controls.Add(Me.Label12)
        Me.FilterPanel.Controls.Add(Me.Label11)
        Me.FilterPanel.Controls.Add(Me.Label15)
        Me.FilterPanel.Controls.Add(Me.clbFechaHasta)
        Me.FilterPanel.Controls.Add(Me.clbFechadesde)
        Me.FilterPanel.Controls.Add(Me.Label3)
        Me.FilterPanel.Controls.Add(Me.Label2)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 230)
        Me.FilterPanel.Size = New System.Drawing.Size(624, 117)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(624, 230)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.Size = New System.Drawing.Size(624, 230)
        Me.Grid.ViewName = "vBdgCIParteVinoOT"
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
        Me.MainPanel.Size = New System.Drawing.Size(624, 347)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(624, 347)
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(241, 87)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(12, 13)
        Me.Label15.TabIndex = 25
        Me.Label15.Text = "-"
        '
        'clbFechaHasta
        '
        Me.clbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaHasta.Location = New System.Drawing.Point(259, 84)
        Me.clbFechaHasta.Name = "clbFechaHasta"
        Me.clbFechaHasta.Size = New System.Drawing.Size(114, 21)
        Me.clbFechaHasta.TabIndex = 3
        '
        'clbFechadesde
        '
        Me.clbFechadesde.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechadesde.Location = New System.Drawing.Point(121, 84)
        Me.clbFechadesde.Name = "clbFechadesde"
        Me.clbFechadesde.Size = New System.Drawing.Size(114, 21)
        Me.clbFechadesde.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(17, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 13)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Tipo Operacion"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(17, 87)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 13)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "F. Operacion"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(17, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 13)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "NOperacion"
        '
        'AdvHora
        '
        Me.AdvHora.DisabledBackColor = System.Drawing.Color.White
        Me.AdvHora.EntityName = "Hora"
        Me.AdvHora.Location = New System.Drawing.Point(462, 87)
        Me.AdvHora.Name = "AdvHora"
        Me.AdvHora.SecondaryDataFields = "IDHora"
        Me.AdvHora.Size = New System.Drawing.Size(152, 23)
        Me.AdvHora.TabIndex = 6
        '
        'AdvCategoria
        '
        Me.AdvCategoria.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCategoria.EntityName = "Categoria"
        Me.AdvCategoria.Location = New System.Drawing.Point(462, 57)
        Me.AdvCategoria.Name = "AdvCategoria"
        Me.AdvCategoria.SecondaryDataFields = "IDCategoria"
        Me.AdvCategoria.Size = New System.Drawing.Size(152, 23)
        Me.AdvCategoria.TabIndex = 5
        '
        'AdvOperario
        '
        Me.AdvOperario.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOperario.EntityName = "Operario"
        Me.AdvOperario.Location = New System.Drawing.Point(462, 25)
        Me.AdvOperario.Name = "AdvOperario"
        Me.AdvOperario.SecondaryDataFields = "IDOperario"
        Me.AdvOperario.Size = New System.Drawing.Size(152, 23)
        Me.AdvOperario.TabIndex = 4
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(390, 92)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(34, 13)
        Me.Label14.TabIndex = 45
        Me.Label14.Text = "Hora"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(390, 60)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(63, 13)
        Me.Label12.TabIndex = 43
        Me.Label12.Text = "Categoria"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(390, 28)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(57, 13)
        Me.Label11.TabIndex = 42
        Me.Label11.Text = "Operario"
        '
        'CmbTipoOperacion
        '
        CmbTipoOperacion_DesignTimeLayout.LayoutString = resources.GetString("CmbTipoOperacion_DesignTimeLayout.LayoutString")
        Me.CmbTipoOperacion.DesignTimeLayout = CmbTipoOperacion_DesignTimeLayout
        Me.CmbTipoOperacion.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTipoOperacion.DisplayMember = "DescTipo"
        Me.CmbTipoOperacion.Location = New System.Drawing.Point(121, 53)
        Me.CmbTipoOperacion.Name = "CmbTipoOperacion"
        Me.CmbTipoOperacion.SelectedIndex = -1
        Me.CmbTipoOperacion.SelectedItem = Nothing
        Me.CmbTipoOperacion.Size = New System.Drawing.Size(152, 21)
        Me.CmbTipoOperacion.TabIndex = 1
        Me.CmbTipoOperacion.ValueMember = "IDTipo"
        '
        'TxtNOperacion
        '
        Me.TxtNOperacion.DisabledBackColor = System.Drawing.Color.White
        Me.TxtNOperacion.Location = New System.Drawing.Point(121, 24)
        Me.TxtNOperacion.Name = "TxtNOperacion"
        Me.TxtNOperacion.Size = New System.Drawing.Size(152, 21)
        Me.TxtNOperacion.TabIndex = 0
        '
        'BdgCIParteVinoOT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(632, 435)
        Me.Name = "BdgCIParteVinoOT"
        Me.ViewName = "vBdgCIParteVinoOT"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.CmbTipoOperacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label15 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents clbFechadesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvHora As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvCategoria As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label14 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label12 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label11 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtNOperacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents CmbTipoOperacion As Cyrinex.Expertis.Engine.UI.ComboBox
End Class
