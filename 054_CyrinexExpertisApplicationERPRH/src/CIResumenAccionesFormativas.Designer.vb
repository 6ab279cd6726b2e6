<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIResumenAccionesFormativas
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblAñoDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAñoHasta As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents cboAñoDesde As Cyrinex.Expertis.Engine.UI.ComboBox
    Protected WithEvents cboAñoHasta As Cyrinex.Expertis.Engine.UI.ComboBox

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents advIdGrupoFormacion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIdGrupoFormacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescGrupoFormacion As Cyrinex.Expertis.Engine.UI.UnderLineLabel

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEX1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim Layout_0 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim Layout_1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIResumenAccionesFormativas))
        Me.advIdGrupoFormacion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescGrupoFormacion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblIdGrupoFormacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAñoDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAñoHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboAñoDesde = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cboAñoHasta = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cboAñoDesde, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboAñoHasta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.cboAñoHasta)
        Me.FilterPanel.Controls.Add(Me.cboAñoDesde)
        Me.FilterPanel.Controls.Add(Me.lblAñoHasta)
        Me.FilterPanel.Controls.Add(Me.lblAñoDesde)
        Me.FilterPanel.Controls.Add(Me.lblIdGrupoFormacion)
        Me.FilterPanel.Controls.Add(Me.ulDescGrupoFormacion)
        Me.FilterPanel.Controls.Add(Me.advIdGrupoFormacion)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 211)
        Me.FilterPanel.Size = New System.Drawing.Size(784, 58)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(784, 211)
        '
        'Grid
        '
        GridEX1_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEX1_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "RHAccionFormacion"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.Size = New System.Drawing.Size(784, 211)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCIRHResumenAccionesFormativas"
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
        Me.MainPanel.Size = New System.Drawing.Size(784, 269)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(784, 269)
        '
        'advIdGrupoFormacion
        '
        Me.advIdGrupoFormacion.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescGrupoFormacion", Me.ulDescGrupoFormacion)})
        Me.advIdGrupoFormacion.DisabledBackColor = System.Drawing.Color.White
        Me.advIdGrupoFormacion.EntityName = "RHGrupoFormacion"
        Me.advIdGrupoFormacion.Location = New System.Drawing.Point(115, 27)
        Me.advIdGrupoFormacion.Name = "advIdGrupoFormacion"
        Me.advIdGrupoFormacion.PrimaryDataFields = "IdGrupoFormacion"
        Me.advIdGrupoFormacion.SecondaryDataFields = "IdGrupoFormacion"
        Me.advIdGrupoFormacion.Size = New System.Drawing.Size(88, 23)
        Me.advIdGrupoFormacion.TabIndex = 0
        '
        'ulDescGrupoFormacion
        '
        Me.ulDescGrupoFormacion.Location = New System.Drawing.Point(207, 27)
        Me.ulDescGrupoFormacion.Name = "ulDescGrupoFormacion"
        Me.ulDescGrupoFormacion.Size = New System.Drawing.Size(231, 24)
        Me.ulDescGrupoFormacion.TabIndex = 2
        '
        'lblIdGrupoFormacion
        '
        Me.lblIdGrupoFormacion.Location = New System.Drawing.Point(5, 29)
        Me.lblIdGrupoFormacion.Name = "lblIdGrupoFormacion"
        Me.lblIdGrupoFormacion.Size = New System.Drawing.Size(105, 13)
        Me.lblIdGrupoFormacion.TabIndex = 1
        Me.lblIdGrupoFormacion.Text = "Grupo Formación"
        '
        'lblAñoDesde
        '
        Me.lblAñoDesde.Location = New System.Drawing.Point(448, 32)
        Me.lblAñoDesde.Name = "lblAñoDesde"
        Me.lblAñoDesde.Size = New System.Drawing.Size(69, 13)
        Me.lblAñoDesde.TabIndex = 3
        Me.lblAñoDesde.Text = "Año Desde"
        '
        'lblAñoHasta
        '
        Me.lblAñoHasta.Location = New System.Drawing.Point(619, 32)
        Me.lblAñoHasta.Name = "lblAñoHasta"
        Me.lblAñoHasta.Size = New System.Drawing.Size(65, 13)
        Me.lblAñoHasta.TabIndex = 5
        Me.lblAñoHasta.Text = "Año Hasta"
        '
        'cboAñoDesde
        '
        Me.cboAñoDesde.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Layout_0.LayoutString = resources.GetString("cboAñoDesde_DesignTimeLayout.LayoutString")
        Me.cboAñoDesde.DesignTimeLayout = Layout_0
        Me.cboAñoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cboAñoDesde.DisplayMember = "Año"
        Me.cboAñoDesde.Location = New System.Drawing.Point(523, 29)
        Me.cboAñoDesde.MaxLength = 4
        Me.cboAñoDesde.Name = "cboAñoDesde"
        Me.cboAñoDesde.SelectedIndex = -1
        Me.cboAñoDesde.SelectedItem = Nothing
        Me.cboAñoDesde.Size = New System.Drawing.Size(88, 21)
        Me.cboAñoDesde.TabIndex = 1
        Me.cboAñoDesde.ValueMember = "Año"
        '
        'cboAñoHasta
        '
        Me.cboAñoHasta.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Layout_1.LayoutString = resources.GetString("cboAñoHasta_DesignTimeLayout.LayoutString")
        Me.cboAñoHasta.DesignTimeLayout = Layout_1
        Me.cboAñoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cboAñoHasta.DisplayMember = "Año"
        Me.cboAñoHasta.Location = New System.Drawing.Point(688, 29)
        Me.cboAñoHasta.MaxLength = 4
        Me.cboAñoHasta.Name = "cboAñoHasta"
        Me.cboAñoHasta.SelectedIndex = -1
        Me.cboAñoHasta.SelectedItem = Nothing
        Me.cboAñoHasta.Size = New System.Drawing.Size(88, 21)
        Me.cboAñoHasta.TabIndex = 2
        Me.cboAñoHasta.ValueMember = "Año"
        '
        'CIResumenAccionesFormativas
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(792, 357)
        Me.EntityName = "RHAccionFormacion"
        Me.Name = "CIResumenAccionesFormativas"
        Me.Text = "CIResumenAccionesFormativas"
        Me.ViewName = "vCIRHResumenAccionesFormativas"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cboAñoDesde, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAñoHasta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
