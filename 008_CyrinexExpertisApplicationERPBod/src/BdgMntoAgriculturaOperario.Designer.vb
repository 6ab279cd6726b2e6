Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgMntoAgriculturaOperario
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Public WithEvents lblOperario As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblAsesor As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblCarnePiloto As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblCarneFumig As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblCarneCualif As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblCarneBasico As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtNumInscripcionROPO As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblNumInscripcionROPO As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboCarnePiloto As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cboCarneFumig As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cboAsesor As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cboCarneCualif As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cboCarneBasico As Cyrinex.Expertis.Engine.UI.ComboBox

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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboCarneBasico_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboCarneCualif_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboCarneFumig_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboAsesor_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboCarnePiloto_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgMntoAgriculturaOperario))
        Me.AdvIDOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNumInscripcionROPO = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtNumInscripcionROPO = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblCarneBasico = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCarneCualif = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCarneFumig = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCarnePiloto = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAsesor = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboCarneBasico = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cboCarneCualif = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cboAsesor = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cboCarneFumig = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cboCarnePiloto = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cboCarneBasico, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCarneCualif, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboAsesor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCarneFumig, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCarnePiloto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.cboCarnePiloto)
        Me.FilterPanel.Controls.Add(Me.cboCarneFumig)
        Me.FilterPanel.Controls.Add(Me.cboAsesor)
        Me.FilterPanel.Controls.Add(Me.cboCarneCualif)
        Me.FilterPanel.Controls.Add(Me.cboCarneBasico)
        Me.FilterPanel.Controls.Add(Me.lblAsesor)
        Me.FilterPanel.Controls.Add(Me.lblCarnePiloto)
        Me.FilterPanel.Controls.Add(Me.lblCarneFumig)
        Me.FilterPanel.Controls.Add(Me.lblCarneCualif)
        Me.FilterPanel.Controls.Add(Me.lblCarneBasico)
        Me.FilterPanel.Controls.Add(Me.txtNumInscripcionROPO)
        Me.FilterPanel.Controls.Add(Me.lblNumInscripcionROPO)
        Me.FilterPanel.Controls.Add(Me.lblOperario)
        Me.FilterPanel.Controls.Add(Me.AdvIDOperario)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 448)
        Me.FilterPanel.Size = New System.Drawing.Size(882, 91)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(882, 448)
        '
        'Grid
        '
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "Operario"
        Me.Grid.KeyField = "IDOperario"
        Me.Grid.Size = New System.Drawing.Size(882, 448)
        Me.Grid.ViewName = "frmBdgAgriculturaOperario"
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
        Me.MainPanel.Size = New System.Drawing.Size(882, 539)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(882, 539)
        '
        'AdvIDOperario
        '
        Me.AdvIDOperario.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDOperario.EntityName = "Operario"
        Me.AdvIDOperario.Location = New System.Drawing.Point(146, 24)
        Me.AdvIDOperario.Name = "AdvIDOperario"
        Me.AdvIDOperario.SecondaryDataFields = "IDOperario"
        Me.AdvIDOperario.Size = New System.Drawing.Size(108, 23)
        Me.AdvIDOperario.TabIndex = 0
        '
        'lblOperario
        '
        Me.lblOperario.Location = New System.Drawing.Point(19, 29)
        Me.lblOperario.Name = "lblOperario"
        Me.lblOperario.Size = New System.Drawing.Size(57, 13)
        Me.lblOperario.TabIndex = 1
        Me.lblOperario.Text = "Operario"
        '
        'lblNumInscripcionROPO
        '
        Me.lblNumInscripcionROPO.Location = New System.Drawing.Point(19, 59)
        Me.lblNumInscripcionROPO.Name = "lblNumInscripcionROPO"
        Me.lblNumInscripcionROPO.Size = New System.Drawing.Size(124, 13)
        Me.lblNumInscripcionROPO.TabIndex = 2
        Me.lblNumInscripcionROPO.Text = "Nº Inscripción ROPO"
        '
        'txtNumInscripcionROPO
        '
        Me.txtNumInscripcionROPO.DisabledBackColor = System.Drawing.Color.White
        Me.txtNumInscripcionROPO.Location = New System.Drawing.Point(146, 55)
        Me.txtNumInscripcionROPO.Name = "txtNumInscripcionROPO"
        Me.txtNumInscripcionROPO.Size = New System.Drawing.Size(108, 21)
        Me.txtNumInscripcionROPO.TabIndex = 1
        '
        'lblCarneBasico
        '
        Me.lblCarneBasico.Location = New System.Drawing.Point(304, 28)
        Me.lblCarneBasico.Name = "lblCarneBasico"
        Me.lblCarneBasico.Size = New System.Drawing.Size(83, 13)
        Me.lblCarneBasico.TabIndex = 4
        Me.lblCarneBasico.Text = "Carné Básico"
        '
        'lblCarneCualif
        '
        Me.lblCarneCualif.Location = New System.Drawing.Point(304, 59)
        Me.lblCarneCualif.Name = "lblCarneCualif"
        Me.lblCarneCualif.Size = New System.Drawing.Size(82, 13)
        Me.lblCarneCualif.TabIndex = 5
        Me.lblCarneCualif.Text = "Carné Cualif."
        '
        'lblCarneFumig
        '
        Me.lblCarneFumig.Location = New System.Drawing.Point(512, 28)
        Me.lblCarneFumig.Name = "lblCarneFumig"
        Me.lblCarneFumig.Size = New System.Drawing.Size(84, 13)
        Me.lblCarneFumig.TabIndex = 6
        Me.lblCarneFumig.Text = "Carné Fumig."
        '
        'lblCarnePiloto
        '
        Me.lblCarnePiloto.Location = New System.Drawing.Point(512, 59)
        Me.lblCarnePiloto.Name = "lblCarnePiloto"
        Me.lblCarnePiloto.Size = New System.Drawing.Size(77, 13)
        Me.lblCarnePiloto.TabIndex = 7
        Me.lblCarnePiloto.Text = "Carné Piloto"
        '
        'lblAsesor
        '
        Me.lblAsesor.Location = New System.Drawing.Point(718, 29)
        Me.lblAsesor.Name = "lblAsesor"
        Me.lblAsesor.Size = New System.Drawing.Size(46, 13)
        Me.lblAsesor.TabIndex = 8
        Me.lblAsesor.Text = "Asesor"
        '
        'cboCarneBasico
        '
        cboCarneBasico_DesignTimeLayout.LayoutString = resources.GetString("cboCarneBasico_DesignTimeLayout.LayoutString")
        Me.cboCarneBasico.DesignTimeLayout = cboCarneBasico_DesignTimeLayout
        Me.cboCarneBasico.DisabledBackColor = System.Drawing.Color.White
        Me.cboCarneBasico.Location = New System.Drawing.Point(389, 24)
        Me.cboCarneBasico.Name = "cboCarneBasico"
        Me.cboCarneBasico.SelectedIndex = -1
        Me.cboCarneBasico.SelectedItem = Nothing
        Me.cboCarneBasico.Size = New System.Drawing.Size(100, 21)
        Me.cboCarneBasico.TabIndex = 2
        '
        'cboCarneCualif
        '
        cboCarneCualif_DesignTimeLayout.LayoutString = resources.GetString("cboCarneCualif_DesignTimeLayout.LayoutString")
        Me.cboCarneCualif.DesignTimeLayout = cboCarneCualif_DesignTimeLayout
        Me.cboCarneCualif.DisabledBackColor = System.Drawing.Color.White
        Me.cboCarneCualif.Location = New System.Drawing.Point(389, 55)
        Me.cboCarneCualif.Name = "cboCarneCualif"
        Me.cboCarneCualif.SelectedIndex = -1
        Me.cboCarneCualif.SelectedItem = Nothing
        Me.cboCarneCualif.Size = New System.Drawing.Size(100, 21)
        Me.cboCarneCualif.TabIndex = 3
        '
        'cboAsesor
        '
        cboAsesor_DesignTimeLayout.LayoutString = resources.GetString("cboAsesor_DesignTimeLayout.LayoutString")
        Me.cboAsesor.DesignTimeLayout = cboAsesor_DesignTimeLayout
        Me.cboAsesor.DisabledBackColor = System.Drawing.Color.White
        Me.cboAsesor.Location = New System.Drawing.Point(770, 24)
        Me.cboAsesor.Name = "cboAsesor"
        Me.cboAsesor.SelectedIndex = -1
        Me.cboAsesor.SelectedItem = Nothing
        Me.cboAsesor.Size = New System.Drawing.Size(100, 21)
        Me.cboAsesor.TabIndex = 6
        '
        'cboCarneFumig
        '
        cboCarneFumig_DesignTimeLayout.LayoutString = resources.GetString("cboCarneFumig_DesignTimeLayout.LayoutString")
        Me.cboCarneFumig.DesignTimeLayout = cboCarneFumig_DesignTimeLayout
        Me.cboCarneFumig.DisabledBackColor = System.Drawing.Color.White
        Me.cboCarneFumig.Location = New System.Drawing.Point(595, 24)
        Me.cboCarneFumig.Name = "cboCarneFumig"
        Me.cboCarneFumig.SelectedIndex = -1
        Me.cboCarneFumig.SelectedItem = Nothing
        Me.cboCarneFumig.Size = New System.Drawing.Size(100, 21)
        Me.cboCarneFumig.TabIndex = 4
        '
        'cboCarnePiloto
        '
        cboCarnePiloto_DesignTimeLayout.LayoutString = resources.GetString("cboCarnePiloto_DesignTimeLayout.LayoutString")
        Me.cboCarnePiloto.DesignTimeLayout = cboCarnePiloto_DesignTimeLayout
        Me.cboCarnePiloto.DisabledBackColor = System.Drawing.Color.White
        Me.cboCarnePiloto.Location = New System.Drawing.Point(595, 55)
        Me.cboCarnePiloto.Name = "cboCarnePiloto"
        Me.cboCarnePiloto.SelectedIndex = -1
        Me.cboCarnePiloto.SelectedItem = Nothing
        Me.cboCarnePiloto.Size = New System.Drawing.Size(100, 21)
        Me.cboCarnePiloto.TabIndex = 5
        '
        'BdgMntoAgriculturaOperario
        '
        Me.AllowUpdate = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(890, 627)
        Me.EntityName = "Operario"
        Me.KeyField = "IDOperario"
        Me.Name = "BdgMntoAgriculturaOperario"
        Me.Text = "Mantenimiento de Datos de Agricultura  de Operario"
        Me.ViewName = "frmBdgAgriculturaOperario"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cboCarneBasico, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCarneCualif, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAsesor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCarneFumig, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCarnePiloto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
