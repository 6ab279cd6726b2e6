<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIRiesgosOficio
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
    Friend WithEvents AdvIDEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIDSeccion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIDAccion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIDResponsable As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIDOficio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ullDescEmpresa As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ullAccion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ullOficio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ullDescSeccion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ullResponsable As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents cbxFechaPrevistaD As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaPrevistaH As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaRealD As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaRealH As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblSeccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblOficio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAccionCorrectora As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblResponsable As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaPrevDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaPrevHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaRealDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaRealHasta As Cyrinex.Expertis.Engine.UI.Label

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIRiesgosOficio))
        Me.AdvIDEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ullDescEmpresa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDSeccion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ullDescSeccion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDAccion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ullAccion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDResponsable = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ullResponsable = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDOficio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cbxEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cbxFechaPrevistaD = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.ullOficio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblSeccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblOficio = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAccionCorrectora = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblResponsable = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaPrevistaH = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaRealD = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaRealH = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaPrevDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaPrevHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaRealDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaRealHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblFechaRealHasta)
        Me.FilterPanel.Controls.Add(Me.lblFechaRealDesde)
        Me.FilterPanel.Controls.Add(Me.lblFechaPrevHasta)
        Me.FilterPanel.Controls.Add(Me.lblFechaPrevDesde)
        Me.FilterPanel.Controls.Add(Me.lblEstado)
        Me.FilterPanel.Controls.Add(Me.lblResponsable)
        Me.FilterPanel.Controls.Add(Me.lblAccionCorrectora)
        Me.FilterPanel.Controls.Add(Me.lblOficio)
        Me.FilterPanel.Controls.Add(Me.lblSeccion)
        Me.FilterPanel.Controls.Add(Me.lblEmpresa)
        Me.FilterPanel.Controls.Add(Me.cbxFechaRealH)
        Me.FilterPanel.Controls.Add(Me.cbxFechaRealD)
        Me.FilterPanel.Controls.Add(Me.cbxFechaPrevistaH)
        Me.FilterPanel.Controls.Add(Me.ullResponsable)
        Me.FilterPanel.Controls.Add(Me.ullDescSeccion)
        Me.FilterPanel.Controls.Add(Me.ullOficio)
        Me.FilterPanel.Controls.Add(Me.ullAccion)
        Me.FilterPanel.Controls.Add(Me.ullDescEmpresa)
        Me.FilterPanel.Controls.Add(Me.cbxFechaPrevistaD)
        Me.FilterPanel.Controls.Add(Me.cbxEstado)
        Me.FilterPanel.Controls.Add(Me.AdvIDOficio)
        Me.FilterPanel.Controls.Add(Me.AdvIDResponsable)
        Me.FilterPanel.Controls.Add(Me.AdvIDAccion)
        Me.FilterPanel.Controls.Add(Me.AdvIDSeccion)
        Me.FilterPanel.Controls.Add(Me.AdvIDEmpresa)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 263)
        Me.FilterPanel.Size = New System.Drawing.Size(784, 159)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(784, 263)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "RHEvaluacionOficioDetalle"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.KeyField = "IdEvaluacionDetalle"
        Me.Grid.Size = New System.Drawing.Size(784, 263)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vCIRHRiesgosSegunOficios"
        '
        'CheckAll
        '
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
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
        Me.MainPanel.Size = New System.Drawing.Size(784, 422)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(784, 422)
        '
        'AdvIDEmpresa
        '
        Me.AdvIDEmpresa.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescEmpresa", Me.ullDescEmpresa)})
        Me.AdvIDEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDEmpresa.DisplayField = "IDEmpresa"
        Me.AdvIDEmpresa.EntityName = "RHEmpresa"
        Me.AdvIDEmpresa.Location = New System.Drawing.Point(120, 24)
        Me.AdvIDEmpresa.Name = "AdvIDEmpresa"
        Me.AdvIDEmpresa.Size = New System.Drawing.Size(99, 23)
        Me.AdvIDEmpresa.TabIndex = 1
        '
        'ullDescEmpresa
        '
        Me.ullDescEmpresa.Location = New System.Drawing.Point(225, 24)
        Me.ullDescEmpresa.Name = "ullDescEmpresa"
        Me.ullDescEmpresa.Size = New System.Drawing.Size(340, 23)
        Me.ullDescEmpresa.TabIndex = 19
        '
        'AdvIDSeccion
        '
        Me.AdvIDSeccion.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescSeccion", Me.ullDescSeccion)})
        Me.AdvIDSeccion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDSeccion.DisplayField = "IDSeccion"
        Me.AdvIDSeccion.EntityName = "RHSeccion"
        Me.AdvIDSeccion.Location = New System.Drawing.Point(120, 50)
        Me.AdvIDSeccion.Name = "AdvIDSeccion"
        Me.AdvIDSeccion.Size = New System.Drawing.Size(99, 23)
        Me.AdvIDSeccion.TabIndex = 2
        '
        'ullDescSeccion
        '
        Me.ullDescSeccion.Location = New System.Drawing.Point(225, 50)
        Me.ullDescSeccion.Name = "ullDescSeccion"
        Me.ullDescSeccion.Size = New System.Drawing.Size(340, 23)
        Me.ullDescSeccion.TabIndex = 22
        '
        'AdvIDAccion
        '
        Me.AdvIDAccion.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("Descaccion", Me.ullAccion)})
        Me.AdvIDAccion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDAccion.DisplayField = "IdAccion"
        Me.AdvIDAccion.EntityName = "RHRiesgoAccionCorrectora"
        Me.AdvIDAccion.Location = New System.Drawing.Point(120, 102)
        Me.AdvIDAccion.Name = "AdvIDAccion"
        Me.AdvIDAccion.Size = New System.Drawing.Size(99, 23)
        Me.AdvIDAccion.TabIndex = 4
        '
        'ullAccion
        '
        Me.ullAccion.Location = New System.Drawing.Point(225, 102)
        Me.ullAccion.Name = "ullAccion"
        Me.ullAccion.Size = New System.Drawing.Size(340, 23)
        Me.ullAccion.TabIndex = 20
        '
        'AdvIDResponsable
        '
        Me.AdvIDResponsable.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescResponsable", Me.ullResponsable)})
        Me.AdvIDResponsable.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDResponsable.DisplayField = "IdResponsable"
        Me.AdvIDResponsable.EntityName = "RHResponsable"
        Me.AdvIDResponsable.Location = New System.Drawing.Point(120, 128)
        Me.AdvIDResponsable.Name = "AdvIDResponsable"
        Me.AdvIDResponsable.Size = New System.Drawing.Size(99, 23)
        Me.AdvIDResponsable.TabIndex = 5
        '
        'ullResponsable
        '
        Me.ullResponsable.Location = New System.Drawing.Point(225, 128)
        Me.ullResponsable.Name = "ullResponsable"
        Me.ullResponsable.Size = New System.Drawing.Size(340, 23)
        Me.ullResponsable.TabIndex = 23
        '
        'AdvIDOficio
        '
        Me.AdvIDOficio.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDOficio.DisplayField = "IdOficio"
        Me.AdvIDOficio.EntityName = "RHSeccionOficio"
        Me.AdvIDOficio.Location = New System.Drawing.Point(120, 76)
        Me.AdvIDOficio.Name = "AdvIDOficio"
        Me.AdvIDOficio.Size = New System.Drawing.Size(99, 23)
        Me.AdvIDOficio.TabIndex = 3
        '
        'cbxEstado
        '
        cbxEstado_DesignTimeLayout.LayoutString = resources.GetString("cbxEstado_DesignTimeLayout.LayoutString")
        Me.cbxEstado.DesignTimeLayout = cbxEstado_DesignTimeLayout
        Me.cbxEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEstado.Location = New System.Drawing.Point(682, 26)
        Me.cbxEstado.Name = "cbxEstado"
        Me.cbxEstado.SelectedIndex = -1
        Me.cbxEstado.SelectedItem = Nothing
        Me.cbxEstado.Size = New System.Drawing.Size(96, 21)
        Me.cbxEstado.TabIndex = 6
        '
        'cbxFechaPrevistaD
        '
        Me.cbxFechaPrevistaD.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaPrevistaD.Location = New System.Drawing.Point(682, 52)
        Me.cbxFechaPrevistaD.Name = "cbxFechaPrevistaD"
        Me.cbxFechaPrevistaD.Size = New System.Drawing.Size(96, 21)
        Me.cbxFechaPrevistaD.TabIndex = 7
        '
        'ullOficio
        '
        Me.ullOficio.Location = New System.Drawing.Point(225, 76)
        Me.ullOficio.Name = "ullOficio"
        Me.ullOficio.Size = New System.Drawing.Size(340, 23)
        Me.ullOficio.TabIndex = 21
        '
        'lblEmpresa
        '
        Me.lblEmpresa.Location = New System.Drawing.Point(8, 29)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblEmpresa.TabIndex = 24
        Me.lblEmpresa.Text = "Empresa"
        '
        'lblSeccion
        '
        Me.lblSeccion.Location = New System.Drawing.Point(8, 55)
        Me.lblSeccion.Name = "lblSeccion"
        Me.lblSeccion.Size = New System.Drawing.Size(51, 13)
        Me.lblSeccion.TabIndex = 25
        Me.lblSeccion.Text = "Sección"
        '
        'lblOficio
        '
        Me.lblOficio.Location = New System.Drawing.Point(8, 81)
        Me.lblOficio.Name = "lblOficio"
        Me.lblOficio.Size = New System.Drawing.Size(39, 13)
        Me.lblOficio.TabIndex = 26
        Me.lblOficio.Text = "Oficio"
        '
        'lblAccionCorrectora
        '
        Me.lblAccionCorrectora.Location = New System.Drawing.Point(8, 107)
        Me.lblAccionCorrectora.Name = "lblAccionCorrectora"
        Me.lblAccionCorrectora.Size = New System.Drawing.Size(110, 13)
        Me.lblAccionCorrectora.TabIndex = 27
        Me.lblAccionCorrectora.Text = "Acción Correctora"
        '
        'lblResponsable
        '
        Me.lblResponsable.Location = New System.Drawing.Point(8, 133)
        Me.lblResponsable.Name = "lblResponsable"
        Me.lblResponsable.Size = New System.Drawing.Size(79, 13)
        Me.lblResponsable.TabIndex = 28
        Me.lblResponsable.Text = "Responsable"
        '
        'cbxFechaPrevistaH
        '
        Me.cbxFechaPrevistaH.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaPrevistaH.Location = New System.Drawing.Point(682, 78)
        Me.cbxFechaPrevistaH.Name = "cbxFechaPrevistaH"
        Me.cbxFechaPrevistaH.Size = New System.Drawing.Size(96, 21)
        Me.cbxFechaPrevistaH.TabIndex = 8
        '
        'cbxFechaRealD
        '
        Me.cbxFechaRealD.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaRealD.Location = New System.Drawing.Point(682, 104)
        Me.cbxFechaRealD.Name = "cbxFechaRealD"
        Me.cbxFechaRealD.Size = New System.Drawing.Size(96, 21)
        Me.cbxFechaRealD.TabIndex = 9
        '
        'cbxFechaRealH
        '
        Me.cbxFechaRealH.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaRealH.Location = New System.Drawing.Point(682, 130)
        Me.cbxFechaRealH.Name = "cbxFechaRealH"
        Me.cbxFechaRealH.Size = New System.Drawing.Size(96, 21)
        Me.cbxFechaRealH.TabIndex = 10
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(571, 30)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblEstado.TabIndex = 32
        Me.lblEstado.Text = "Estado"
        '
        'lblFechaPrevDesde
        '
        Me.lblFechaPrevDesde.Location = New System.Drawing.Point(571, 55)
        Me.lblFechaPrevDesde.Name = "lblFechaPrevDesde"
        Me.lblFechaPrevDesde.Size = New System.Drawing.Size(107, 13)
        Me.lblFechaPrevDesde.TabIndex = 33
        Me.lblFechaPrevDesde.Text = "F. Prevista Desde"
        '
        'lblFechaPrevHasta
        '
        Me.lblFechaPrevHasta.Location = New System.Drawing.Point(571, 82)
        Me.lblFechaPrevHasta.Name = "lblFechaPrevHasta"
        Me.lblFechaPrevHasta.Size = New System.Drawing.Size(103, 13)
        Me.lblFechaPrevHasta.TabIndex = 34
        Me.lblFechaPrevHasta.Text = "F. Prevista Hasta"
        '
        'lblFechaRealDesde
        '
        Me.lblFechaRealDesde.Location = New System.Drawing.Point(571, 108)
        Me.lblFechaRealDesde.Name = "lblFechaRealDesde"
        Me.lblFechaRealDesde.Size = New System.Drawing.Size(86, 13)
        Me.lblFechaRealDesde.TabIndex = 35
        Me.lblFechaRealDesde.Text = "F. Real Desde"
        '
        'lblFechaRealHasta
        '
        Me.lblFechaRealHasta.Location = New System.Drawing.Point(571, 134)
        Me.lblFechaRealHasta.Name = "lblFechaRealHasta"
        Me.lblFechaRealHasta.Size = New System.Drawing.Size(82, 13)
        Me.lblFechaRealHasta.TabIndex = 36
        Me.lblFechaRealHasta.Text = "F. Real Hasta"
        '
        'CIRiesgosOficio
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(792, 510)
        Me.EntityName = "RHEvaluacionOficioDetalle"
        Me.KeyField = "IdEvaluacionDetalle"
        Me.Name = "CIRiesgosOficio"
        Me.Text = "CIRiesgosOficio"
        Me.UseCheck = True
        Me.ViewName = "vCIRHRiesgosSegunOficios"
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
        Me.ResumeLayout(False)

    End Sub

End Class
