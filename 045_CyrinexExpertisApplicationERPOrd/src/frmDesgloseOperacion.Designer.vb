Partial Class frmDesgloseOperacion
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblPrompt As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents GridDesglose As Cyrinex.Expertis.Engine.UI.Grid

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PnlCabecera As System.Windows.Forms.Panel
    Friend WithEvents cmdCancel As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdOk As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents PnlButtons As System.Windows.Forms.Panel

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridDesglose_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDesgloseOperacion))
        Me.GridDesglose = New Cyrinex.Expertis.Engine.UI.Grid
        Me.lblPrompt = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlCabecera = New System.Windows.Forms.Panel
        Me.cmdCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdOk = New Cyrinex.Expertis.Engine.UI.Button
        Me.PnlButtons = New System.Windows.Forms.Panel
        CType(Me.GridDesglose, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlCabecera.SuspendLayout()
        Me.PnlButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'GridDesglose
        '
        Me.GridDesglose.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridDesglose.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridDesglose.ColumnAutoResize = True
        GridDesglose_DesignTimeLayout.LayoutString = resources.GetString("GridDesglose_DesignTimeLayout.LayoutString")
        Me.GridDesglose.DesignTimeLayout = GridDesglose_DesignTimeLayout
        Me.GridDesglose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDesglose.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridDesglose.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridDesglose.EntityName = Nothing
        Me.GridDesglose.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridDesglose.Location = New System.Drawing.Point(0, 56)
        Me.GridDesglose.Name = "GridDesglose"
        Me.GridDesglose.PrimaryDataFields = Nothing
        Me.GridDesglose.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridDesglose.SecondaryDataFields = Nothing
        Me.GridDesglose.Size = New System.Drawing.Size(770, 288)
        Me.GridDesglose.TabIndex = 0
        Me.GridDesglose.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridDesglose.ViewName = Nothing
        '
        'lblPrompt
        '
        Me.lblPrompt.Location = New System.Drawing.Point(16, 12)
        Me.lblPrompt.Name = "lblPrompt"
        Me.lblPrompt.Size = New System.Drawing.Size(512, 32)
        Me.lblPrompt.TabIndex = 1
        '
        'PnlCabecera
        '
        Me.PnlCabecera.Controls.Add(Me.lblPrompt)
        Me.PnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PnlCabecera.Name = "PnlCabecera"
        Me.PnlCabecera.Size = New System.Drawing.Size(770, 56)
        Me.PnlCabecera.TabIndex = 2
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(395, 8)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(117, 26)
        Me.cmdCancel.TabIndex = 15
        Me.cmdCancel.Text = "Cancelar"
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(259, 8)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(117, 26)
        Me.cmdOk.TabIndex = 14
        Me.cmdOk.Text = "Aceptar"
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.cmdOk)
        Me.PnlButtons.Controls.Add(Me.cmdCancel)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 304)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(770, 40)
        Me.PnlButtons.TabIndex = 16
        '
        'frmDesgloseOperacion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(770, 344)
        Me.Controls.Add(Me.PnlButtons)
        Me.Controls.Add(Me.GridDesglose)
        Me.Controls.Add(Me.PnlCabecera)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDesgloseOperacion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Desglose de Operaciones"
        CType(Me.GridDesglose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlCabecera.ResumeLayout(False)
        Me.PnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
