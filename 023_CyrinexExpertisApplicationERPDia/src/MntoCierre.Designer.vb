Namespace Cyrinex.Expertis.Application.ERP.DiarioContable

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoCierre
   Inherits Cyrinex.Expertis.Engine.UI.GridMnto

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
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FraCriterios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents cmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents lblfwiPeriodos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPeriodos As Cyrinex.Expertis.Engine.UI.TextBox

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoCierre))
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraCriterios = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.lblfwiPeriodos = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPeriodos = New Cyrinex.Expertis.Engine.UI.TextBox
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.suspendlayout()
        Me.FraCriterios.SuspendLayout()
        Me.SuspendLayout()
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(465, 28)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 28)
        Me.MenuBar.Size = New System.Drawing.Size(696, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Panel1)
        Me.MainPanel.Size = New System.Drawing.Size(448, 421)
        Me.MainPanel.Controls.SetChildIndex(Me.Panel1, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Me.Grid.DataSource = Nothing
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "Cierre"
        Me.Grid.PrimaryDataFields = "IDEjercicio;IDMesCierre"
        Me.Grid.SecondaryDataFields = ""
        Me.Grid.Size = New System.Drawing.Size(448, 357)
        Me.Grid.TabIndex = 6
        Me.Grid.ViewName = "vFrmMntoCierreCierre"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.FraCriterios)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 357)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(448, 64)
        Me.Panel1.TabIndex = 5
        '
        'FraCriterios
        '
        Me.FraCriterios.Controls.Add(Me.cmbAceptar)
        Me.FraCriterios.Controls.Add(Me.lblfwiPeriodos)
        Me.FraCriterios.Controls.Add(Me.txtPeriodos)
        Me.FraCriterios.Location = New System.Drawing.Point(8, 1)
        Me.FraCriterios.Name = "FraCriterios"
        Me.FraCriterios.Size = New System.Drawing.Size(336, 55)
        Me.FraCriterios.TabIndex = 5
        Me.FraCriterios.TabStop = False
        '
        'cmbAceptar
        '
        Me.cmbAceptar.Location = New System.Drawing.Point(231, 17)
        Me.cmbAceptar.Name = "cmbAceptar"
        Me.cmbAceptar.Size = New System.Drawing.Size(85, 29)
        Me.cmbAceptar.TabIndex = 1
        Me.cmbAceptar.Text = "Aceptar"
        '
        'lblfwiPeriodos
        '
        Me.lblfwiPeriodos.Location = New System.Drawing.Point(9, 20)
        Me.lblfwiPeriodos.Name = "lblfwiPeriodos"
        Me.lblfwiPeriodos.Size = New System.Drawing.Size(126, 13)
        Me.lblfwiPeriodos.TabIndex = 2
        Me.lblfwiPeriodos.Text = "Tamaño del Periodo:"
        '
        'txtPeriodos
        '
        Me.txtPeriodos.DisabledBackColor = System.Drawing.Color.White
        Me.txtPeriodos.Location = New System.Drawing.Point(140, 20)
        Me.txtPeriodos.Name = "txtPeriodos"
        Me.txtPeriodos.Size = New System.Drawing.Size(57, 21)
        Me.txtPeriodos.TabIndex = 0
        '
        'MntoCierre
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "Cierre"
        Me.Name = "MntoCierre"
        Me.NavigationFields = "IDMesCierre"
        Me.ViewName = "vFrmMntoCierreCierre"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.FraCriterios.ResumeLayout(False)
        Me.FraCriterios.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class

End Namespace
