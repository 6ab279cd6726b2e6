Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoEvalOficioEmpresa
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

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
    Friend WithEvents pnlTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ulDescEmpresa As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advIDEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDEmpresa1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Grid As Cyrinex.Expertis.Engine.UI.Grid

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoEvalOficioEmpresa))
        Me.pnlTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ulDescEmpresa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDEmpresa1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Grid = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.pnlTop.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(643, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'Delete
        '
        Me.Delete.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'NewRow
        '
        Me.NewRow.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Grid)
        Me.MainPanel.Controls.Add(Me.pnlTop)
        Me.MainPanel.Size = New System.Drawing.Size(752, 405)
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.ulDescEmpresa)
        Me.pnlTop.Controls.Add(Me.advIDEmpresa)
        Me.pnlTop.Controls.Add(Me.lblIDEmpresa1)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(752, 32)
        Me.pnlTop.TabIndex = 0
        '
        'ulDescEmpresa
        '
        Me.TryDataBinding(Me.ulDescEmpresa, New System.Windows.Forms.Binding("Text", Me.advIDEmpresa, "DescEmpresa", True))
        Me.ulDescEmpresa.Location = New System.Drawing.Point(165, 4)
        Me.ulDescEmpresa.Name = "ulDescEmpresa"
        Me.ulDescEmpresa.Size = New System.Drawing.Size(360, 24)
        Me.ulDescEmpresa.TabIndex = 55
        '
        'advIDEmpresa
        '
        Me.TryDataBinding(Me.advIDEmpresa, New System.Windows.Forms.Binding("Text", Me, "IDEmpresa", True))
        Me.advIDEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advIDEmpresa.EntityName = "RHEmpresa"
        Me.advIDEmpresa.Location = New System.Drawing.Point(72, 5)
        Me.advIDEmpresa.Name = "advIDEmpresa"
        Me.advIDEmpresa.PrimaryDataFields = "IDEmpresa"
        Me.advIDEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advIDEmpresa.Size = New System.Drawing.Size(88, 23)
        Me.advIDEmpresa.TabIndex = 54
        '
        'lblIDEmpresa1
        '
        Me.lblIDEmpresa1.Location = New System.Drawing.Point(10, 8)
        Me.lblIDEmpresa1.Name = "lblIDEmpresa1"
        Me.lblIDEmpresa1.Size = New System.Drawing.Size(57, 13)
        Me.lblIDEmpresa1.TabIndex = 56
        Me.lblIDEmpresa1.Text = "Empresa"
        '
        'Grid
        '
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.Grid.EntityName = Nothing
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Location = New System.Drawing.Point(0, 32)
        Me.Grid.Name = "Grid"
        Me.Grid.PrimaryDataFields = Nothing
        Me.Grid.SecondaryDataFields = Nothing
        Me.Grid.Size = New System.Drawing.Size(752, 373)
        Me.Grid.TabIndex = 1
        Me.Grid.ViewName = Nothing
        '
        'MntoEvalOficioEmpresa
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(760, 478)
        Me.EntityName = "RHEmpresa"
        Me.Name = "MntoEvalOficioEmpresa"
        Me.NavigationFields = "IDEmpresa"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.advIDEmpresa})
        Me.Text = "MntoEvalOficioEmpresa"
        Me.ViewName = "tbRHEmpresa"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
