<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCargarMovimientos
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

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
        Dim GrdMovimientos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCargarMovimientos))
        Me.FrmMovimientos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdMovimientos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmMovimientos.SuspendLayout()
        CType(Me.GrdMovimientos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlButtons.suspendlayout()
        Me.SuspendLayout()
        '
        'FrmMovimientos
        '
        Me.FrmMovimientos.Controls().Add(Me.GrdMovimientos)
        Me.FrmMovimientos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmMovimientos.Location = New System.Drawing.Point(0, 0)
        Me.FrmMovimientos.Name = "FrmMovimientos"
        Me.FrmMovimientos.Size = New System.Drawing.Size(602, 312)
        Me.FrmMovimientos.TabIndex = 0
        Me.FrmMovimientos.TabStop = False
        Me.FrmMovimientos.Text = "Seleccione los tipos de movimiento..."
        '
        'GrdMovimientos
        '
        Me.GrdMovimientos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdMovimientos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        GrdMovimientos_DesignTimeLayout.LayoutString = resources.GetString("GrdMovimientos_DesignTimeLayout.LayoutString")
        Me.GrdMovimientos.DesignTimeLayout = GrdMovimientos_DesignTimeLayout
        Me.GrdMovimientos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdMovimientos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdMovimientos.EntityName = ""
        Me.GrdMovimientos.KeyField = "IDModelo;IDModeloTipoMovimiento"
        Me.GrdMovimientos.Location = New System.Drawing.Point(3, 17)
        Me.GrdMovimientos.Name = "GrdMovimientos"
        Me.GrdMovimientos.PrimaryDataFields = ""
        Me.GrdMovimientos.SecondaryDataFields = ""
        Me.GrdMovimientos.Size = New System.Drawing.Size(596, 292)
        Me.GrdMovimientos.TabIndex = 5
        Me.GrdMovimientos.UseCheck = True
        Me.GrdMovimientos.ViewName = Nothing
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls().Add(Me.BtnCancelar)
        Me.PnlButtons.Controls().Add(Me.BtnAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 312)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(602, 45)
        Me.PnlButtons.TabIndex = 1
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(314, 7)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(82, 31)
        Me.BtnCancelar.TabIndex = 1
        Me.BtnCancelar.Text = "Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(208, 7)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(82, 31)
        Me.BtnAceptar.TabIndex = 0
        Me.BtnAceptar.Text = "Aceptar"
        '
        'frmCargarMovimientos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(602, 357)
        Me.Controls.Add(Me.FrmMovimientos)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCargarMovimientos"
        Me.Text = "Cargar Movimientos"
        Me.FrmMovimientos.ResumeLayout(False)
        CType(Me.GrdMovimientos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrmMovimientos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents GrdMovimientos As Cyrinex.Expertis.Engine.UI.Grid
End Class
