<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIVisitasEmpresa
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblFwiIDCampaña As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblProducto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblSituacionActividad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaMayor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaMenor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblPoblacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblProvincia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCampaña As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTipoActividad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxTipoActividad As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblDescEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDescEmpresa As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtProvincia As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtPoblacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents AdvIDEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIDOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cbxIDCampaña As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cbxIDProducto As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cbxIDSituacionActividad As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cbxFechaMayor As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents cbxFechaMenor As Cyrinex.Expertis.Engine.UI.CalendarBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim Grid_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim cbxIDCampaña_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cbxIDProducto_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cbxIDSituacionActividad_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cbxTipoActividad_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIVisitasEmpresa))
        Me.AdvIDEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblEmpresa = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvIDOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblOperario = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxIDCampaña = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.cbxIDProducto = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblProducto = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxIDSituacionActividad = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblSituacionActividad = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFechaMayor = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFechaMayor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFechaMenor = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFechaMenor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblPoblacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblProvincia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblCampaña = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblTipoActividad = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxTipoActividad = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblDescEmpresa = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtDescEmpresa = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.txtProvincia = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.txtPoblacion = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cbxIDCampaña, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxIDProducto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxIDSituacionActividad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxTipoActividad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.txtProvincia)
        Me.FilterPanel.Controls.Add(Me.txtPoblacion)
        Me.FilterPanel.Controls.Add(Me.lblDescEmpresa)
        Me.FilterPanel.Controls.Add(Me.txtDescEmpresa)
        Me.FilterPanel.Controls.Add(Me.cbxTipoActividad)
        Me.FilterPanel.Controls.Add(Me.lblTipoActividad)
        Me.FilterPanel.Controls.Add(Me.lblCampaña)
        Me.FilterPanel.Controls.Add(Me.lblEmpresa)
        Me.FilterPanel.Controls.Add(Me.lblOperario)
        Me.FilterPanel.Controls.Add(Me.lblProducto)
        Me.FilterPanel.Controls.Add(Me.lblSituacionActividad)
        Me.FilterPanel.Controls.Add(Me.lblFechaMayor)
        Me.FilterPanel.Controls.Add(Me.lblFechaMenor)
        Me.FilterPanel.Controls.Add(Me.lblPoblacion)
        Me.FilterPanel.Controls.Add(Me.lblProvincia)
        Me.FilterPanel.Controls.Add(Me.AdvIDEmpresa)
        Me.FilterPanel.Controls.Add(Me.AdvIDOperario)
        Me.FilterPanel.Controls.Add(Me.cbxIDCampaña)
        Me.FilterPanel.Controls.Add(Me.cbxIDProducto)
        Me.FilterPanel.Controls.Add(Me.cbxIDSituacionActividad)
        Me.FilterPanel.Controls.Add(Me.cbxFechaMayor)
        Me.FilterPanel.Controls.Add(Me.cbxFechaMenor)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 213)
        Me.FilterPanel.Size = New System.Drawing.Size(624, 120)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(624, 213)
        '
        'Grid
        '
        Grid_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance"), Object)
        Grid_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {Grid_DesignTimeLayout_Reference_0})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "EmpresaActividad"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.ImageList = Me.ImageList1
        Me.Grid.KeyField = "IDActividad"
        Me.Grid.Size = New System.Drawing.Size(624, 213)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCIVisitasEnEmpresa"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.True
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
        Me.MainPanel.Size = New System.Drawing.Size(624, 333)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(624, 333)
        '
        'AdvIDEmpresa
        '
        Me.AdvIDEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDEmpresa.EntityName = "Empresa"
        Me.AdvIDEmpresa.Location = New System.Drawing.Point(88, 19)
        Me.AdvIDEmpresa.Name = "AdvIDEmpresa"
        Me.AdvIDEmpresa.PrimaryDataFields = "IDEmpresa"
        Me.AdvIDEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.AdvIDEmpresa.Size = New System.Drawing.Size(115, 23)
        Me.AdvIDEmpresa.TabIndex = 0
        Me.AdvIDEmpresa.ViewName = "tbMaestroEmpresa"
        '
        'lblEmpresa
        '
        Me.lblEmpresa.Location = New System.Drawing.Point(8, 19)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(48, 13)
        Me.lblEmpresa.TabIndex = 2
        Me.lblEmpresa.Text = "Cuenta"
        '
        'AdvIDOperario
        '
        Me.AdvIDOperario.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDOperario.EntityName = "Operario"
        Me.AdvIDOperario.Location = New System.Drawing.Point(88, 43)
        Me.AdvIDOperario.Name = "AdvIDOperario"
        Me.AdvIDOperario.PrimaryDataFields = "IDOperario"
        Me.AdvIDOperario.SecondaryDataFields = "IDOperario"
        Me.AdvIDOperario.Size = New System.Drawing.Size(115, 23)
        Me.AdvIDOperario.TabIndex = 1
        Me.AdvIDOperario.ViewName = "tbMaestroOperario"
        '
        'lblOperario
        '
        Me.lblOperario.Location = New System.Drawing.Point(8, 43)
        Me.lblOperario.Name = "lblOperario"
        Me.lblOperario.Size = New System.Drawing.Size(61, 13)
        Me.lblOperario.TabIndex = 4
        Me.lblOperario.Text = "Vendedor"
        '
        'cbxIDCampaña
        '
        cbxIDCampaña_DesignTimeLayout.LayoutString = resources.GetString("cbxIDCampaña_DesignTimeLayout.LayoutString")
        Me.cbxIDCampaña.DesignTimeLayout = cbxIDCampaña_DesignTimeLayout
        Me.cbxIDCampaña.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIDCampaña.EntityName = "Campana"
        Me.cbxIDCampaña.Location = New System.Drawing.Point(88, 67)
        Me.cbxIDCampaña.Name = "cbxIDCampaña"
        Me.cbxIDCampaña.PrimaryDataFields = "IDCampaña"
        Me.cbxIDCampaña.SecondaryDataFields = "IDCampaña"
        Me.cbxIDCampaña.SelectedIndex = -1
        Me.cbxIDCampaña.SelectedItem = Nothing
        Me.cbxIDCampaña.Size = New System.Drawing.Size(115, 21)
        Me.cbxIDCampaña.TabIndex = 2
        Me.cbxIDCampaña.ViewName = "tbMaestroCampaña"
        '
        'cbxIDProducto
        '
        cbxIDProducto_DesignTimeLayout.LayoutString = resources.GetString("cbxIDProducto_DesignTimeLayout.LayoutString")
        Me.cbxIDProducto.DesignTimeLayout = cbxIDProducto_DesignTimeLayout
        Me.cbxIDProducto.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIDProducto.EntityName = "Producto"
        Me.cbxIDProducto.Location = New System.Drawing.Point(88, 91)
        Me.cbxIDProducto.Name = "cbxIDProducto"
        Me.cbxIDProducto.SecondaryDataFields = "IDProducto"
        Me.cbxIDProducto.SelectedIndex = -1
        Me.cbxIDProducto.SelectedItem = Nothing
        Me.cbxIDProducto.Size = New System.Drawing.Size(115, 21)
        Me.cbxIDProducto.TabIndex = 3
        Me.cbxIDProducto.ViewName = "tbMaestroProducto"
        '
        'lblProducto
        '
        Me.lblProducto.Location = New System.Drawing.Point(8, 91)
        Me.lblProducto.Name = "lblProducto"
        Me.lblProducto.Size = New System.Drawing.Size(57, 13)
        Me.lblProducto.TabIndex = 7
        Me.lblProducto.Text = "Producto"
        '
        'cbxIDSituacionActividad
        '
        cbxIDSituacionActividad_DesignTimeLayout.LayoutString = resources.GetString("cbxIDSituacionActividad_DesignTimeLayout.LayoutString")
        Me.cbxIDSituacionActividad.DesignTimeLayout = cbxIDSituacionActividad_DesignTimeLayout
        Me.cbxIDSituacionActividad.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIDSituacionActividad.EntityName = "SituacionActividad"
        Me.cbxIDSituacionActividad.Location = New System.Drawing.Point(512, 43)
        Me.cbxIDSituacionActividad.Name = "cbxIDSituacionActividad"
        Me.cbxIDSituacionActividad.SecondaryDataFields = "IDSituacionActividad"
        Me.cbxIDSituacionActividad.SelectedIndex = -1
        Me.cbxIDSituacionActividad.SelectedItem = Nothing
        Me.cbxIDSituacionActividad.Size = New System.Drawing.Size(104, 21)
        Me.cbxIDSituacionActividad.TabIndex = 8
        Me.cbxIDSituacionActividad.ViewName = "tbMaestroSituacionActividad"
        '
        'lblSituacionActividad
        '
        Me.lblSituacionActividad.Location = New System.Drawing.Point(448, 43)
        Me.lblSituacionActividad.Name = "lblSituacionActividad"
        Me.lblSituacionActividad.Size = New System.Drawing.Size(59, 13)
        Me.lblSituacionActividad.TabIndex = 8
        Me.lblSituacionActividad.Text = "Situación"
        '
        'cbxFechaMayor
        '
        Me.cbxFechaMayor.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaMayor.Location = New System.Drawing.Point(512, 67)
        Me.cbxFechaMayor.Name = "cbxFechaMayor"
        Me.cbxFechaMayor.Size = New System.Drawing.Size(104, 21)
        Me.cbxFechaMayor.TabIndex = 9
        '
        'lblFechaMayor
        '
        Me.lblFechaMayor.Location = New System.Drawing.Point(448, 67)
        Me.lblFechaMayor.Name = "lblFechaMayor"
        Me.lblFechaMayor.Size = New System.Drawing.Size(62, 13)
        Me.lblFechaMayor.TabIndex = 9
        Me.lblFechaMayor.Text = "Fecha >="
        '
        'cbxFechaMenor
        '
        Me.cbxFechaMenor.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaMenor.Location = New System.Drawing.Point(512, 91)
        Me.cbxFechaMenor.Name = "cbxFechaMenor"
        Me.cbxFechaMenor.Size = New System.Drawing.Size(104, 21)
        Me.cbxFechaMenor.TabIndex = 10
        '
        'lblFechaMenor
        '
        Me.lblFechaMenor.Location = New System.Drawing.Point(448, 91)
        Me.lblFechaMenor.Name = "lblFechaMenor"
        Me.lblFechaMenor.Size = New System.Drawing.Size(62, 13)
        Me.lblFechaMenor.TabIndex = 10
        Me.lblFechaMenor.Text = "Fecha <="
        '
        'lblPoblacion
        '
        Me.lblPoblacion.Location = New System.Drawing.Point(214, 67)
        Me.lblPoblacion.Name = "lblPoblacion"
        Me.lblPoblacion.Size = New System.Drawing.Size(61, 13)
        Me.lblPoblacion.TabIndex = 11
        Me.lblPoblacion.Text = "Población"
        '
        'lblProvincia
        '
        Me.lblProvincia.Location = New System.Drawing.Point(214, 91)
        Me.lblProvincia.Name = "lblProvincia"
        Me.lblProvincia.Size = New System.Drawing.Size(59, 13)
        Me.lblProvincia.TabIndex = 12
        Me.lblProvincia.Text = "Provincia"
        '
        'lblCampaña
        '
        Me.lblCampaña.Location = New System.Drawing.Point(8, 67)
        Me.lblCampaña.Name = "lblCampaña"
        Me.lblCampaña.Size = New System.Drawing.Size(62, 13)
        Me.lblCampaña.TabIndex = 13
        Me.lblCampaña.Text = "Campaña"
        '
        'lblTipoActividad
        '
        Me.lblTipoActividad.Location = New System.Drawing.Point(214, 43)
        Me.lblTipoActividad.Name = "lblTipoActividad"
        Me.lblTipoActividad.Size = New System.Drawing.Size(87, 13)
        Me.lblTipoActividad.TabIndex = 14
        Me.lblTipoActividad.Text = "Tipo Actividad"
        '
        'cbxTipoActividad
        '
        cbxTipoActividad_DesignTimeLayout.LayoutString = resources.GetString("cbxTipoActividad_DesignTimeLayout.LayoutString")
        Me.cbxTipoActividad.DesignTimeLayout = cbxTipoActividad_DesignTimeLayout
        Me.cbxTipoActividad.DisabledBackColor = System.Drawing.Color.White
        Me.cbxTipoActividad.EntityName = "TipoActividad"
        Me.cbxTipoActividad.Location = New System.Drawing.Point(305, 43)
        Me.cbxTipoActividad.Name = "cbxTipoActividad"
        Me.cbxTipoActividad.PrimaryDataFields = "IDTipoActividad"
        Me.cbxTipoActividad.SecondaryDataFields = "IDTipoActividad"
        Me.cbxTipoActividad.SelectedIndex = -1
        Me.cbxTipoActividad.SelectedItem = Nothing
        Me.cbxTipoActividad.Size = New System.Drawing.Size(136, 21)
        Me.cbxTipoActividad.TabIndex = 5
        Me.cbxTipoActividad.ViewName = "tbMaestroTipoActividad"
        '
        'lblDescEmpresa
        '
        Me.lblDescEmpresa.Location = New System.Drawing.Point(214, 19)
        Me.lblDescEmpresa.Name = "lblDescEmpresa"
        Me.lblDescEmpresa.Size = New System.Drawing.Size(84, 13)
        Me.lblDescEmpresa.TabIndex = 21
        Me.lblDescEmpresa.Text = "Desc. Cuenta"
        '
        'txtDescEmpresa
        '
        Me.txtDescEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescEmpresa.Location = New System.Drawing.Point(305, 19)
        Me.txtDescEmpresa.Name = "txtDescEmpresa"
        Me.txtDescEmpresa.Size = New System.Drawing.Size(312, 21)
        Me.txtDescEmpresa.TabIndex = 4
        '
        'txtProvincia
        '
        Me.txtProvincia.DisabledBackColor = System.Drawing.Color.White
        Me.txtProvincia.Location = New System.Drawing.Point(304, 91)
        Me.txtProvincia.Name = "txtProvincia"
        Me.txtProvincia.Size = New System.Drawing.Size(136, 21)
        Me.txtProvincia.TabIndex = 7
        '
        'txtPoblacion
        '
        Me.txtPoblacion.DisabledBackColor = System.Drawing.Color.White
        Me.txtPoblacion.Location = New System.Drawing.Point(304, 67)
        Me.txtPoblacion.Name = "txtPoblacion"
        Me.txtPoblacion.Size = New System.Drawing.Size(136, 21)
        Me.txtPoblacion.TabIndex = 6
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "xConsultaVisitas.ico")
        Me.ImageList1.Images.SetKeyName(1, "folder_edit.ico")
        Me.ImageList1.Images.SetKeyName(2, "xEmpresas1.ico")
        Me.ImageList1.Images.SetKeyName(3, "xPersonasContacto.ico")
        '
        'CIVisitasEmpresa
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(632, 421)
        Me.EntityName = "EmpresaActividad"
        Me.KeyField = "IDActividad"
        Me.Name = "CIVisitasEmpresa"
        Me.ViewName = "vCIVisitasEnEmpresa"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cbxIDCampaña, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxIDProducto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxIDSituacionActividad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxTipoActividad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
