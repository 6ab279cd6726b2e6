<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVariables
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PGrid As System.Windows.Forms.Panel
    Friend WithEvents CmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents GridVariables As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridVariables_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVariables))
        Me.GridVariables = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.CmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.PGrid = New System.Windows.Forms.Panel
        CType(Me.GridVariables, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlButtons.suspendlayout()
        Me.PGrid.SuspendLayout()
        Me.SuspendLayout()
        '
        'GridVariables
        '
        Me.GridVariables.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDVariable", "Variable", "IDVariable", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescVariable", "DescVariable")}), "tbMaestroVariable")})
        GridVariables_DesignTimeLayout.LayoutString = resources.GetString("GridVariables_DesignTimeLayout.LayoutString")
        Me.GridVariables.DesignTimeLayout = GridVariables_DesignTimeLayout
        Me.GridVariables.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridVariables.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridVariables.EntityName = "CaracteristicaVariable"
        Me.GridVariables.Location = New System.Drawing.Point(0, 0)
        Me.GridVariables.Name = "GridVariables"
        Me.GridVariables.PrimaryDataFields = Nothing
        Me.GridVariables.RelationMode = Cyrinex.Expertis.Engine.RelationMode.None
        Me.GridVariables.SecondaryDataFields = ""
        Me.GridVariables.Size = New System.Drawing.Size(544, 269)
        Me.GridVariables.TabIndex = 0
        Me.GridVariables.ViewName = "vFrmMntoCaracteristicaVariable"
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.CmdCancelar)
        Me.PnlButtons.Controls.Add(Me.CmdAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 269)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(544, 48)
        Me.PnlButtons.TabIndex = 2
        '
        'CmdCancelar
        '
        Me.CmdCancelar.Location = New System.Drawing.Point(277, 8)
        Me.CmdCancelar.Name = "CmdCancelar"
        Me.CmdCancelar.Size = New System.Drawing.Size(102, 33)
        Me.CmdCancelar.TabIndex = 2
        Me.CmdCancelar.Text = "&Cancelar"
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(165, 8)
        Me.CmdAceptar.Name = "CmdAceptar"
        Me.CmdAceptar.Size = New System.Drawing.Size(102, 33)
        Me.CmdAceptar.TabIndex = 1
        Me.CmdAceptar.Text = "&Aceptar"
        '
        'PGrid
        '
        Me.PGrid.Controls.Add(Me.GridVariables)
        Me.PGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PGrid.Location = New System.Drawing.Point(0, 0)
        Me.PGrid.Name = "PGrid"
        Me.PGrid.Size = New System.Drawing.Size(544, 269)
        Me.PGrid.TabIndex = 3
        '
        'frmVariables
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(544, 317)
        Me.Controls.Add(Me.PGrid)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVariables"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Inserción de Variables"
        CType(Me.GridVariables, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlButtons.ResumeLayout(False)
        Me.PGrid.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
