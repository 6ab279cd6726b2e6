<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgCITrabajosOperario
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblNObra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblNObra1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advNObraD As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advNObraH As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFechaInicioD As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaFinD As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaInicioD As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents clbFechaFinD As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblTrabajoDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTrabajoHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advTrabajoDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvTrabajoHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblTipoTrabajo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTipoObra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvTipoTrabajo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvTipoObra As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents clbFechaInicioH As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents clbFechaFinH As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxEstadoDis As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cmbInversion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblInversion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim Grid_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim cbxEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cbxEstadoDis_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cmbInversion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCITrabajosOperario))
        Me.lblNObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.advNObraD = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblNObra1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.advNObraH = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFechaInicioD = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaInicioD = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaFinD = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaFinD = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTrabajoDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTrabajoHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.advTrabajoDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvTrabajoHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblTipoTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipoObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvTipoTrabajo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvTipoObra = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.clbFechaInicioH = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.clbFechaFinH = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxEstadoDis = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbInversion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblInversion = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxEstadoDis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbInversion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.cmbInversion)
        Me.FilterPanel.Controls.Add(Me.lblInversion)
        Me.FilterPanel.Controls.Add(Me.cbxEstadoDis)
        Me.FilterPanel.Controls.Add(Me.Label3)
        Me.FilterPanel.Controls.Add(Me.Label2)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.clbFechaInicioH)
        Me.FilterPanel.Controls.Add(Me.clbFechaFinH)
        Me.FilterPanel.Controls.Add(Me.AdvTipoObra)
        Me.FilterPanel.Controls.Add(Me.AdvTipoTrabajo)
        Me.FilterPanel.Controls.Add(Me.lblTipoObra)
        Me.FilterPanel.Controls.Add(Me.lblTipoTrabajo)
        Me.FilterPanel.Controls.Add(Me.AdvTrabajoHasta)
        Me.FilterPanel.Controls.Add(Me.advTrabajoDesde)
        Me.FilterPanel.Controls.Add(Me.lblTrabajoHasta)
        Me.FilterPanel.Controls.Add(Me.lblTrabajoDesde)
        Me.FilterPanel.Controls.Add(Me.cbxEstado)
        Me.FilterPanel.Controls.Add(Me.lblEstado)
        Me.FilterPanel.Controls.Add(Me.lblNObra)
        Me.FilterPanel.Controls.Add(Me.advNObraD)
        Me.FilterPanel.Controls.Add(Me.lblNObra1)
        Me.FilterPanel.Controls.Add(Me.advNObraH)
        Me.FilterPanel.Controls.Add(Me.lblFechaInicioD)
        Me.FilterPanel.Controls.Add(Me.clbFechaInicioD)
        Me.FilterPanel.Controls.Add(Me.lblFechaFinD)
        Me.FilterPanel.Controls.Add(Me.clbFechaFinD)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 202)
        Me.FilterPanel.Size = New System.Drawing.Size(748, 128)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(748, 202)
        '
        'Grid
        '
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Grid_DesignTimeLayout_Reference_0.Instance = resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance")
        Grid_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {Grid_DesignTimeLayout_Reference_0})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "ObraTrabajo"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IdTrabajo"
        Me.Grid.PrimaryDataFields = "IDTrabajo"
        Me.Grid.SecondaryDataFields = "IDTrabajo"
        Me.Grid.Size = New System.Drawing.Size(748, 202)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "frmBdgCITrabajosFincas"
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
        Me.Toolbar.Size = New System.Drawing.Size(391, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(748, 330)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(748, 330)
        '
        'lblNObra
        '
        Me.lblNObra.Location = New System.Drawing.Point(8, 26)
        Me.lblNObra.Name = "lblNObra"
        Me.lblNObra.Size = New System.Drawing.Size(75, 13)
        Me.lblNObra.TabIndex = 0
        Me.lblNObra.Text = "Obra Desde"
        '
        'advNObraD
        '
        Me.advNObraD.DisabledBackColor = System.Drawing.Color.White
        Me.advNObraD.DisplayField = "NObra"
        Me.advNObraD.EntityName = "ObraCabecera"
        Me.advNObraD.Location = New System.Drawing.Point(104, 25)
        Me.advNObraD.Name = "advNObraD"
        Me.advNObraD.SecondaryDataFields = "IDObra"
        Me.advNObraD.Size = New System.Drawing.Size(104, 23)
        Me.advNObraD.TabIndex = 0
        '
        'lblNObra1
        '
        Me.lblNObra1.Location = New System.Drawing.Point(8, 51)
        Me.lblNObra1.Name = "lblNObra1"
        Me.lblNObra1.Size = New System.Drawing.Size(71, 13)
        Me.lblNObra1.TabIndex = 2
        Me.lblNObra1.Text = "Obra Hasta"
        '
        'advNObraH
        '
        Me.advNObraH.DisabledBackColor = System.Drawing.Color.White
        Me.advNObraH.DisplayField = "NObra"
        Me.advNObraH.EntityName = "ObraCabecera"
        Me.advNObraH.Location = New System.Drawing.Point(104, 49)
        Me.advNObraH.Name = "advNObraH"
        Me.advNObraH.SecondaryDataFields = "IDObra"
        Me.advNObraH.Size = New System.Drawing.Size(104, 23)
        Me.advNObraH.TabIndex = 1
        '
        'lblFechaInicioD
        '
        Me.lblFechaInicioD.Location = New System.Drawing.Point(215, 76)
        Me.lblFechaInicioD.Name = "lblFechaInicioD"
        Me.lblFechaInicioD.Size = New System.Drawing.Size(90, 13)
        Me.lblFechaInicioD.TabIndex = 12
        Me.lblFechaInicioD.Text = "F. Inicio Desde"
        '
        'clbFechaInicioD
        '
        Me.clbFechaInicioD.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaInicioD.Location = New System.Drawing.Point(311, 73)
        Me.clbFechaInicioD.Name = "clbFechaInicioD"
        Me.clbFechaInicioD.Size = New System.Drawing.Size(96, 21)
        Me.clbFechaInicioD.TabIndex = 8
        '
        'lblFechaFinD
        '
        Me.lblFechaFinD.Location = New System.Drawing.Point(215, 100)
        Me.lblFechaFinD.Name = "lblFechaFinD"
        Me.lblFechaFinD.Size = New System.Drawing.Size(75, 13)
        Me.lblFechaFinD.TabIndex = 16
        Me.lblFechaFinD.Text = "F. Fin Desde"
        '
        'clbFechaFinD
        '
        Me.clbFechaFinD.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaFinD.Location = New System.Drawing.Point(311, 97)
        Me.clbFechaFinD.Name = "clbFechaFinD"
        Me.clbFechaFinD.Size = New System.Drawing.Size(96, 21)
        Me.clbFechaFinD.TabIndex = 10
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(417, 29)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblEstado.TabIndex = 20
        Me.lblEstado.Text = "Estado"
        '
        'cbxEstado
        '
        cbxEstado_DesignTimeLayout.LayoutString = resources.GetString("cbxEstado_DesignTimeLayout.LayoutString")
        Me.cbxEstado.DesignTimeLayout = cbxEstado_DesignTimeLayout
        Me.cbxEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEstado.DisplayMember = "Value"
        Me.cbxEstado.Location = New System.Drawing.Point(489, 25)
        Me.cbxEstado.Name = "cbxEstado"
        Me.cbxEstado.PrimaryDataFields = "Estado"
        Me.cbxEstado.SecondaryDataFields = "Value"
        Me.cbxEstado.SelectedIndex = -1
        Me.cbxEstado.SelectedItem = Nothing
        Me.cbxEstado.Size = New System.Drawing.Size(96, 21)
        Me.cbxEstado.TabIndex = 6
        '
        'lblTrabajoDesde
        '
        Me.lblTrabajoDesde.Location = New System.Drawing.Point(8, 76)
        Me.lblTrabajoDesde.Name = "lblTrabajoDesde"
        Me.lblTrabajoDesde.Size = New System.Drawing.Size(90, 13)
        Me.lblTrabajoDesde.TabIndex = 223
        Me.lblTrabajoDesde.Text = "Trabajo Desde"
        '
        'lblTrabajoHasta
        '
        Me.lblTrabajoHasta.Location = New System.Drawing.Point(8, 100)
        Me.lblTrabajoHasta.Name = "lblTrabajoHasta"
        Me.lblTrabajoHasta.Size = New System.Drawing.Size(86, 13)
        Me.lblTrabajoHasta.TabIndex = 224
        Me.lblTrabajoHasta.Text = "Trabajo Hasta"
        '
        'advTrabajoDesde
        '
        Me.advTrabajoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.advTrabajoDesde.DisplayField = "CodTrabajo"
        Me.advTrabajoDesde.EntityName = "ObraTrabajo"
        Me.advTrabajoDesde.Location = New System.Drawing.Point(104, 73)
        Me.advTrabajoDesde.Name = "advTrabajoDesde"
        Me.advTrabajoDesde.SecondaryDataFields = "IdTrabajo"
        Me.advTrabajoDesde.Size = New System.Drawing.Size(104, 23)
        Me.advTrabajoDesde.TabIndex = 2
        '
        'AdvTrabajoHasta
        '
        Me.AdvTrabajoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTrabajoHasta.DisplayField = "CodTrabajo"
        Me.AdvTrabajoHasta.EntityName = "ObraTrabajo"
        Me.AdvTrabajoHasta.Location = New System.Drawing.Point(104, 97)
        Me.AdvTrabajoHasta.Name = "AdvTrabajoHasta"
        Me.AdvTrabajoHasta.SecondaryDataFields = "IdTrabajo"
        Me.AdvTrabajoHasta.Size = New System.Drawing.Size(104, 23)
        Me.AdvTrabajoHasta.TabIndex = 3
        '
        'lblTipoTrabajo
        '
        Me.lblTipoTrabajo.Location = New System.Drawing.Point(215, 51)
        Me.lblTipoTrabajo.Name = "lblTipoTrabajo"
        Me.lblTipoTrabajo.Size = New System.Drawing.Size(78, 13)
        Me.lblTipoTrabajo.TabIndex = 227
        Me.lblTipoTrabajo.Text = "Tipo Trabajo"
        '
        'lblTipoObra
        '
        Me.lblTipoObra.Location = New System.Drawing.Point(215, 26)
        Me.lblTipoObra.Name = "lblTipoObra"
        Me.lblTipoObra.Size = New System.Drawing.Size(63, 13)
        Me.lblTipoObra.TabIndex = 228
        Me.lblTipoObra.Text = "Tipo Obra"
        '
        'AdvTipoTrabajo
        '
        Me.AdvTipoTrabajo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipoTrabajo.EntityName = "ObraTipoTrabajo"
        Me.AdvTipoTrabajo.Location = New System.Drawing.Point(311, 49)
        Me.AdvTipoTrabajo.Name = "AdvTipoTrabajo"
        Me.AdvTipoTrabajo.SecondaryDataFields = "IDTipoTrabajo"
        Me.AdvTipoTrabajo.Size = New System.Drawing.Size(96, 23)
        Me.AdvTipoTrabajo.TabIndex = 5
        '
        'AdvTipoObra
        '
        Me.AdvTipoObra.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipoObra.EntityName = "ObraTipo"
        Me.AdvTipoObra.Location = New System.Drawing.Point(311, 24)
        Me.AdvTipoObra.Name = "AdvTipoObra"
        Me.AdvTipoObra.SecondaryDataFields = "IDTipoObra"
        Me.AdvTipoObra.Size = New System.Drawing.Size(96, 23)
        Me.AdvTipoObra.TabIndex = 4
        '
        'clbFechaInicioH
        '
        Me.clbFechaInicioH.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaInicioH.Location = New System.Drawing.Point(489, 72)
        Me.clbFechaInicioH.Name = "clbFechaInicioH"
        Me.clbFechaInicioH.Size = New System.Drawing.Size(96, 21)
        Me.clbFechaInicioH.TabIndex = 9
        '
        'clbFechaFinH
        '
        Me.clbFechaFinH.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaFinH.Location = New System.Drawing.Point(489, 96)
        Me.clbFechaFinH.Name = "clbFechaFinH"
        Me.clbFechaFinH.Size = New System.Drawing.Size(96, 21)
        Me.clbFechaFinH.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(417, 76)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 233
        Me.Label1.Text = "- Hasta"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(417, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 234
        Me.Label2.Text = "- Hasta"
        '
        'cbxEstadoDis
        '
        cbxEstadoDis_DesignTimeLayout.LayoutString = resources.GetString("cbxEstadoDis_DesignTimeLayout.LayoutString")
        Me.cbxEstadoDis.DesignTimeLayout = cbxEstadoDis_DesignTimeLayout
        Me.cbxEstadoDis.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEstadoDis.DisplayMember = "Value"
        Me.cbxEstadoDis.Location = New System.Drawing.Point(489, 48)
        Me.cbxEstadoDis.Name = "cbxEstadoDis"
        Me.cbxEstadoDis.PrimaryDataFields = "Estado"
        Me.cbxEstadoDis.SecondaryDataFields = "Value"
        Me.cbxEstadoDis.SelectedIndex = -1
        Me.cbxEstadoDis.SelectedItem = Nothing
        Me.cbxEstadoDis.Size = New System.Drawing.Size(96, 21)
        Me.cbxEstadoDis.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(417, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 13)
        Me.Label3.TabIndex = 235
        Me.Label3.Text = "Estado <>"
        '
        'cmbInversion
        '
        cmbInversion_DesignTimeLayout.LayoutString = resources.GetString("cmbInversion_DesignTimeLayout.LayoutString")
        Me.cmbInversion.DesignTimeLayout = cmbInversion_DesignTimeLayout
        Me.cmbInversion.DisabledBackColor = System.Drawing.Color.White
        Me.cmbInversion.DisplayMember = "Value"
        Me.cmbInversion.Location = New System.Drawing.Point(649, 25)
        Me.cmbInversion.Name = "cmbInversion"
        Me.cmbInversion.PrimaryDataFields = "Estado"
        Me.cmbInversion.SecondaryDataFields = "Value"
        Me.cmbInversion.SelectedIndex = -1
        Me.cmbInversion.SelectedItem = Nothing
        Me.cmbInversion.Size = New System.Drawing.Size(96, 21)
        Me.cmbInversion.TabIndex = 12
        '
        'lblInversion
        '
        Me.lblInversion.Location = New System.Drawing.Point(590, 29)
        Me.lblInversion.Name = "lblInversion"
        Me.lblInversion.Size = New System.Drawing.Size(61, 13)
        Me.lblInversion.TabIndex = 237
        Me.lblInversion.Text = "Inversión"
        '
        'BdgCITrabajosOperario
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(756, 418)
        Me.EntityName = "ObraTrabajo"
        Me.KeyField = "IdTrabajo"
        Me.Name = "BdgCITrabajosOperario"
        Me.Text = "CITrabajosOperario"
        Me.UseCheck = True
        Me.ViewName = "frmBdgCITrabajosFincas"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxEstadoDis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbInversion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
