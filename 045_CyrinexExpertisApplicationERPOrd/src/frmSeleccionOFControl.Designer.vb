<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSeleccionOFControl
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

    Friend WithEvents PnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents grid As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents lblCaption As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmdCancel As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdOk As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ntbPiezasPorCaja As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblNumPiezas As Cyrinex.Expertis.Engine.UI.Label
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSeleccionOFControl))
        Me.PnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.LblNumPiezas = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbPiezasPorCaja = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblCaption = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmdCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdOk = New Cyrinex.Expertis.Engine.UI.Button
        Me.grid = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PnlCabecera.SuspendLayout()
        Me.PnlButtons.SuspendLayout()
        CType(Me.grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PnlCabecera
        '
        Me.PnlCabecera.Controls.Add(Me.LblNumPiezas)
        Me.PnlCabecera.Controls.Add(Me.ntbPiezasPorCaja)
        Me.PnlCabecera.Controls.Add(Me.lblCaption)
        Me.PnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PnlCabecera.Name = "PnlCabecera"
        Me.PnlCabecera.Size = New System.Drawing.Size(832, 64)
        Me.PnlCabecera.TabIndex = 1
        '
        'LblNumPiezas
        '
        Me.LblNumPiezas.Location = New System.Drawing.Point(32, 32)
        Me.LblNumPiezas.Name = "LblNumPiezas"
        Me.LblNumPiezas.Size = New System.Drawing.Size(112, 13)
        Me.LblNumPiezas.TabIndex = 2
        Me.LblNumPiezas.Text = "Nº piezas por caja"
        '
        'ntbPiezasPorCaja
        '
        Me.ntbPiezasPorCaja.DisabledBackColor = System.Drawing.Color.White
        Me.ntbPiezasPorCaja.Location = New System.Drawing.Point(152, 32)
        Me.ntbPiezasPorCaja.Name = "ntbPiezasPorCaja"
        Me.ntbPiezasPorCaja.Size = New System.Drawing.Size(80, 21)
        Me.ntbPiezasPorCaja.TabIndex = 1
        '
        'lblCaption
        '
        Me.lblCaption.Location = New System.Drawing.Point(32, 8)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(57, 13)
        Me.lblCaption.TabIndex = 0
        Me.lblCaption.Text = "<Texto>"
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.cmdCancel)
        Me.PnlButtons.Controls.Add(Me.cmdOk)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 238)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(832, 48)
        Me.PnlButtons.TabIndex = 2
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(428, 11)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(84, 29)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Cancelar"
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(324, 11)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(84, 29)
        Me.cmdOk.TabIndex = 0
        Me.cmdOk.Text = "Aceptar"
        '
        'grid
        '
        Me.grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        grid_DesignTimeLayout.LayoutString = resources.GetString("grid_DesignTimeLayout.LayoutString")
        Me.grid.DesignTimeLayout = grid_DesignTimeLayout
        Me.grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grid.EntityName = ""
        Me.grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grid.Location = New System.Drawing.Point(0, 64)
        Me.grid.Name = "grid"
        Me.grid.PrimaryDataFields = ""
        Me.grid.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grid.SecondaryDataFields = ""
        Me.grid.Size = New System.Drawing.Size(832, 174)
        Me.grid.TabIndex = 3
        Me.grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grid.ViewName = ""
        '
        'frmSeleccionOFControl
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(832, 286)
        Me.Controls.Add(Me.grid)
        Me.Controls.Add(Me.PnlButtons)
        Me.Controls.Add(Me.PnlCabecera)
        Me.EntityName = "OFControl"
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSeleccionOFControl"
        Me.ViewName = "vRptEtiquetasEmpaquetado"
        Me.PnlCabecera.ResumeLayout(False)
        Me.PnlCabecera.PerformLayout()
        Me.PnlButtons.ResumeLayout(False)
        CType(Me.grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
