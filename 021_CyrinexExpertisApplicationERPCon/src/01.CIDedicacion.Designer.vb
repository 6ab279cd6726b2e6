<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIDedicacion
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
        Me.components = New System.ComponentModel.Container
        Dim GrdDetalle_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GrdDetalle_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column5.ButtonImage")
        Dim GrdDedicacion_DesignTimeLayout As New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIDedicacion))
        Me.FrmPartes = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdDetalle = New Cyrinex.Expertis.Engine.UI.Grid
        Me.SplDedicacion = New System.Windows.Forms.SplitContainer
        Me.GrdDedicacion = New Cyrinex.Expertis.Engine.UI.Grid
        Me.LblOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblHorasTrabajadas = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbHorasTrabajadas = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NtbHorasAusencia = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblHorasAusencia = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.FrmPartes.SuspendLayout()
        CType(Me.GrdDetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplDedicacion.Panel1.SuspendLayout()
        Me.SplDedicacion.Panel2.SuspendLayout()
        Me.SplDedicacion.SuspendLayout()
        CType(Me.GrdDedicacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.NtbHorasAusencia)
        Me.FilterPanel.Controls.Add(Me.LblHorasAusencia)
        Me.FilterPanel.Controls.Add(Me.NtbHorasTrabajadas)
        Me.FilterPanel.Controls.Add(Me.LblHorasTrabajadas)
        Me.FilterPanel.Controls.Add(Me.cbxFechaHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.cbxFechaDesde)
        Me.FilterPanel.Controls.Add(Me.LblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.advIDOperario)
        Me.FilterPanel.Controls.Add(Me.LblOperario)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 392)
        Me.FilterPanel.Size = New System.Drawing.Size(828, 77)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.SplDedicacion)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(828, 392)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.SplDedicacion, 0)
        '
        'Grid
        '
        Me.Grid.AlternatingColors = True
        Me.Grid.Dock = System.Windows.Forms.DockStyle.None
        Me.Grid.EntityName = ""
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Size = New System.Drawing.Size(828, 326)
        Me.Grid.ViewName = ""
        '
        'CheckAll
        '
        Me.CheckAll.Icon = CType(resources.GetObject("CheckAll.Icon"), System.Drawing.Icon)
        '
        'UncheckAll
        '
        Me.UncheckAll.Icon = CType(resources.GetObject("UncheckAll.Icon"), System.Drawing.Icon)
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Icon = CType(resources.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Icon = CType(resources.GetObject("ShowAllCheckedItems.Icon"), System.Drawing.Icon)
        '
        'ClearFilter
        '
        Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        '
        'Export
        '
        Me.Export.Icon = CType(resources.GetObject("Export.Icon"), System.Drawing.Icon)
        '
        'Toolbar
        '
        Me.Toolbar.Location = New System.Drawing.Point(49, 0)
        Me.Toolbar.Size = New System.Drawing.Size(316, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(828, 469)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(828, 469)
        '
        'FrmPartes
        '
        Me.FrmPartes.Controls.Add(Me.GrdDetalle)
        Me.FrmPartes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmPartes.Location = New System.Drawing.Point(0, 0)
        Me.FrmPartes.Name = "FrmPartes"
        Me.FrmPartes.Size = New System.Drawing.Size(286, 392)
        Me.FrmPartes.TabIndex = 1
        Me.FrmPartes.TabStop = False
        Me.FrmPartes.Text = "Detalle de Parte"
        '
        'GrdDetalle
        '
        Me.GrdDetalle.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("MotivoAusencia", "MotivoAusencia", "IDMotivo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescMotivo", "DescMotivoAusencia"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Computable", "Computable")}))})
        Me.GrdDetalle.AlternatingColors = True
        GrdDetalle_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GrdDetalle_DesignTimeLayout_Reference_0.Instance"), Object)
        GrdDetalle_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GrdDetalle_DesignTimeLayout_Reference_0})
        GrdDetalle_DesignTimeLayout.LayoutString = resources.GetString("GrdDetalle_DesignTimeLayout.LayoutString")
        Me.GrdDetalle.DesignTimeLayout = GrdDetalle_DesignTimeLayout
        Me.GrdDetalle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdDetalle.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdDetalle.EntityName = "ControlPresencia"
        Me.GrdDetalle.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdDetalle.Location = New System.Drawing.Point(3, 17)
        Me.GrdDetalle.Name = "GrdDetalle"
        Me.GrdDetalle.PrimaryDataFields = Nothing
        Me.GrdDetalle.SecondaryDataFields = Nothing
        Me.GrdDetalle.Size = New System.Drawing.Size(280, 372)
        Me.GrdDetalle.TabIndex = 0
        Me.GrdDetalle.ViewName = "vCIControlPresenciaDetalle"
        '
        'SplDedicacion
        '
        Me.SplDedicacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplDedicacion.Location = New System.Drawing.Point(0, 0)
        Me.SplDedicacion.Name = "SplDedicacion"
        '
        'SplDedicacion.Panel1
        '
        Me.SplDedicacion.Panel1.Controls.Add(Me.GrdDedicacion)
        '
        'SplDedicacion.Panel2
        '
        Me.SplDedicacion.Panel2.Controls.Add(Me.FrmPartes)
        Me.SplDedicacion.Size = New System.Drawing.Size(828, 392)
        Me.SplDedicacion.SplitterDistance = 538
        Me.SplDedicacion.TabIndex = 2
        '
        'GrdDedicacion
        '
        Me.GrdDedicacion.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdDedicacion.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdDedicacion.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdDedicacion.AlternatingColors = True
        GrdDedicacion_DesignTimeLayout.LayoutString = resources.GetString("GrdDedicacion_DesignTimeLayout.LayoutString")
        Me.GrdDedicacion.DesignTimeLayout = GrdDedicacion_DesignTimeLayout
        Me.GrdDedicacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdDedicacion.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdDedicacion.EntityName = Nothing
        Me.GrdDedicacion.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdDedicacion.Location = New System.Drawing.Point(0, 0)
        Me.GrdDedicacion.Name = "GrdDedicacion"
        Me.GrdDedicacion.PrimaryDataFields = Nothing
        Me.GrdDedicacion.RelationMode = Cyrinex.Expertis.Engine.RelationMode.MasterView
        Me.GrdDedicacion.SecondaryDataFields = Nothing
        Me.GrdDedicacion.Size = New System.Drawing.Size(538, 392)
        Me.GrdDedicacion.TabIndex = 0
        Me.GrdDedicacion.ViewName = Nothing
        '
        'LblOperario
        '
        Me.LblOperario.Location = New System.Drawing.Point(8, 29)
        Me.LblOperario.Name = "LblOperario"
        Me.LblOperario.Size = New System.Drawing.Size(57, 13)
        Me.LblOperario.TabIndex = 0
        Me.LblOperario.Text = "Operario"
        '
        'advIDOperario
        '
        Me.advIDOperario.DisabledBackColor = System.Drawing.Color.White
        Me.advIDOperario.EntityName = "Operario"
        Me.advIDOperario.Location = New System.Drawing.Point(71, 24)
        Me.advIDOperario.Name = "advIDOperario"
        Me.advIDOperario.SecondaryDataFields = "IDOperario"
        Me.advIDOperario.Size = New System.Drawing.Size(117, 23)
        Me.advIDOperario.TabIndex = 0
        '
        'LblFechaDesde
        '
        Me.LblFechaDesde.Location = New System.Drawing.Point(278, 28)
        Me.LblFechaDesde.Name = "LblFechaDesde"
        Me.LblFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.LblFechaDesde.TabIndex = 2
        Me.LblFechaDesde.Text = "Fecha Desde"
        '
        'cbxFechaDesde
        '
        Me.cbxFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaDesde.Location = New System.Drawing.Point(364, 24)
        Me.cbxFechaDesde.Name = "cbxFechaDesde"
        Me.cbxFechaDesde.Size = New System.Drawing.Size(124, 21)
        Me.cbxFechaDesde.TabIndex = 1
        '
        'cbxFechaHasta
        '
        Me.cbxFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaHasta.Location = New System.Drawing.Point(364, 48)
        Me.cbxFechaHasta.Name = "cbxFechaHasta"
        Me.cbxFechaHasta.Size = New System.Drawing.Size(124, 21)
        Me.cbxFechaHasta.TabIndex = 2
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(278, 51)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.LblFechaHasta.TabIndex = 4
        Me.LblFechaHasta.Text = "Fecha Hasta"
        '
        'LblHorasTrabajadas
        '
        Me.LblHorasTrabajadas.Location = New System.Drawing.Point(605, 28)
        Me.LblHorasTrabajadas.Name = "LblHorasTrabajadas"
        Me.LblHorasTrabajadas.Size = New System.Drawing.Size(112, 13)
        Me.LblHorasTrabajadas.TabIndex = 6
        Me.LblHorasTrabajadas.Text = "Horas Presencia >"
        '
        'NtbHorasTrabajadas
        '
        Me.NtbHorasTrabajadas.DisabledBackColor = System.Drawing.Color.White
        Me.NtbHorasTrabajadas.Location = New System.Drawing.Point(730, 24)
        Me.NtbHorasTrabajadas.Name = "NtbHorasTrabajadas"
        Me.NtbHorasTrabajadas.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.ZeroOrNothing
        Me.NtbHorasTrabajadas.Size = New System.Drawing.Size(79, 21)
        Me.NtbHorasTrabajadas.TabIndex = 3
        '
        'NtbHorasAusencia
        '
        Me.NtbHorasAusencia.DisabledBackColor = System.Drawing.Color.White
        Me.NtbHorasAusencia.Location = New System.Drawing.Point(730, 48)
        Me.NtbHorasAusencia.Name = "NtbHorasAusencia"
        Me.NtbHorasAusencia.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.ZeroOrNothing
        Me.NtbHorasAusencia.Size = New System.Drawing.Size(79, 21)
        Me.NtbHorasAusencia.TabIndex = 4
        '
        'LblHorasAusencia
        '
        Me.LblHorasAusencia.Location = New System.Drawing.Point(605, 51)
        Me.LblHorasAusencia.Name = "LblHorasAusencia"
        Me.LblHorasAusencia.Size = New System.Drawing.Size(108, 13)
        Me.LblHorasAusencia.TabIndex = 8
        Me.LblHorasAusencia.Text = "Horas Ausencia >"
        '
        'CIDedicacion
        '
        Me.AllowUpdate = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(836, 557)
        Me.EntityName = ""
        Me.KeyField = ""
        Me.Name = "CIDedicacion"
        Me.Text = "CIDedicacion"
        Me.ViewName = ""
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.FrmPartes.ResumeLayout(False)
        CType(Me.GrdDetalle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplDedicacion.Panel1.ResumeLayout(False)
        Me.SplDedicacion.Panel2.ResumeLayout(False)
        Me.SplDedicacion.ResumeLayout(False)
        CType(Me.GrdDedicacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrmPartes As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GrdDetalle As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents SplDedicacion As System.Windows.Forms.SplitContainer
    Friend WithEvents GrdDedicacion As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents NtbHorasAusencia As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblHorasAusencia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbHorasTrabajadas As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblHorasTrabajadas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblOperario As Cyrinex.Expertis.Engine.UI.Label
End Class
