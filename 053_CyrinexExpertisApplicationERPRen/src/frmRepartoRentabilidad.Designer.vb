<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRepartoRentabilidad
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
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRepartoRentabilidad))
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.TabCriteriosReparto = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageCliente = New Janus.Windows.UI.Tab.UITabPage
        Me.GridRepartoCliente = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageArticulo = New Janus.Windows.UI.Tab.UITabPage
        Me.GridRepartoArticulo = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlBottom.suspendlayout()
        CType(Me.TabCriteriosReparto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCriteriosReparto.SuspendLayout()
        Me.TabPageCliente.SuspendLayout()
        CType(Me.GridRepartoCliente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageArticulo.SuspendLayout()
        CType(Me.GridRepartoArticulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.cmdCancelar)
        Me.pnlBottom.Controls.Add(Me.cmdAceptar)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 298)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(520, 59)
        Me.pnlBottom.TabIndex = 0
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(282, 12)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(117, 35)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "Cancelar"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(122, 12)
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
        Me.TabCriteriosReparto.Size = New System.Drawing.Size(520, 298)
        Me.TabCriteriosReparto.TabIndex = 4
        Me.TabCriteriosReparto.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageCliente, Me.TabPageArticulo})
        Me.TabCriteriosReparto.UseThemes = True
        '
        'TabPageCliente
        '
        Me.TabPageCliente.Controls.Add(Me.GridRepartoCliente)
        Me.TabPageCliente.Key = "TabPageCliente"
        Me.TabPageCliente.Location = New System.Drawing.Point(1, 21)
        Me.TabPageCliente.Name = "TabPageCliente"
        Me.TabPageCliente.Size = New System.Drawing.Size(518, 276)
        Me.TabPageCliente.TabStop = True
        Me.TabPageCliente.Text = "Cliente"
        '
        'GridRepartoCliente
        '
        Me.GridRepartoCliente.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDPartida", "Cliente", "IDCliente", "advCliente")})
        GridEXLayout1.LayoutString = resources.GetString("GridRepartoCliente_DesignTimeLayout.LayoutString")
        Me.GridRepartoCliente.DesignTimeLayout = GridEXLayout1
        Me.GridRepartoCliente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridRepartoCliente.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridRepartoCliente.EntityName = ""
        Me.GridRepartoCliente.Location = New System.Drawing.Point(0, 0)
        Me.GridRepartoCliente.Name = "GridRepartoCliente"
        Me.GridRepartoCliente.PrimaryDataFields = Nothing
        Me.GridRepartoCliente.RelationMode = Cyrinex.Expertis.Engine.RelationMode.NotSet
        Me.GridRepartoCliente.SecondaryDataFields = Nothing
        Me.GridRepartoCliente.Size = New System.Drawing.Size(518, 276)
        Me.GridRepartoCliente.TabIndex = 2
        Me.GridRepartoCliente.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridRepartoCliente.ViewName = Nothing
        '
        'TabPageArticulo
        '
        Me.TabPageArticulo.Controls.Add(Me.GridRepartoArticulo)
        Me.TabPageArticulo.Key = "TabPageArticulo"
        Me.TabPageArticulo.Location = New System.Drawing.Point(1, 21)
        Me.TabPageArticulo.Name = "TabPageArticulo"
        Me.TabPageArticulo.Size = New System.Drawing.Size(518, 276)
        Me.TabPageArticulo.TabStop = True
        Me.TabPageArticulo.Text = "Artículo"
        '
        'GridRepartoArticulo
        '
        Me.GridRepartoArticulo.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDPartida", "Articulo", "IDArticulo", "advArticulo")})
        GridEXLayout2.LayoutString = resources.GetString("GridRepartoArticulo_DesignTimeLayout.LayoutString")
        Me.GridRepartoArticulo.DesignTimeLayout = GridEXLayout2
        Me.GridRepartoArticulo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridRepartoArticulo.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridRepartoArticulo.EntityName = ""
        Me.GridRepartoArticulo.Location = New System.Drawing.Point(0, 0)
        Me.GridRepartoArticulo.Name = "GridRepartoArticulo"
        Me.GridRepartoArticulo.PrimaryDataFields = Nothing
        Me.GridRepartoArticulo.RelationMode = Cyrinex.Expertis.Engine.RelationMode.NotSet
        Me.GridRepartoArticulo.SecondaryDataFields = Nothing
        Me.GridRepartoArticulo.Size = New System.Drawing.Size(518, 276)
        Me.GridRepartoArticulo.TabIndex = 3
        Me.GridRepartoArticulo.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridRepartoArticulo.ViewName = Nothing
        '
        'frmRepartoRentabilidad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 357)
        Me.Controls.Add(Me.TabCriteriosReparto)
        Me.Controls.Add(Me.pnlBottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmRepartoRentabilidad"
        Me.Text = "Reparto Rentabilidad"
        Me.pnlBottom.ResumeLayout(False)
        CType(Me.TabCriteriosReparto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCriteriosReparto.ResumeLayout(False)
        Me.TabPageCliente.ResumeLayout(False)
        CType(Me.GridRepartoCliente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageArticulo.ResumeLayout(False)
        CType(Me.GridRepartoArticulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents TabCriteriosReparto As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TabPageCliente As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridRepartoCliente As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPageArticulo As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridRepartoArticulo As Cyrinex.Expertis.Engine.UI.Grid
End Class
