<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIEncuestas
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents FraCriterios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GridResultado As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents VerCriterios As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents VerCriterios1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents GridConsulta As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents pnlCriterios As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents optAND As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents optOR As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents cbxFechaEncuesta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaEncuesta As Cyrinex.Expertis.Engine.UI.Label
    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIEncuestas))
        Me.FraCriterios = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.GridConsulta = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.pnlCriterios = New cyrinex.expertis.engine.ui.panel()
        Me.cbxFechaEncuesta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFechaEncuesta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.optAND = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.optOR = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.GridResultado = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.VerCriterios = New Janus.Windows.UI.CommandBars.UICommand("VerCriterios")
        Me.VerCriterios1 = New Janus.Windows.UI.CommandBars.UICommand("VerCriterios")
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.FraCriterios.SuspendLayout()
        CType(Me.GridConsulta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCriterios.suspendlayout
        CType(Me.GridResultado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.VerCriterios})
        '
        'CheckAll
        '
        Me.CheckAll.Icon = CType(resources.GetObject("CheckAll.Icon"), System.Drawing.Icon)
        Me.CheckAll.Text = ""
        '
        'UncheckAll
        '
        Me.UncheckAll.Icon = CType(resources.GetObject("UncheckAll.Icon"), System.Drawing.Icon)
        Me.UncheckAll.Text = ""
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Icon = CType(resources.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
        Me.ExecuteQuery.Text = ""
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Icon = CType(resources.GetObject("ShowAllCheckedItems.Icon"), System.Drawing.Icon)
        Me.ShowAllCheckedItems.Text = ""
        '
        'ClearFilter
        '
        Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        Me.ClearFilter.Text = ""
        '
        'Export
        '
        Me.Export.Icon = CType(resources.GetObject("Export.Icon"), System.Drawing.Icon)
        Me.Export.Text = ""
        '
        'Toolbar
        '
        Me.Toolbar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.VerCriterios1})
        Me.Toolbar.Location = New System.Drawing.Point(49, 0)
        Me.Toolbar.Size = New System.Drawing.Size(222, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.GridResultado)
        Me.MainPanel.Controls.Add(Me.Splitter1)
        Me.MainPanel.Controls.Add(Me.FraCriterios)
        Me.MainPanel.Size = New System.Drawing.Size(784, 478)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(784, 478)
        '
        'FraCriterios
        '
        Me.FraCriterios.Controls.Add(Me.GridConsulta)
        Me.FraCriterios.Controls.Add(Me.pnlCriterios)
        Me.FraCriterios.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraCriterios.Location = New System.Drawing.Point(0, 259)
        Me.FraCriterios.Name = "FraCriterios"
        Me.FraCriterios.Size = New System.Drawing.Size(784, 219)
        Me.FraCriterios.TabIndex = 0
        Me.FraCriterios.TabStop = False
        Me.FraCriterios.Text = "Criterios de Selección"
        '
        'GridConsulta
        '
        Me.GridConsulta.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        GridEXLayout1.LayoutString = resources.GetString("GridConsulta_DesignTimeLayout.LayoutString")
        Me.GridConsulta.DesignTimeLayout = GridEXLayout1
        Me.GridConsulta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridConsulta.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridConsulta.EntityName = "EmpresaCuestion"
        Me.GridConsulta.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridConsulta.Location = New System.Drawing.Point(3, 48)
        Me.GridConsulta.Name = "GridConsulta"
        Me.GridConsulta.PrimaryDataFields = ""
        Me.GridConsulta.RequeryManually = True
        Me.GridConsulta.SecondaryDataFields = ""
        Me.GridConsulta.Size = New System.Drawing.Size(778, 168)
        Me.GridConsulta.TabIndex = 4
        Me.GridConsulta.ViewName = "vMntoEmpresaCuestion"
        '
        'pnlCriterios
        '
        Me.pnlCriterios.Controls.Add(Me.cbxFechaEncuesta)
        Me.pnlCriterios.Controls.Add(Me.lblFechaEncuesta)
        Me.pnlCriterios.Controls.Add(Me.optAND)
        Me.pnlCriterios.Controls.Add(Me.optOR)
        Me.pnlCriterios.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCriterios.Location = New System.Drawing.Point(3, 17)
        Me.pnlCriterios.Name = "pnlCriterios"
        Me.pnlCriterios.Size = New System.Drawing.Size(778, 31)
        Me.pnlCriterios.TabIndex = 1
        '
        'cbxFechaEncuesta
        '
        Me.cbxFechaEncuesta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaEncuesta.Location = New System.Drawing.Point(652, 6)
        Me.cbxFechaEncuesta.Name = "cbxFechaEncuesta"
        Me.cbxFechaEncuesta.Size = New System.Drawing.Size(121, 21)
        Me.cbxFechaEncuesta.TabIndex = 3
        '
        'lblFechaEncuesta
        '
        Me.lblFechaEncuesta.Location = New System.Drawing.Point(548, 9)
        Me.lblFechaEncuesta.Name = "lblFechaEncuesta"
        Me.lblFechaEncuesta.Size = New System.Drawing.Size(95, 13)
        Me.lblFechaEncuesta.TabIndex = 4
        Me.lblFechaEncuesta.Text = "Fecha Encuesta"
        '
        'optAND
        '
        Me.optAND.Checked = True
        Me.optAND.Location = New System.Drawing.Point(284, 5)
        Me.optAND.Name = "optAND"
        Me.optAND.Size = New System.Drawing.Size(234, 23)
        Me.optAND.TabIndex = 1
        Me.optAND.TabStop = True
        Me.optAND.Text = "que cumplan todas las condiciones"
        '
        'optOR
        '
        Me.optOR.Location = New System.Drawing.Point(10, 5)
        Me.optOR.Name = "optOR"
        Me.optOR.Size = New System.Drawing.Size(263, 23)
        Me.optOR.TabIndex = 0
        Me.optOR.Text = "que cumplan algunas de las condiciones"
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter1.Location = New System.Drawing.Point(0, 254)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(784, 5)
        Me.Splitter1.TabIndex = 40
        Me.Splitter1.TabStop = False
        '
        'GridResultado
        '
        Me.GridResultado.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridResultado.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridResultado.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        GridEXLayout2.LayoutString = resources.GetString("GridResultado_DesignTimeLayout.LayoutString")
        Me.GridResultado.DesignTimeLayout = GridEXLayout2
        Me.GridResultado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridResultado.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridResultado.EntityName = "Empresa"
        Me.GridResultado.FrozenColumns = 2
        Me.GridResultado.Location = New System.Drawing.Point(0, 0)
        Me.GridResultado.Name = "GridResultado"
        Me.GridResultado.PrimaryDataFields = Nothing
        Me.GridResultado.SecondaryDataFields = Nothing
        Me.GridResultado.Size = New System.Drawing.Size(784, 254)
        Me.GridResultado.TabIndex = 41
        Me.GridResultado.ViewName = "vCIEncuestasEmpresas"
        '
        'VerCriterios
        '
        Me.VerCriterios.Icon = CType(resources.GetObject("VerCriterios.Icon"), System.Drawing.Icon)
        Me.VerCriterios.Key = "VerCriterios"
        Me.VerCriterios.Name = "VerCriterios"
        Me.VerCriterios.ToolTipText = "Ocultar Criterios"
        '
        'VerCriterios1
        '
        Me.VerCriterios1.Key = "VerCriterios"
        Me.VerCriterios1.Name = "VerCriterios1"
        '
        'CIEncuestas
        '
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Name = "CIEncuestas"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.FraCriterios.ResumeLayout(False)
        CType(Me.GridConsulta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCriterios.ResumeLayout(False)
        Me.pnlCriterios.PerformLayout()
        CType(Me.GridResultado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
