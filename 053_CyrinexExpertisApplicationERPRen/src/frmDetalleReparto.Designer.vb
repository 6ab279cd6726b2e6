<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDetalleReparto
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridDetalleCliente_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDetalleReparto))
        Dim GridDetalleArticulo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.TabCriteriosReparto = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageCliente = New Janus.Windows.UI.Tab.UITabPage
        Me.GridDetalleCliente = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageArticulo = New Janus.Windows.UI.Tab.UITabPage
        Me.GridDetalleArticulo = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlBottom.SuspendLayout()
        CType(Me.TabCriteriosReparto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCriteriosReparto.SuspendLayout()
        Me.TabPageCliente.SuspendLayout()
        CType(Me.GridDetalleCliente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageArticulo.SuspendLayout()
        CType(Me.GridDetalleArticulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.cmdCancelar)
        Me.pnlBottom.Controls.Add(Me.cmdAceptar)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 358)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(744, 53)
        Me.pnlBottom.TabIndex = 1
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(392, 8)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(117, 35)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "Cancelar"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(233, 8)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(117, 35)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "Aceptar"
        '
        'TabCriteriosReparto
        '
        Me.TabCriteriosReparto.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabCriteriosReparto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabCriteriosReparto.Location = New System.Drawing.Point(0, 0)
        Me.TabCriteriosReparto.Name = "TabCriteriosReparto"
        Me.TabCriteriosReparto.Size = New System.Drawing.Size(744, 358)
        Me.TabCriteriosReparto.TabIndex = 3
        Me.TabCriteriosReparto.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageCliente, Me.TabPageArticulo})
        Me.TabCriteriosReparto.UseThemes = True
        '
        'TabPageCliente
        '
        Me.TabPageCliente.Controls.Add(Me.GridDetalleCliente)
        Me.TabPageCliente.Key = "TabPageCliente"
        Me.TabPageCliente.Location = New System.Drawing.Point(1, 21)
        Me.TabPageCliente.Name = "TabPageCliente"
        Me.TabPageCliente.Size = New System.Drawing.Size(742, 336)
        Me.TabPageCliente.TabStop = True
        Me.TabPageCliente.Text = "Cliente"
        '
        'GridDetalleCliente
        '
        Me.GridDetalleCliente.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDPartida", "Cliente", "IDCliente", "advCliente")})
        GridDetalleCliente_DesignTimeLayout.LayoutString = resources.GetString("GridDetalleCliente_DesignTimeLayout.LayoutString")
        Me.GridDetalleCliente.DesignTimeLayout = GridDetalleCliente_DesignTimeLayout
        Me.GridDetalleCliente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDetalleCliente.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.ProcessEnterKeyInternal
        Me.GridDetalleCliente.EntityName = "PartidaImputacion"
        Me.GridDetalleCliente.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridDetalleCliente.GroupTotals = Janus.Windows.GridEX.GroupTotals.Always
        Me.GridDetalleCliente.KeyField = "IDPartidaImputacion"
        Me.GridDetalleCliente.Location = New System.Drawing.Point(0, 0)
        Me.GridDetalleCliente.Name = "GridDetalleCliente"
        Me.GridDetalleCliente.PrimaryDataFields = Nothing
        Me.GridDetalleCliente.RelationMode = Cyrinex.Expertis.Engine.RelationMode.None
        Me.GridDetalleCliente.SecondaryDataFields = Nothing
        Me.GridDetalleCliente.Size = New System.Drawing.Size(742, 336)
        Me.GridDetalleCliente.TabIndex = 3
        Me.GridDetalleCliente.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridDetalleCliente.ViewName = "tbPartidaImputacion"
        '
        'TabPageArticulo
        '
        Me.TabPageArticulo.Controls.Add(Me.GridDetalleArticulo)
        Me.TabPageArticulo.Key = "TabPageArticulo"
        Me.TabPageArticulo.Location = New System.Drawing.Point(1, 21)
        Me.TabPageArticulo.Name = "TabPageArticulo"
        Me.TabPageArticulo.Size = New System.Drawing.Size(742, 336)
        Me.TabPageArticulo.TabStop = True
        Me.TabPageArticulo.Text = "Artículo"
        '
        'GridDetalleArticulo
        '
        Me.GridDetalleArticulo.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDPartida", "Articulo", "IDArticulo", "advArticulo")})
        GridDetalleArticulo_DesignTimeLayout.LayoutString = resources.GetString("GridDetalleArticulo_DesignTimeLayout.LayoutString")
        Me.GridDetalleArticulo.DesignTimeLayout = GridDetalleArticulo_DesignTimeLayout
        Me.GridDetalleArticulo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDetalleArticulo.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.ProcessEnterKeyInternal
        Me.GridDetalleArticulo.EntityName = "PartidaImputacion"
        Me.GridDetalleArticulo.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridDetalleArticulo.GroupTotals = Janus.Windows.GridEX.GroupTotals.Always
        Me.GridDetalleArticulo.KeyField = "IDPartidaImputacion"
        Me.GridDetalleArticulo.Location = New System.Drawing.Point(0, 0)
        Me.GridDetalleArticulo.Name = "GridDetalleArticulo"
        Me.GridDetalleArticulo.PrimaryDataFields = Nothing
        Me.GridDetalleArticulo.RelationMode = Cyrinex.Expertis.Engine.RelationMode.None
        Me.GridDetalleArticulo.SecondaryDataFields = Nothing
        Me.GridDetalleArticulo.Size = New System.Drawing.Size(742, 336)
        Me.GridDetalleArticulo.TabIndex = 4
        Me.GridDetalleArticulo.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridDetalleArticulo.ViewName = "tbPartidaImputacion"
        '
        'frmDetalleReparto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(744, 411)
        Me.Controls.Add(Me.TabCriteriosReparto)
        Me.Controls.Add(Me.pnlBottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmDetalleReparto"
        Me.NavigationFields = ""
        Me.Text = "Detalle Reparto"
        Me.pnlBottom.ResumeLayout(False)
        CType(Me.TabCriteriosReparto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCriteriosReparto.ResumeLayout(False)
        Me.TabPageCliente.ResumeLayout(False)
        CType(Me.GridDetalleCliente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageArticulo.ResumeLayout(False)
        CType(Me.GridDetalleArticulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents TabCriteriosReparto As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TabPageCliente As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridDetalleCliente As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPageArticulo As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridDetalleArticulo As Cyrinex.Expertis.Engine.UI.Grid
End Class
