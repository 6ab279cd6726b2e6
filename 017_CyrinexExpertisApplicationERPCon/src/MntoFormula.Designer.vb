Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows.UI.CommandBars
Imports Janus.Windows.GridEX

Partial Public Class MntoFormula
    Inherits SimpleMnto

    'UserControl1 reemplaza a Dispose para limpiar la lista de componentes.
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

    Friend WithEvents pnlTop As Panel
    Friend WithEvents txtDescFormula As TextBox
    Friend WithEvents txtIdFormula As TextBox
    Friend WithEvents lblIdFormula As Label
    Friend WithEvents ViewCaracteristicas As UICommand
    Friend WithEvents ViewCaracteristicas1 As UICommand
    Friend WithEvents pnlCaracteristicas As Panel
    Friend WithEvents lblCaracteristica As Label
    Friend WithEvents pnlLblCaracteristica As Panel
    Friend WithEvents lblDescFormula As Label
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents ViewLeyenda As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ViewLeyenda1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents GridCaracteristicas As Grid
    Friend WithEvents GridEvaluacion As Grid
    Friend WithEvents chkValidada As CheckBox

    'REQUERIDO POR EL DISEÑADOR DE WINDOWS FORMS
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoFormula))
        Dim GridCaracteristicas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEvaluacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.pnlTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.chkValidada = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblDescFormula = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDescFormula = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtIdFormula = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblIdFormula = New Cyrinex.Expertis.Engine.UI.Label
        Me.ViewCaracteristicas = New Janus.Windows.UI.CommandBars.UICommand("ViewCaracteristicas")
        Me.ViewCaracteristicas1 = New Janus.Windows.UI.CommandBars.UICommand("ViewCaracteristicas")
        Me.pnlCaracteristicas = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridCaracteristicas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.GridEvaluacion = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlLblCaracteristica = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblCaracteristica = New Cyrinex.Expertis.Engine.UI.Label
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.ViewLeyenda = New Janus.Windows.UI.CommandBars.UICommand("ViewLeyenda")
        Me.ViewLeyenda1 = New Janus.Windows.UI.CommandBars.UICommand("ViewLeyenda")
        Me.EditorFormula1 = New EditorFormula
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        Me.pnlCaracteristicas.SuspendLayout()
        CType(Me.GridCaracteristicas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridEvaluacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLblCaracteristica.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.ViewCaracteristicas1, Me.ViewLeyenda1})
        Me.ToolBar.Size = New System.Drawing.Size(651, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.ViewCaracteristicas, Me.ViewLeyenda})
        '
        'GoFirst
        '
        Me.GoFirst.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.GoFirst.Icon = CType(resources.GetObject("GoFirst.Icon"), System.Drawing.Icon)
        '
        'GoPrevious
        '
        Me.GoPrevious.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.GoPrevious.Icon = CType(resources.GetObject("GoPrevious.Icon"), System.Drawing.Icon)
        '
        'GoNext
        '
        Me.GoNext.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.GoNext.Icon = CType(resources.GetObject("GoNext.Icon"), System.Drawing.Icon)
        '
        'Delete
        '
        Me.Delete.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.Delete.Icon = CType(resources.GetObject("Delete.Icon"), System.Drawing.Icon)
        Me.Delete.Text = ""
        '
        'Ok
        '
        Me.Ok.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.Ok.Icon = CType(resources.GetObject("Ok.Icon"), System.Drawing.Icon)
        Me.Ok.Text = ""
        '
        'Cancel
        '
        Me.Cancel.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.Cancel.Icon = CType(resources.GetObject("Cancel.Icon"), System.Drawing.Icon)
        Me.Cancel.Text = ""
        '
        'Print
        '
        Me.Print.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.Print.Icon = CType(resources.GetObject("Print.Icon"), System.Drawing.Icon)
        Me.Print.Text = ""
        '
        'Search
        '
        Me.Search.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.Search.Icon = CType(resources.GetObject("Search.Icon"), System.Drawing.Icon)
        Me.Search.Text = ""
        '
        'GoLast
        '
        Me.GoLast.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.GoLast.Icon = CType(resources.GetObject("GoLast.Icon"), System.Drawing.Icon)
        '
        'FindText
        '
        Me.FindText.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Find
        '
        Me.Find.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.Find.Icon = CType(resources.GetObject("Find.Icon"), System.Drawing.Icon)
        Me.Find.Text = ""
        '
        'NewRow
        '
        Me.NewRow.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.NewRow.Icon = CType(resources.GetObject("NewRow.Icon"), System.Drawing.Icon)
        Me.NewRow.Text = ""
        '
        'Requery
        '
        Me.Requery.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.Requery.Icon = CType(resources.GetObject("Requery.Icon"), System.Drawing.Icon)
        Me.Requery.Text = ""
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        Me.ExecuteActions.ToolTipText = "Evaluar Fórmula"
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.EditorFormula1)
        Me.MainPanel.Controls.Add(Me.Splitter1)
        Me.MainPanel.Controls.Add(Me.pnlCaracteristicas)
        Me.MainPanel.Controls.Add(Me.pnlTop)
        Me.MainPanel.Size = New System.Drawing.Size(643, 378)
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.chkValidada)
        Me.pnlTop.Controls.Add(Me.lblDescFormula)
        Me.pnlTop.Controls.Add(Me.txtDescFormula)
        Me.pnlTop.Controls.Add(Me.txtIdFormula)
        Me.pnlTop.Controls.Add(Me.lblIdFormula)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(643, 62)
        Me.pnlTop.TabIndex = 0
        '
        'chkValidada
        '
        Me.TryDataBinding(Me.chkValidada, New System.Windows.Forms.Binding("BindableValue", Me, "Validada", True))
        Me.chkValidada.Enabled = False
        Me.chkValidada.Location = New System.Drawing.Point(438, 6)
        Me.chkValidada.Name = "chkValidada"
        Me.chkValidada.Size = New System.Drawing.Size(104, 23)
        Me.chkValidada.TabIndex = 7
        Me.chkValidada.Text = "Validada"
        '
        'lblDescFormula
        '
        Me.lblDescFormula.Location = New System.Drawing.Point(7, 35)
        Me.lblDescFormula.Name = "lblDescFormula"
        Me.lblDescFormula.Size = New System.Drawing.Size(73, 13)
        Me.lblDescFormula.TabIndex = 6
        Me.lblDescFormula.Text = "Descripción"
        '
        'txtDescFormula
        '
        Me.TryDataBinding(Me.txtDescFormula, New System.Windows.Forms.Binding("Text", Me, "DescFormula", True))
        Me.txtDescFormula.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescFormula.Location = New System.Drawing.Point(83, 34)
        Me.txtDescFormula.Name = "txtDescFormula"
        Me.txtDescFormula.Size = New System.Drawing.Size(554, 21)
        Me.txtDescFormula.TabIndex = 1
        '
        'txtIdFormula
        '
        Me.TryDataBinding(Me.txtIdFormula, New System.Windows.Forms.Binding("Text", Me, "IdFormula", True))
        Me.txtIdFormula.DisabledBackColor = System.Drawing.Color.White
        Me.txtIdFormula.Location = New System.Drawing.Point(83, 9)
        Me.txtIdFormula.Name = "txtIdFormula"
        Me.txtIdFormula.Size = New System.Drawing.Size(180, 21)
        Me.txtIdFormula.TabIndex = 0
        '
        'lblIdFormula
        '
        Me.lblIdFormula.Location = New System.Drawing.Point(7, 10)
        Me.lblIdFormula.Name = "lblIdFormula"
        Me.lblIdFormula.Size = New System.Drawing.Size(53, 13)
        Me.lblIdFormula.TabIndex = 4
        Me.lblIdFormula.Text = "Fórmula"
        '
        'ViewCaracteristicas
        '
        Me.ViewCaracteristicas.Icon = CType(resources.GetObject("ViewCaracteristicas.Icon"), System.Drawing.Icon)
        Me.ViewCaracteristicas.Key = "ViewCaracteristicas"
        Me.ViewCaracteristicas.Name = "ViewCaracteristicas"
        Me.ViewCaracteristicas.ToolTipText = "Ver Características utilizadas"
        '
        'ViewCaracteristicas1
        '
        Me.ViewCaracteristicas1.Key = "ViewCaracteristicas"
        Me.ViewCaracteristicas1.Name = "ViewCaracteristicas1"
        '
        'pnlCaracteristicas
        '
        Me.pnlCaracteristicas.Controls.Add(Me.GridCaracteristicas)
        Me.pnlCaracteristicas.Controls.Add(Me.Splitter2)
        Me.pnlCaracteristicas.Controls.Add(Me.GridEvaluacion)
        Me.pnlCaracteristicas.Controls.Add(Me.pnlLblCaracteristica)
        Me.pnlCaracteristicas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlCaracteristicas.Location = New System.Drawing.Point(0, 236)
        Me.pnlCaracteristicas.Name = "pnlCaracteristicas"
        Me.pnlCaracteristicas.Size = New System.Drawing.Size(643, 142)
        Me.pnlCaracteristicas.TabIndex = 1
        Me.pnlCaracteristicas.Visible = False
        '
        'GridCaracteristicas
        '
        Me.GridCaracteristicas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridCaracteristicas.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        GridCaracteristicas_DesignTimeLayout.LayoutString = resources.GetString("GridCaracteristicas_DesignTimeLayout.LayoutString")
        Me.GridCaracteristicas.DesignTimeLayout = GridCaracteristicas_DesignTimeLayout
        Me.GridCaracteristicas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCaracteristicas.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridCaracteristicas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridCaracteristicas.EntityName = Nothing
        Me.GridCaracteristicas.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridCaracteristicas.Location = New System.Drawing.Point(0, 27)
        Me.GridCaracteristicas.Name = "GridCaracteristicas"
        Me.GridCaracteristicas.PrimaryDataFields = Nothing
        Me.GridCaracteristicas.SecondaryDataFields = Nothing
        Me.GridCaracteristicas.Size = New System.Drawing.Size(387, 115)
        Me.GridCaracteristicas.TabIndex = 0
        Me.GridCaracteristicas.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridCaracteristicas.ViewName = Nothing
        '
        'Splitter2
        '
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Splitter2.Location = New System.Drawing.Point(387, 27)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(2, 115)
        Me.Splitter2.TabIndex = 7
        Me.Splitter2.TabStop = False
        '
        'GridEvaluacion
        '
        Me.GridEvaluacion.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridEvaluacion.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridEvaluacion.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridEvaluacion.ColumnAutoResize = True
        Me.GridEvaluacion.ColumnHeaders = Janus.Windows.GridEX.InheritableBoolean.False
        GridEvaluacion_DesignTimeLayout.LayoutString = resources.GetString("GridEvaluacion_DesignTimeLayout.LayoutString")
        Me.GridEvaluacion.DesignTimeLayout = GridEvaluacion_DesignTimeLayout
        Me.GridEvaluacion.Dock = System.Windows.Forms.DockStyle.Right
        Me.GridEvaluacion.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridEvaluacion.EntityName = Nothing
        Me.GridEvaluacion.GridLines = Janus.Windows.GridEX.GridLines.Horizontal
        Me.GridEvaluacion.Location = New System.Drawing.Point(389, 27)
        Me.GridEvaluacion.Name = "GridEvaluacion"
        Me.GridEvaluacion.PrimaryDataFields = Nothing
        Me.GridEvaluacion.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridEvaluacion.SecondaryDataFields = Nothing
        Me.GridEvaluacion.Size = New System.Drawing.Size(254, 115)
        Me.GridEvaluacion.TabIndex = 1
        Me.GridEvaluacion.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridEvaluacion.ViewName = Nothing
        '
        'pnlLblCaracteristica
        '
        Me.pnlLblCaracteristica.Controls.Add(Me.lblCaracteristica)
        Me.pnlLblCaracteristica.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLblCaracteristica.Location = New System.Drawing.Point(0, 0)
        Me.pnlLblCaracteristica.Name = "pnlLblCaracteristica"
        Me.pnlLblCaracteristica.Size = New System.Drawing.Size(643, 27)
        Me.pnlLblCaracteristica.TabIndex = 0
        '
        'lblCaracteristica
        '
        Me.lblCaracteristica.Location = New System.Drawing.Point(4, 6)
        Me.lblCaracteristica.Name = "lblCaracteristica"
        Me.lblCaracteristica.Size = New System.Drawing.Size(92, 13)
        Me.lblCaracteristica.TabIndex = 1
        Me.lblCaracteristica.Text = "Características"
        '
        'Splitter1
        '
        Me.Splitter1.Cursor = System.Windows.Forms.Cursors.HSplit
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter1.Location = New System.Drawing.Point(0, 233)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(643, 3)
        Me.Splitter1.TabIndex = 3
        Me.Splitter1.TabStop = False
        '
        'ViewLeyenda
        '
        Me.ViewLeyenda.Icon = CType(resources.GetObject("ViewLeyenda.Icon"), System.Drawing.Icon)
        Me.ViewLeyenda.Key = "ViewLeyenda"
        Me.ViewLeyenda.Name = "ViewLeyenda"
        Me.ViewLeyenda.Text = "Ver Leyenda"
        Me.ViewLeyenda.ToolTipText = "Ver Leyenda"
        '
        'ViewLeyenda1
        '
        Me.ViewLeyenda1.Key = "ViewLeyenda"
        Me.ViewLeyenda1.Name = "ViewLeyenda1"
        '
        'EditorFormula1
        '
        Me.EditorFormula1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EditorFormula1.Formula = Nothing
        Me.EditorFormula1.IDFormula = Nothing
        Me.EditorFormula1.Location = New System.Drawing.Point(0, 62)
        Me.EditorFormula1.MostrarVisor = False
        Me.EditorFormula1.Name = "EditorFormula1"
        Me.EditorFormula1.Size = New System.Drawing.Size(643, 171)
        Me.EditorFormula1.SoloLectura = False
        Me.EditorFormula1.TabIndex = 0
        '
        'MntoFormula
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(651, 451)
        Me.EntityName = "CfgMaestroFormula"
        Me.Name = "MntoFormula"
        Me.NavigationFields = "IDFormula"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.txtIdFormula})
        Me.Text = "MntoFormula"
        Me.ViewName = "frmMntoFormulas"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        Me.pnlCaracteristicas.ResumeLayout(False)
        CType(Me.GridCaracteristicas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridEvaluacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLblCaracteristica.ResumeLayout(False)
        Me.pnlLblCaracteristica.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EditorFormula1 As Cyrinex.Expertis.Application.ERP.Configurador.EditorFormula
End Class
