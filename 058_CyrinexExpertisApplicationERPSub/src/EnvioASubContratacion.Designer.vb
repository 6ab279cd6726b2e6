Partial Class EnvioASubContratacion
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents fwiOrdenDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiOrdenDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiOrdenHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiOrdenHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiCentro As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiCentro As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiPendiente As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiPendiente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiEnviada As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiEnviada As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiEstadoOF As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiEstadoOF As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lblfwiProveedor As Cyrinex.Expertis.Engine.UI.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim fwiEstadoOF_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim Grid_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        fwiEstadoOF_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EnvioASubContratacion))
        Me.fwiOrdenDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiOrdenDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiOrdenHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiOrdenHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiCentro = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiCentro = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiPendiente = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiPendiente = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiEnviada = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiEnviada = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiEstadoOF = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiEstadoOF = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.fwiEstadoOF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblfwiOrdenDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiOrdenHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiCentro)
        Me.FilterPanel.Controls.Add(Me.lblfwiPendiente)
        Me.FilterPanel.Controls.Add(Me.lblfwiEnviada)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiEstadoOF)
        Me.FilterPanel.Controls.Add(Me.lblfwiArticulo)
        Me.FilterPanel.Controls.Add(Me.lblfwiProveedor)
        Me.FilterPanel.Controls.Add(Me.fwiOrdenDesde)
        Me.FilterPanel.Controls.Add(Me.fwiOrdenHasta)
        Me.FilterPanel.Controls.Add(Me.fwiCentro)
        Me.FilterPanel.Controls.Add(Me.fwiPendiente)
        Me.FilterPanel.Controls.Add(Me.fwiEnviada)
        Me.FilterPanel.Controls.Add(Me.fwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.fwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.fwiEstadoOF)
        Me.FilterPanel.Controls.Add(Me.fwiArticulo)
        Me.FilterPanel.Controls.Add(Me.fwiProveedor)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 309)
        Me.FilterPanel.Size = New System.Drawing.Size(752, 104)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(752, 309)
        '
        'Grid
        '
        Me.Grid.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Engine.UI.CheckField() {New Engine.UI.CheckField("CantidadUd", "Cantidad Prod.", Engine.UI.CheckFieldType.EditBox, "PendienteConFactor"), New Engine.UI.CheckField("Cantidad", "Cantidad", Engine.UI.CheckFieldType.EditBox, "QPendiente")})
        Grid_DesignTimeLayout_Reference_0.Instance = resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance")
        Grid_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {Grid_DesignTimeLayout_Reference_0})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "OrdenRuta"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.ImageList = Me.ImageList1
        Me.Grid.KeyField = "IDOrdenRuta"
        Me.Grid.Size = New System.Drawing.Size(752, 309)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vCtlCIEnvioASubContratacion"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.False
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
        Me.MainPanel.Size = New System.Drawing.Size(752, 413)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(752, 413)
        '
        'fwiOrdenDesde
        '
        Me.fwiOrdenDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiOrdenDesde.EntityName = "OrdenFabricacion"
        Me.fwiOrdenDesde.Location = New System.Drawing.Point(112, 18)
        Me.fwiOrdenDesde.Name = "fwiOrdenDesde"
        Me.fwiOrdenDesde.PrimaryDataFields = "NOrden"
        Me.fwiOrdenDesde.SecondaryDataFields = "NOrden"
        Me.fwiOrdenDesde.Size = New System.Drawing.Size(96, 23)
        Me.fwiOrdenDesde.TabIndex = 0
        Me.fwiOrdenDesde.ViewName = "tbOrdenFabricacion"
        '
        'lblfwiOrdenDesde
        '
        Me.lblfwiOrdenDesde.Location = New System.Drawing.Point(9, 20)
        Me.lblfwiOrdenDesde.Name = "lblfwiOrdenDesde"
        Me.lblfwiOrdenDesde.Size = New System.Drawing.Size(100, 13)
        Me.lblfwiOrdenDesde.TabIndex = 0
        Me.lblfwiOrdenDesde.Tag = "IdRec=9809;"
        Me.lblfwiOrdenDesde.Text = "Nº Orden Desde"
        '
        'fwiOrdenHasta
        '
        Me.fwiOrdenHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiOrdenHasta.EntityName = "OrdenFabricacion"
        Me.fwiOrdenHasta.Location = New System.Drawing.Point(256, 18)
        Me.fwiOrdenHasta.Name = "fwiOrdenHasta"
        Me.fwiOrdenHasta.PrimaryDataFields = "NOrden"
        Me.fwiOrdenHasta.SecondaryDataFields = "NOrden"
        Me.fwiOrdenHasta.Size = New System.Drawing.Size(96, 23)
        Me.fwiOrdenHasta.TabIndex = 1
        Me.fwiOrdenHasta.ViewName = "tbOrdenFabricacion"
        '
        'lblfwiOrdenHasta
        '
        Me.lblfwiOrdenHasta.Location = New System.Drawing.Point(215, 20)
        Me.lblfwiOrdenHasta.Name = "lblfwiOrdenHasta"
        Me.lblfwiOrdenHasta.Size = New System.Drawing.Size(39, 13)
        Me.lblfwiOrdenHasta.TabIndex = 2
        Me.lblfwiOrdenHasta.Tag = "IdRec=4888;"
        Me.lblfwiOrdenHasta.Text = "Hasta"
        '
        'fwiCentro
        '
        Me.fwiCentro.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCentro.EntityName = "Centro"
        Me.fwiCentro.Location = New System.Drawing.Point(440, 72)
        Me.fwiCentro.Name = "fwiCentro"
        Me.fwiCentro.PrimaryDataFields = "IDCentro"
        Me.fwiCentro.SecondaryDataFields = "IDCentro"
        Me.fwiCentro.Size = New System.Drawing.Size(112, 23)
        Me.fwiCentro.TabIndex = 8
        Me.fwiCentro.ViewName = "tbMaestroCentro"
        '
        'lblfwiCentro
        '
        Me.lblfwiCentro.Location = New System.Drawing.Point(370, 74)
        Me.lblfwiCentro.Name = "lblfwiCentro"
        Me.lblfwiCentro.Size = New System.Drawing.Size(46, 13)
        Me.lblfwiCentro.TabIndex = 4
        Me.lblfwiCentro.Tag = "IdRec=4564;"
        Me.lblfwiCentro.Text = "Centro"
        '
        'fwiPendiente
        '
        Me.fwiPendiente.DisabledBackColor = System.Drawing.Color.White
        Me.fwiPendiente.Location = New System.Drawing.Point(648, 18)
        Me.fwiPendiente.Name = "fwiPendiente"
        Me.fwiPendiente.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.fwiPendiente.Size = New System.Drawing.Size(96, 21)
        Me.fwiPendiente.TabIndex = 3
        '
        'lblfwiPendiente
        '
        Me.lblfwiPendiente.Location = New System.Drawing.Point(568, 20)
        Me.lblfwiPendiente.Name = "lblfwiPendiente"
        Me.lblfwiPendiente.Size = New System.Drawing.Size(76, 13)
        Me.lblfwiPendiente.TabIndex = 9
        Me.lblfwiPendiente.Tag = "IdRec=5379;"
        Me.lblfwiPendiente.Text = "Pendiente >"
        '
        'fwiEnviada
        '
        Me.fwiEnviada.DisabledBackColor = System.Drawing.Color.White
        Me.fwiEnviada.Location = New System.Drawing.Point(648, 45)
        Me.fwiEnviada.Name = "fwiEnviada"
        Me.fwiEnviada.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.fwiEnviada.Size = New System.Drawing.Size(96, 21)
        Me.fwiEnviada.TabIndex = 6
        '
        'lblfwiEnviada
        '
        Me.lblfwiEnviada.Location = New System.Drawing.Point(568, 48)
        Me.lblfwiEnviada.Name = "lblfwiEnviada"
        Me.lblfwiEnviada.Size = New System.Drawing.Size(65, 13)
        Me.lblfwiEnviada.TabIndex = 10
        Me.lblfwiEnviada.Tag = "IdRec=9808;"
        Me.lblfwiEnviada.Text = "Enviada >"
        '
        'fwiFechaDesde
        '
        Me.fwiFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaDesde.Location = New System.Drawing.Point(112, 45)
        Me.fwiFechaDesde.Name = "fwiFechaDesde"
        Me.fwiFechaDesde.Size = New System.Drawing.Size(96, 21)
        Me.fwiFechaDesde.TabIndex = 4
        '
        'lblfwiFechaDesde
        '
        Me.lblfwiFechaDesde.Location = New System.Drawing.Point(9, 48)
        Me.lblfwiFechaDesde.Name = "lblfwiFechaDesde"
        Me.lblfwiFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.lblfwiFechaDesde.TabIndex = 11
        Me.lblfwiFechaDesde.Tag = "IdRec=4841;"
        Me.lblfwiFechaDesde.Text = "Fecha Desde"
        '
        'fwiFechaHasta
        '
        Me.fwiFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaHasta.Location = New System.Drawing.Point(256, 45)
        Me.fwiFechaHasta.Name = "fwiFechaHasta"
        Me.fwiFechaHasta.Size = New System.Drawing.Size(96, 21)
        Me.fwiFechaHasta.TabIndex = 5
        '
        'lblfwiFechaHasta
        '
        Me.lblfwiFechaHasta.Location = New System.Drawing.Point(215, 48)
        Me.lblfwiFechaHasta.Name = "lblfwiFechaHasta"
        Me.lblfwiFechaHasta.Size = New System.Drawing.Size(39, 13)
        Me.lblfwiFechaHasta.TabIndex = 12
        Me.lblfwiFechaHasta.Tag = "IdRec=4888;"
        Me.lblfwiFechaHasta.Text = "Hasta"
        '
        'fwiEstadoOF
        '
        fwiEstadoOF_DesignTimeLayout.LayoutString = resources.GetString("fwiEstadoOF_DesignTimeLayout.LayoutString")
        Me.fwiEstadoOF.DesignTimeLayout = fwiEstadoOF_DesignTimeLayout
        Me.fwiEstadoOF.DisabledBackColor = System.Drawing.Color.White
        Me.fwiEstadoOF.Location = New System.Drawing.Point(648, 72)
        Me.fwiEstadoOF.Name = "fwiEstadoOF"
        Me.fwiEstadoOF.SelectedIndex = -1
        Me.fwiEstadoOF.SelectedItem = Nothing
        Me.fwiEstadoOF.Size = New System.Drawing.Size(96, 21)
        Me.fwiEstadoOF.TabIndex = 9
        '
        'lblfwiEstadoOF
        '
        Me.lblfwiEstadoOF.Location = New System.Drawing.Point(568, 74)
        Me.lblfwiEstadoOF.Name = "lblfwiEstadoOF"
        Me.lblfwiEstadoOF.Size = New System.Drawing.Size(64, 13)
        Me.lblfwiEstadoOF.TabIndex = 13
        Me.lblfwiEstadoOF.Tag = "IdRec=9807;"
        Me.lblfwiEstadoOF.Text = "Estado OF"
        '
        'fwiArticulo
        '
        Me.fwiArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.fwiArticulo.EntityName = "Articulo"
        Me.fwiArticulo.Location = New System.Drawing.Point(440, 45)
        Me.fwiArticulo.Name = "fwiArticulo"
        Me.fwiArticulo.PrimaryDataFields = "IDArticulo"
        Me.fwiArticulo.SecondaryDataFields = "IDArticulo"
        Me.fwiArticulo.Size = New System.Drawing.Size(112, 23)
        Me.fwiArticulo.TabIndex = 7
        Me.fwiArticulo.ViewName = "tbMaestroArticulo"
        '
        'lblfwiArticulo
        '
        Me.lblfwiArticulo.Location = New System.Drawing.Point(370, 48)
        Me.lblfwiArticulo.Name = "lblfwiArticulo"
        Me.lblfwiArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblfwiArticulo.TabIndex = 14
        Me.lblfwiArticulo.Tag = "IdRec=4377;"
        Me.lblfwiArticulo.Text = "Artículo"
        '
        'fwiProveedor
        '
        Me.fwiProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.fwiProveedor.EntityName = "CentroProveedor"
        Me.fwiProveedor.Location = New System.Drawing.Point(440, 18)
        Me.fwiProveedor.Name = "fwiProveedor"
        Me.fwiProveedor.PrimaryDataFields = "IDProveedor"
        Me.fwiProveedor.SecondaryDataFields = "IDProveedor"
        Me.fwiProveedor.Size = New System.Drawing.Size(112, 23)
        Me.fwiProveedor.TabIndex = 2
        Me.fwiProveedor.ViewName = "tbCentroProveedor"
        '
        'lblfwiProveedor
        '
        Me.lblfwiProveedor.Location = New System.Drawing.Point(370, 20)
        Me.lblfwiProveedor.Name = "lblfwiProveedor"
        Me.lblfwiProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblfwiProveedor.TabIndex = 16
        Me.lblfwiProveedor.Tag = "IdRec=4352;"
        Me.lblfwiProveedor.Text = "Proveedor"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "gears_run.ico")
        Me.ImageList1.Images.SetKeyName(1, "branch_element.ico")
        '
        'EnvioASubContratacion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Engine.UI.CheckField() {New Engine.UI.CheckField("CantidadUd", "Cantidad Prod.", Engine.UI.CheckFieldType.EditBox, "PendienteConFactor"), New Engine.UI.CheckField("Cantidad", "Cantidad", Engine.UI.CheckFieldType.EditBox, "QPendiente")})
        Me.ClientSize = New System.Drawing.Size(760, 501)
        Me.EntityName = "OrdenRuta"
        Me.KeyField = "IDOrdenRuta"
        Me.Name = "EnvioASubContratacion"
        Me.UseCheck = True
        Me.ViewName = "vCtlCIEnvioASubContratacion"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.fwiEstadoOF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
