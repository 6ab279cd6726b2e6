<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLote
    Inherits System.Windows.Forms.Form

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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlCabecera = New System.Windows.Forms.Panel
        Me.lblAsignada = New System.Windows.Forms.Label
        Me.lblCantidad = New System.Windows.Forms.Label
        Me.lblAlmacen = New System.Windows.Forms.Label
        Me.lblArticulo = New System.Windows.Forms.Label
        Me.Grid = New Janus.Windows.GridEX.GridEX
        Me.pnlBotones = New System.Windows.Forms.Panel
        Me.btnRepartir = New System.Windows.Forms.Button
        Me.btnAceptar = New System.Windows.Forms.Button
        Me.btnCancelar = New System.Windows.Forms.Button
        Me.pnlCabecera.SuspendLayout()
        Me.pnlBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlCabecera
        '
        Me.pnlCabecera.Controls.Add(Me.lblAsignada)
        Me.pnlCabecera.Controls.Add(Me.lblCantidad)
        Me.pnlCabecera.Controls.Add(Me.lblAlmacen)
        Me.pnlCabecera.Controls.Add(Me.lblArticulo)
        Me.pnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.pnlCabecera.Name = "pnlCabecera"
        Me.pnlCabecera.Size = New System.Drawing.Size(640, 48)
        Me.pnlCabecera.TabIndex = 0
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(8, 6)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(300, 16)
        Me.lblArticulo.TabIndex = 0
        Me.lblArticulo.Text = "Artículo"
        '
        'lblAlmacen
        '
        Me.lblAlmacen.Location = New System.Drawing.Point(8, 26)
        Me.lblAlmacen.Name = "lblAlmacen"
        Me.lblAlmacen.Size = New System.Drawing.Size(300, 16)
        Me.lblAlmacen.TabIndex = 1
        Me.lblAlmacen.Text = "Almacén"
        '
        'lblCantidad
        '
        Me.lblCantidad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCantidad.Location = New System.Drawing.Point(392, 6)
        Me.lblCantidad.Name = "lblCantidad"
        Me.lblCantidad.Size = New System.Drawing.Size(240, 16)
        Me.lblCantidad.TabIndex = 2
        Me.lblCantidad.Text = "Cantidad"
        Me.lblCantidad.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAsignada
        '
        Me.lblAsignada.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAsignada.Location = New System.Drawing.Point(392, 26)
        Me.lblAsignada.Name = "lblAsignada"
        Me.lblAsignada.Size = New System.Drawing.Size(240, 16)
        Me.lblAsignada.TabIndex = 3
        Me.lblAsignada.Text = "Asignado"
        Me.lblAsignada.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Grid
        '
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.Location = New System.Drawing.Point(0, 48)
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(640, 352)
        Me.Grid.TabIndex = 1
        '
        'pnlBotones
        '
        Me.pnlBotones.Controls.Add(Me.btnRepartir)
        Me.pnlBotones.Controls.Add(Me.btnAceptar)
        Me.pnlBotones.Controls.Add(Me.btnCancelar)
        Me.pnlBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBotones.Location = New System.Drawing.Point(0, 400)
        Me.pnlBotones.Name = "pnlBotones"
        Me.pnlBotones.Size = New System.Drawing.Size(640, 40)
        Me.pnlBotones.TabIndex = 3
        '
        'btnRepartir
        '
        Me.btnRepartir.Location = New System.Drawing.Point(8, 8)
        Me.btnRepartir.Name = "btnRepartir"
        Me.btnRepartir.Size = New System.Drawing.Size(120, 24)
        Me.btnRepartir.TabIndex = 0
        Me.btnRepartir.Text = "Repartir cantidad"
        '
        'btnAceptar
        '
        Me.btnAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAceptar.Location = New System.Drawing.Point(456, 8)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(84, 24)
        Me.btnAceptar.TabIndex = 1
        Me.btnAceptar.Text = "Aceptar"
        '
        'btnCancelar
        '
        Me.btnCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelar.Location = New System.Drawing.Point(548, 8)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(84, 24)
        Me.btnCancelar.TabIndex = 2
        Me.btnCancelar.Text = "Cancelar"
        '
        'frmLote
        '
        Me.CancelButton = Me.btnCancelar
        Me.ClientSize = New System.Drawing.Size(640, 440)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.pnlBotones)
        Me.Controls.Add(Me.pnlCabecera)
        Me.MinimizeBox = False
        Me.Name = "frmLote"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Asignación de lotes"
        Me.pnlCabecera.ResumeLayout(False)
        Me.pnlBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlCabecera As System.Windows.Forms.Panel
    Friend WithEvents lblArticulo As System.Windows.Forms.Label
    Friend WithEvents lblAlmacen As System.Windows.Forms.Label
    Friend WithEvents lblCantidad As System.Windows.Forms.Label
    Friend WithEvents lblAsignada As System.Windows.Forms.Label
    Friend WithEvents Grid As Janus.Windows.GridEX.GridEX
    Friend WithEvents pnlBotones As System.Windows.Forms.Panel
    Friend WithEvents btnRepartir As System.Windows.Forms.Button
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
End Class
