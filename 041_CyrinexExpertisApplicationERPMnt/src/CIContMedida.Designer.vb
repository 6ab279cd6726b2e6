Partial Class CIContMedida

#Region " Código generado por el Diseñador de Windows Forms "

    'Control invalida a Dispose de la clase base para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents AdvContador As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblContadorPrev As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblContadorPrev As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents FrmDatos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ULblDescOperario As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblOperario As Cyrinex.Expertis.Engine.UI.Label

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIContMedida))
        Me.LblContadorPrev = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmDatos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ULblDescOperario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvContador = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblContadorPrev = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.FrmDatos.SuspendLayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.ULblContadorPrev)
        Me.FilterPanel.Controls.Add(Me.AdvContador)
        Me.FilterPanel.Controls.Add(Me.LblContadorPrev)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 369)
        Me.FilterPanel.Size = New System.Drawing.Size(688, 52)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.FrmDatos)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 369)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.FrmDatos, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Me.Grid.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Nueva Medida", Cyrinex.Expertis.Engine.UI.CheckFieldType.Numeric, ""), New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarcaFecha2", "Fecha", Cyrinex.Expertis.Engine.UI.CheckFieldType.DateTime, "")})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "preventivoContador"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "idcontadorprev"
        Me.Grid.Location = New System.Drawing.Point(0, 57)
        Me.Grid.Size = New System.Drawing.Size(688, 312)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vCTLCIContMedida"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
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
        Me.Toolbar.Size = New System.Drawing.Size(320, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(688, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 421)
        '
        'LblContadorPrev
        '
        Me.LblContadorPrev.Location = New System.Drawing.Point(11, 25)
        Me.LblContadorPrev.Name = "LblContadorPrev"
        Me.LblContadorPrev.Size = New System.Drawing.Size(60, 13)
        Me.LblContadorPrev.TabIndex = 0
        Me.LblContadorPrev.Text = "Contador"
        Me.LblContadorPrev.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmDatos
        '
        Me.FrmDatos.Controls.Add(Me.ULblDescOperario)
        Me.FrmDatos.Controls.Add(Me.LblOperario)
        Me.FrmDatos.Controls.Add(Me.AdvOperario)
        Me.FrmDatos.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmDatos.Location = New System.Drawing.Point(0, 0)
        Me.FrmDatos.Name = "FrmDatos"
        Me.FrmDatos.Size = New System.Drawing.Size(688, 57)
        Me.FrmDatos.TabIndex = 1
        Me.FrmDatos.TabStop = False
        Me.FrmDatos.Text = "Datos Proceso"
        '
        'ULblDescOperario
        '
        Me.ULblDescOperario.Location = New System.Drawing.Point(184, 20)
        Me.ULblDescOperario.Name = "ULblDescOperario"
        Me.ULblDescOperario.Size = New System.Drawing.Size(288, 23)
        Me.ULblDescOperario.TabIndex = 2
        Me.ULblDescOperario.UseMnemonic = False
        '
        'LblOperario
        '
        Me.LblOperario.Location = New System.Drawing.Point(11, 25)
        Me.LblOperario.Name = "LblOperario"
        Me.LblOperario.Size = New System.Drawing.Size(57, 13)
        Me.LblOperario.TabIndex = 1
        Me.LblOperario.Text = "Operario"
        '
        'AdvOperario
        '
        Me.AdvOperario.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescOperario", Me.ULblDescOperario)})
        Me.TryDataBinding(Me.AdvOperario, New System.Windows.Forms.Binding("Text", Me.AdvOperario, "IDOperario", True))
        Me.AdvOperario.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOperario.EntityName = "Operario"
        Me.AdvOperario.Location = New System.Drawing.Point(74, 20)
        Me.AdvOperario.Name = "AdvOperario"
        Me.AdvOperario.SecondaryDataFields = "IDOperario"
        Me.AdvOperario.Size = New System.Drawing.Size(104, 23)
        Me.AdvOperario.TabIndex = 0
        '
        'AdvContador
        '
        Me.AdvContador.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescContadorPrev", Me.ULblContadorPrev)})
        Me.AdvContador.DisabledBackColor = System.Drawing.Color.White
        Me.AdvContador.EntityName = "PreventivoContador"
        Me.AdvContador.Location = New System.Drawing.Point(74, 20)
        Me.AdvContador.Name = "AdvContador"
        Me.AdvContador.SecondaryDataFields = "IDContadorPrev"
        Me.AdvContador.Size = New System.Drawing.Size(104, 23)
        Me.AdvContador.TabIndex = 1
        '
        'ULblContadorPrev
        '
        Me.ULblContadorPrev.Location = New System.Drawing.Point(184, 20)
        Me.ULblContadorPrev.Name = "ULblContadorPrev"
        Me.ULblContadorPrev.Size = New System.Drawing.Size(288, 23)
        Me.ULblContadorPrev.TabIndex = 2
        Me.ULblContadorPrev.UseMnemonic = False
        '
        'CIContMedida
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Nueva Medida", Cyrinex.Expertis.Engine.UI.CheckFieldType.Numeric, ""), New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarcaFecha2", "Fecha", Cyrinex.Expertis.Engine.UI.CheckFieldType.DateTime, "")})
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "preventivoContador"
        Me.KeyField = "idcontadorprev"
        Me.Name = "CIContMedida"
        Me.UseCheck = True
        Me.ViewName = "vCTLCIContMedida"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.FrmDatos.ResumeLayout(False)
        Me.FrmDatos.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
