<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIEvaluacionDesempeno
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GrdEvaluacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIEvaluacionDesempeno))
        Me.LblOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblDescOperario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.GrdEvaluacion = New Cyrinex.Expertis.Engine.UI.Grid
        Me.CtrlGraficoEval1 = New Cyrinex.Expertis.Application.ERP.Graphics.CtrlGraficoEval
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Print2 = New Janus.Windows.UI.CommandBars.UICommand("Print2")
        Me.Print21 = New Janus.Windows.UI.CommandBars.UICommand("Print2")
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.GrdEvaluacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.suspendlayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.GrdEvaluacion)
        Me.FilterPanel.Controls.Add(Me.Panel1)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 220)
        Me.FilterPanel.Size = New System.Drawing.Size(852, 238)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.CtrlGraficoEval1)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(852, 220)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.CtrlGraficoEval1, 0)
        '
        'Grid
        '
        Me.Grid.Dock = System.Windows.Forms.DockStyle.None
        Me.Grid.Size = New System.Drawing.Size(852, 100)
        Me.Grid.Visible = False
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Print2})
        '
        'Toolbar
        '
        Me.Toolbar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Print21})
        Me.Toolbar.Size = New System.Drawing.Size(268, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(852, 458)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(852, 458)
        '
        'LblOperario
        '
        Me.LblOperario.Location = New System.Drawing.Point(5, 9)
        Me.LblOperario.Name = "LblOperario"
        Me.LblOperario.Size = New System.Drawing.Size(57, 13)
        Me.LblOperario.TabIndex = 0
        Me.LblOperario.Text = "Operario"
        '
        'AdvOperario
        '
        Me.AdvOperario.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescOperario", Me.ULblDescOperario)})
        Me.AdvOperario.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOperario.EntityName = "Operario"
        Me.AdvOperario.Location = New System.Drawing.Point(81, 6)
        Me.AdvOperario.Name = "AdvOperario"
        Me.AdvOperario.SecondaryDataFields = "IDOperario"
        Me.AdvOperario.Size = New System.Drawing.Size(157, 23)
        Me.AdvOperario.TabIndex = 1
        '
        'ULblDescOperario
        '
        Me.ULblDescOperario.Location = New System.Drawing.Point(244, 9)
        Me.ULblDescOperario.Name = "ULblDescOperario"
        Me.ULblDescOperario.Size = New System.Drawing.Size(282, 20)
        Me.ULblDescOperario.TabIndex = 3
        '
        'GrdEvaluacion
        '
        Me.GrdEvaluacion.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdEvaluacion.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdEvaluacion.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GrdEvaluacion_DesignTimeLayout.LayoutString = resources.GetString("GrdEvaluacion_DesignTimeLayout.LayoutString")
        Me.GrdEvaluacion.DesignTimeLayout = GrdEvaluacion_DesignTimeLayout
        Me.GrdEvaluacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdEvaluacion.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdEvaluacion.EntityName = Nothing
        Me.GrdEvaluacion.Location = New System.Drawing.Point(3, 53)
        Me.GrdEvaluacion.Name = "GrdEvaluacion"
        Me.GrdEvaluacion.PrimaryDataFields = Nothing
        Me.GrdEvaluacion.SecondaryDataFields = Nothing
        Me.GrdEvaluacion.Size = New System.Drawing.Size(846, 182)
        Me.GrdEvaluacion.TabIndex = 2
        Me.GrdEvaluacion.ViewName = Nothing
        '
        'CtrlGraficoEval1
        '
        Me.CtrlGraficoEval1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlGraficoEval1.Location = New System.Drawing.Point(0, 0)
        Me.CtrlGraficoEval1.Name = "CtrlGraficoEval1"
        Me.CtrlGraficoEval1.Size = New System.Drawing.Size(852, 220)
        Me.CtrlGraficoEval1.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.LblOperario)
        Me.Panel1.Controls.Add(Me.ULblDescOperario)
        Me.Panel1.Controls.Add(Me.AdvOperario)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 17)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(846, 36)
        Me.Panel1.TabIndex = 4
        '
        'Print2
        '
        Me.Print2.Icon = CType(resources.GetObject("Print2.Icon"), System.Drawing.Icon)
        Me.Print2.Key = "Print2"
        Me.Print2.Name = "Print2"
        '
        'Print21
        '
        Me.Print21.Key = "Print2"
        Me.Print21.Name = "Print21"
        '
        'CIEvaluacionDesempeno
        '
        Me.ClientSize = New System.Drawing.Size(860, 546)
        Me.Name = "CIEvaluacionDesempeno"
        Me.FilterPanel.ResumeLayout(False)
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.GrdEvaluacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AdvOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents GrdEvaluacion As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents ULblDescOperario As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents CtrlGraficoEval1 As Cyrinex.Expertis.Application.ERP.Graphics.CtrlGraficoEval
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Print2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Print21 As Janus.Windows.UI.CommandBars.UICommand
End Class
