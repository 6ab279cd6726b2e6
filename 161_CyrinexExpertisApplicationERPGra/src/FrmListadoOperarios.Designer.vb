<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmListadoOperarios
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
        Dim GrdOperarios_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmListadoOperarios))
        Me.FrmOperarios = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdOperarios = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCerrar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmOperarios.SuspendLayout()
        CType(Me.GrdOperarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlButtons.suspendlayout()
        Me.SuspendLayout()
        '
        'FrmOperarios
        '
        Me.FrmOperarios.Controls.Add(Me.GrdOperarios)
        Me.FrmOperarios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmOperarios.Location = New System.Drawing.Point(0, 0)
        Me.FrmOperarios.Name = "FrmOperarios"
        Me.FrmOperarios.Size = New System.Drawing.Size(995, 349)
        Me.FrmOperarios.TabIndex = 0
        Me.FrmOperarios.TabStop = False
        Me.FrmOperarios.Text = "Operarios"
        '
        'GrdOperarios
        '
        Me.GrdOperarios.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdOperarios.AllowCardSizing = False
        Me.GrdOperarios.AllowColumnDrag = False
        Me.GrdOperarios.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdOperarios.AllowDrop = True
        Me.GrdOperarios.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GrdOperarios_DesignTimeLayout.LayoutString = resources.GetString("GrdOperarios_DesignTimeLayout.LayoutString")
        Me.GrdOperarios.DesignTimeLayout = GrdOperarios_DesignTimeLayout
        Me.GrdOperarios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdOperarios.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdOperarios.EntityName = Nothing
        Me.GrdOperarios.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdOperarios.Location = New System.Drawing.Point(3, 17)
        Me.GrdOperarios.Name = "GrdOperarios"
        Me.GrdOperarios.PrimaryDataFields = Nothing
        Me.GrdOperarios.SecondaryDataFields = Nothing
        Me.GrdOperarios.Size = New System.Drawing.Size(989, 329)
        Me.GrdOperarios.TabIndex = 0
        Me.GrdOperarios.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdOperarios.ViewName = Nothing
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCerrar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 349)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(995, 43)
        Me.PnlButtons.TabIndex = 1
        '
        'BtnCerrar
        '
        Me.BtnCerrar.Location = New System.Drawing.Point(448, 5)
        Me.BtnCerrar.Name = "BtnCerrar"
        Me.BtnCerrar.Size = New System.Drawing.Size(99, 32)
        Me.BtnCerrar.TabIndex = 0
        Me.BtnCerrar.Text = "&Cerrar"
        '
        'FrmListadoOperarios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(995, 392)
        Me.Controls.Add(Me.FrmOperarios)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmListadoOperarios"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Listado Operarios"
        Me.FrmOperarios.ResumeLayout(False)
        CType(Me.GrdOperarios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrmOperarios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCerrar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents GrdOperarios As Cyrinex.Expertis.Engine.UI.Grid
End Class
