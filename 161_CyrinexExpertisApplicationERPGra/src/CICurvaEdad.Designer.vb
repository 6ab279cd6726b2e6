<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CICurvaEdad
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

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

    'Requerido por el Diseñador de CICurvaEdad
    Private components As System.ComponentModel.IContainer


    'NOTA: el Diseñador de Win Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Win Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim CmbDiscapacidad_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbSexo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CICurvaEdad))
        Me.LblEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblSeccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblDiscapacidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblSexo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvSección = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ClbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.CmbDiscapacidad = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.CmbSexo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.CtrlGrafico1 = New Cyrinex.Expertis.Application.ERP.Graphics.CtrlGraficoRH
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.CmbDiscapacidad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbSexo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.CmbSexo)
        Me.FilterPanel.Controls.Add(Me.CmbDiscapacidad)
        Me.FilterPanel.Controls.Add(Me.ClbFechaHasta)
        Me.FilterPanel.Controls.Add(Me.AdvSección)
        Me.FilterPanel.Controls.Add(Me.AdvEmpresa)
        Me.FilterPanel.Controls.Add(Me.LblSexo)
        Me.FilterPanel.Controls.Add(Me.LblDiscapacidad)
        Me.FilterPanel.Controls.Add(Me.LblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.LblSeccion)
        Me.FilterPanel.Controls.Add(Me.LblEmpresa)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 308)
        Me.FilterPanel.Size = New System.Drawing.Size(740, 85)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.CtrlGrafico1)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(740, 308)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.CtrlGrafico1, 0)
        '
        'Grid
        '
        Me.Grid.Dock = System.Windows.Forms.DockStyle.None
        Me.Grid.Size = New System.Drawing.Size(740, 117)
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
        Me.MainPanel.Size = New System.Drawing.Size(740, 393)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(740, 393)
        '
        'LblEmpresa
        '
        Me.LblEmpresa.Location = New System.Drawing.Point(8, 27)
        Me.LblEmpresa.Name = "LblEmpresa"
        Me.LblEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.LblEmpresa.TabIndex = 0
        Me.LblEmpresa.Text = "Empresa"
        '
        'LblSeccion
        '
        Me.LblSeccion.Location = New System.Drawing.Point(8, 57)
        Me.LblSeccion.Name = "LblSeccion"
        Me.LblSeccion.Size = New System.Drawing.Size(51, 13)
        Me.LblSeccion.TabIndex = 1
        Me.LblSeccion.Text = "Sección"
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(494, 27)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.LblFechaHasta.TabIndex = 2
        Me.LblFechaHasta.Text = "Fecha Hasta"
        '
        'LblDiscapacidad
        '
        Me.LblDiscapacidad.Location = New System.Drawing.Point(230, 27)
        Me.LblDiscapacidad.Name = "LblDiscapacidad"
        Me.LblDiscapacidad.Size = New System.Drawing.Size(82, 13)
        Me.LblDiscapacidad.TabIndex = 3
        Me.LblDiscapacidad.Text = "Discapacidad"
        '
        'LblSexo
        '
        Me.LblSexo.Location = New System.Drawing.Point(230, 58)
        Me.LblSexo.Name = "LblSexo"
        Me.LblSexo.Size = New System.Drawing.Size(36, 13)
        Me.LblSexo.TabIndex = 4
        Me.LblSexo.Text = "Sexo"
        '
        'AdvEmpresa
        '
        Me.AdvEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.AdvEmpresa.EntityName = "RHEmpresa"
        Me.AdvEmpresa.Location = New System.Drawing.Point(71, 22)
        Me.AdvEmpresa.Name = "AdvEmpresa"
        Me.AdvEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.AdvEmpresa.Size = New System.Drawing.Size(139, 23)
        Me.AdvEmpresa.TabIndex = 5
        '
        'AdvSección
        '
        Me.AdvSección.DisabledBackColor = System.Drawing.Color.White
        Me.AdvSección.EntityName = "RHSeccion"
        Me.AdvSección.Location = New System.Drawing.Point(71, 57)
        Me.AdvSección.Name = "AdvSección"
        Me.AdvSección.SecondaryDataFields = "IDSeccion"
        Me.AdvSección.Size = New System.Drawing.Size(139, 23)
        Me.AdvSección.TabIndex = 6
        '
        'ClbFechaHasta
        '
        Me.ClbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaHasta.Location = New System.Drawing.Point(586, 23)
        Me.ClbFechaHasta.Name = "ClbFechaHasta"
        Me.ClbFechaHasta.Size = New System.Drawing.Size(146, 21)
        Me.ClbFechaHasta.TabIndex = 7
        '
        'CmbDiscapacidad
        '
        Me.CmbDiscapacidad.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbDiscapacidad_DesignTimeLayout.LayoutString = resources.GetString("CmbDiscapacidad_DesignTimeLayout.LayoutString")
        Me.CmbDiscapacidad.DesignTimeLayout = CmbDiscapacidad_DesignTimeLayout
        Me.CmbDiscapacidad.DisabledBackColor = System.Drawing.Color.White
        Me.CmbDiscapacidad.DisplayMember = "Text"
        Me.CmbDiscapacidad.Location = New System.Drawing.Point(325, 23)
        Me.CmbDiscapacidad.Name = "CmbDiscapacidad"
        Me.CmbDiscapacidad.SelectedIndex = -1
        Me.CmbDiscapacidad.SelectedItem = Nothing
        Me.CmbDiscapacidad.Size = New System.Drawing.Size(146, 21)
        Me.CmbDiscapacidad.TabIndex = 8
        Me.CmbDiscapacidad.ValueMember = "Value"
        '
        'CmbSexo
        '
        Me.CmbSexo.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbSexo_DesignTimeLayout.LayoutString = resources.GetString("CmbSexo_DesignTimeLayout.LayoutString")
        Me.CmbSexo.DesignTimeLayout = CmbSexo_DesignTimeLayout
        Me.CmbSexo.DisabledBackColor = System.Drawing.Color.White
        Me.CmbSexo.DisplayMember = "Text"
        Me.CmbSexo.Location = New System.Drawing.Point(325, 54)
        Me.CmbSexo.Name = "CmbSexo"
        Me.CmbSexo.SelectedIndex = -1
        Me.CmbSexo.SelectedItem = Nothing
        Me.CmbSexo.Size = New System.Drawing.Size(146, 21)
        Me.CmbSexo.TabIndex = 9
        Me.CmbSexo.ValueMember = "Value"
        '
        'CtrlGrafico1
        '
        Me.CtrlGrafico1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlGrafico1.Location = New System.Drawing.Point(0, 0)
        Me.CtrlGrafico1.Name = "CtrlGrafico1"
        Me.CtrlGrafico1.Size = New System.Drawing.Size(740, 308)
        Me.CtrlGrafico1.TabIndex = 1
        '
        'CICurvaEdad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(748, 481)
        Me.Name = "CICurvaEdad"
        Me.Text = "CICurvaEdad"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.CmbDiscapacidad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbSexo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LblSexo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblDiscapacidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblSeccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents CmbSexo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents CmbDiscapacidad As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents ClbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents AdvSección As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents CtrlGrafico1 As Cyrinex.Expertis.Application.ERP.Graphics.CtrlGraficoRH
End Class
