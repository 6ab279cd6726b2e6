<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDescontabilizarAlb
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
        Dim GrdApuntes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDescontabilizarAlb))
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FraApuntes = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdApuntes = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlBottom.suspendlayout()
        Me.FraApuntes.SuspendLayout()
        CType(Me.GrdApuntes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.cmdCancelar)
        Me.pnlBottom.Controls.Add(Me.cmdAceptar)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 444)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(943, 59)
        Me.pnlBottom.TabIndex = 0
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(491, 16)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(92, 31)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "Cancelar"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(361, 16)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(92, 31)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "Aceptar"
        '
        'FraApuntes
        '
        Me.FraApuntes.Controls.Add(Me.GrdApuntes)
        Me.FraApuntes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraApuntes.Location = New System.Drawing.Point(0, 0)
        Me.FraApuntes.Name = "FraApuntes"
        Me.FraApuntes.Size = New System.Drawing.Size(943, 444)
        Me.FraApuntes.TabIndex = 1
        Me.FraApuntes.TabStop = False
        Me.FraApuntes.Text = "Apuntes de Albaranes"
        '
        'GrdApuntes
        '
        Me.GrdApuntes.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdApuntes.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdApuntes.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GrdApuntes_DesignTimeLayout.LayoutString = resources.GetString("GrdApuntes_DesignTimeLayout.LayoutString")
        Me.GrdApuntes.DesignTimeLayout = GrdApuntes_DesignTimeLayout
        Me.GrdApuntes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdApuntes.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.ControlEnter
        Me.GrdApuntes.EntityName = ""
        Me.GrdApuntes.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdApuntes.Location = New System.Drawing.Point(3, 17)
        Me.GrdApuntes.Name = "GrdApuntes"
        Me.GrdApuntes.PrimaryDataFields = Nothing
        Me.GrdApuntes.RelationMode = Cyrinex.Expertis.Engine.RelationMode.[And]
        Me.GrdApuntes.RequeryManually = True
        Me.GrdApuntes.SecondaryDataFields = Nothing
        Me.GrdApuntes.Size = New System.Drawing.Size(937, 424)
        Me.GrdApuntes.TabIndex = 9
        Me.GrdApuntes.Tag = ""
        Me.GrdApuntes.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdApuntes.ViewName = ""
        '
        'frmDescontabilizarAlb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(943, 503)
        Me.Controls.Add(Me.FraApuntes)
        Me.Controls.Add(Me.pnlBottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmDescontabilizarAlb"
        Me.Text = "Descontabilización Albaranes"
        Me.pnlBottom.ResumeLayout(False)
        Me.FraApuntes.ResumeLayout(False)
        CType(Me.GrdApuntes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FraApuntes As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GrdApuntes As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
End Class
