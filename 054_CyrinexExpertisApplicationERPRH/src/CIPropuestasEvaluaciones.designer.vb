Imports Cyrinex.Expertis.Engine.UI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIPropuestasEvaluaciones
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    Friend WithEvents lblIdPlantilla As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdPlantilla As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulDescPlantilla As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulDescOficio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advIdOficio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblOficio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescSeccion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advIdSeccion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblSeccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescEmpresa As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblIdEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulDescPlantillaDetalle As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advIdPlantillaDetalle As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIdPlantillaDetalle As Cyrinex.Expertis.Engine.UI.Label
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIPropuestasEvaluaciones))
        Me.lblIdPlantilla = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdPlantilla = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescPlantilla = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulDescOficio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIdOficio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblOficio = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescSeccion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIdSeccion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblSeccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescEmpresa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblIdEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescPlantillaDetalle = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIdPlantillaDetalle = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIdPlantillaDetalle = New Cyrinex.Expertis.Engine.UI.Label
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
        Me.FilterPanel.Controls.Add(Me.ulDescOficio)
        Me.FilterPanel.Controls.Add(Me.advIdOficio)
        Me.FilterPanel.Controls.Add(Me.lblOficio)
        Me.FilterPanel.Controls.Add(Me.lblSeccion)
        Me.FilterPanel.Controls.Add(Me.lblIdEmpresa)
        Me.FilterPanel.Controls.Add(Me.lblIdPlantillaDetalle)
        Me.FilterPanel.Controls.Add(Me.lblIdPlantilla)
        Me.FilterPanel.Controls.Add(Me.ulDescSeccion)
        Me.FilterPanel.Controls.Add(Me.advIdSeccion)
        Me.FilterPanel.Controls.Add(Me.ulDescEmpresa)
        Me.FilterPanel.Controls.Add(Me.advIdEmpresa)
        Me.FilterPanel.Controls.Add(Me.ulDescPlantillaDetalle)
        Me.FilterPanel.Controls.Add(Me.advIdPlantillaDetalle)
        Me.FilterPanel.Controls.Add(Me.ulDescPlantilla)
        Me.FilterPanel.Controls.Add(Me.advIdPlantilla)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 244)
        Me.FilterPanel.Size = New System.Drawing.Size(712, 112)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(712, 244)
        '
        'Grid
        '
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "RHPlantillaCabecera"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.FrozenColumns = 3
        Me.Grid.Size = New System.Drawing.Size(712, 244)
        Me.Grid.TabIndex = 5
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vCIRHPropuestasEvaluaciones"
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
        Me.MainPanel.Size = New System.Drawing.Size(712, 356)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(712, 356)
        '
        'lblIdPlantilla
        '
        Me.lblIdPlantilla.Location = New System.Drawing.Point(349, 31)
        Me.lblIdPlantilla.Name = "lblIdPlantilla"
        Me.lblIdPlantilla.Size = New System.Drawing.Size(51, 13)
        Me.lblIdPlantilla.TabIndex = 0
        Me.lblIdPlantilla.Text = "Plantilla"
        '
        'advIdPlantilla
        '
        Me.advIdPlantilla.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescPlantilla", Me.ulDescPlantilla)})
        Me.advIdPlantilla.DisabledBackColor = System.Drawing.Color.White
        Me.advIdPlantilla.EntityName = "RHPlantillaCabecera"
        Me.advIdPlantilla.Location = New System.Drawing.Point(440, 26)
        Me.advIdPlantilla.Name = "advIdPlantilla"
        Me.advIdPlantilla.PrimaryDataFields = "IdPlantilla"
        Me.advIdPlantilla.SecondaryDataFields = "IdPlantilla"
        Me.advIdPlantilla.Size = New System.Drawing.Size(72, 23)
        Me.advIdPlantilla.TabIndex = 3
        '
        'ulDescPlantilla
        '
        Me.ulDescPlantilla.Location = New System.Drawing.Point(520, 25)
        Me.ulDescPlantilla.Name = "ulDescPlantilla"
        Me.ulDescPlantilla.Size = New System.Drawing.Size(184, 24)
        Me.ulDescPlantilla.TabIndex = 2
        '
        'ulDescOficio
        '
        Me.ulDescOficio.Location = New System.Drawing.Point(152, 78)
        Me.ulDescOficio.Name = "ulDescOficio"
        Me.ulDescOficio.Size = New System.Drawing.Size(184, 24)
        Me.ulDescOficio.TabIndex = 20
        '
        'advIdOficio
        '
        Me.advIdOficio.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescOficio", Me.ulDescOficio)})
        Me.advIdOficio.DisabledBackColor = System.Drawing.Color.White
        Me.advIdOficio.EntityName = "RHSeccionOficio"
        Me.advIdOficio.Location = New System.Drawing.Point(72, 79)
        Me.advIdOficio.Name = "advIdOficio"
        Me.advIdOficio.PrimaryDataFields = "IdOficio"
        Me.advIdOficio.SecondaryDataFields = "IdOficio"
        Me.advIdOficio.Size = New System.Drawing.Size(72, 23)
        Me.advIdOficio.TabIndex = 2
        Me.advIdOficio.ViewName = "vRHadvIdOficio"
        '
        'lblOficio
        '
        Me.lblOficio.Location = New System.Drawing.Point(11, 84)
        Me.lblOficio.Name = "lblOficio"
        Me.lblOficio.Size = New System.Drawing.Size(39, 13)
        Me.lblOficio.TabIndex = 18
        Me.lblOficio.Text = "Oficio"
        '
        'ulDescSeccion
        '
        Me.ulDescSeccion.Location = New System.Drawing.Point(152, 52)
        Me.ulDescSeccion.Name = "ulDescSeccion"
        Me.ulDescSeccion.Size = New System.Drawing.Size(184, 24)
        Me.ulDescSeccion.TabIndex = 17
        '
        'advIdSeccion
        '
        Me.advIdSeccion.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescSeccion", Me.ulDescSeccion)})
        Me.advIdSeccion.DisabledBackColor = System.Drawing.Color.White
        Me.advIdSeccion.EntityName = "RHSeccion"
        Me.advIdSeccion.Location = New System.Drawing.Point(72, 53)
        Me.advIdSeccion.Name = "advIdSeccion"
        Me.advIdSeccion.PrimaryDataFields = "IdSeccion"
        Me.advIdSeccion.SecondaryDataFields = "IdSeccion"
        Me.advIdSeccion.Size = New System.Drawing.Size(72, 23)
        Me.advIdSeccion.TabIndex = 1
        '
        'lblSeccion
        '
        Me.lblSeccion.Location = New System.Drawing.Point(11, 58)
        Me.lblSeccion.Name = "lblSeccion"
        Me.lblSeccion.Size = New System.Drawing.Size(51, 13)
        Me.lblSeccion.TabIndex = 15
        Me.lblSeccion.Text = "Sección"
        '
        'ulDescEmpresa
        '
        Me.ulDescEmpresa.Location = New System.Drawing.Point(152, 25)
        Me.ulDescEmpresa.Name = "ulDescEmpresa"
        Me.ulDescEmpresa.Size = New System.Drawing.Size(184, 24)
        Me.ulDescEmpresa.TabIndex = 14
        '
        'lblIdEmpresa
        '
        Me.lblIdEmpresa.Location = New System.Drawing.Point(11, 29)
        Me.lblIdEmpresa.Name = "lblIdEmpresa"
        Me.lblIdEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblIdEmpresa.TabIndex = 13
        Me.lblIdEmpresa.Text = "Empresa"
        '
        'advIdEmpresa
        '
        Me.advIdEmpresa.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescEmpresa", Me.ulDescEmpresa)})
        Me.advIdEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advIdEmpresa.EntityName = "RHEmpresa"
        Me.advIdEmpresa.Location = New System.Drawing.Point(72, 26)
        Me.advIdEmpresa.Name = "advIdEmpresa"
        Me.advIdEmpresa.PrimaryDataFields = "IDEmpresa"
        Me.advIdEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advIdEmpresa.Size = New System.Drawing.Size(72, 23)
        Me.advIdEmpresa.TabIndex = 0
        '
        'ulDescPlantillaDetalle
        '
        Me.ulDescPlantillaDetalle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.ulDescPlantillaDetalle.Location = New System.Drawing.Point(520, 52)
        Me.ulDescPlantillaDetalle.Name = "ulDescPlantillaDetalle"
        Me.ulDescPlantillaDetalle.Size = New System.Drawing.Size(184, 24)
        Me.ulDescPlantillaDetalle.TabIndex = 5
        Me.ulDescPlantillaDetalle.Visible = False
        '
        'advIdPlantillaDetalle
        '
        Me.advIdPlantillaDetalle.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("Descripcion", Me.ulDescPlantillaDetalle)})
        Me.advIdPlantillaDetalle.DisabledBackColor = System.Drawing.Color.White
        Me.advIdPlantillaDetalle.EntityName = "RHPlantillaDetalle"
        Me.advIdPlantillaDetalle.Location = New System.Drawing.Point(440, 53)
        Me.advIdPlantillaDetalle.Name = "advIdPlantillaDetalle"
        Me.advIdPlantillaDetalle.PrimaryDataFields = "IdPlantillaDetalle"
        Me.advIdPlantillaDetalle.SecondaryDataFields = "IdPlantillaDetalle"
        Me.advIdPlantillaDetalle.Size = New System.Drawing.Size(72, 23)
        Me.advIdPlantillaDetalle.TabIndex = 4
        Me.advIdPlantillaDetalle.Visible = False
        '
        'lblIdPlantillaDetalle
        '
        Me.lblIdPlantillaDetalle.Location = New System.Drawing.Point(349, 58)
        Me.lblIdPlantillaDetalle.Name = "lblIdPlantillaDetalle"
        Me.lblIdPlantillaDetalle.Size = New System.Drawing.Size(83, 13)
        Me.lblIdPlantillaDetalle.TabIndex = 3
        Me.lblIdPlantillaDetalle.Text = "Plant. Detalle"
        Me.lblIdPlantillaDetalle.Visible = False
        '
        'CIPropuestasEvaluaciones
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(720, 444)
        Me.EntityName = "RHPlantillaCabecera"
        Me.Name = "CIPropuestasEvaluaciones"
        Me.Text = "CIPropuestasEvaluaciones"
        Me.UseCheck = True
        Me.ViewName = "vCIRHPropuestasEvaluaciones"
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
End Class
