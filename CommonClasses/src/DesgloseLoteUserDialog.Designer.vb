<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DesgloseLoteUserDialog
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
        Me.lblDocumento = New System.Windows.Forms.Label
        Me.lblAlmacen = New System.Windows.Forms.Label
        Me.lblArticulo = New System.Windows.Forms.Label
        Me.grdLotes = New Janus.Windows.GridEX.GridEX
        Me.pnlBotones = New System.Windows.Forms.Panel
        Me.btnMostrarTodos = New System.Windows.Forms.Button
        Me.btnEliminar = New System.Windows.Forms.Button
        Me.btnAceptar = New System.Windows.Forms.Button
        Me.pnlCabecera.SuspendLayout()
        Me.pnlBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlCabecera
        '
        Me.pnlCabecera.Controls.Add(Me.lblDocumento)
        Me.pnlCabecera.Controls.Add(Me.lblAlmacen)
        Me.pnlCabecera.Controls.Add(Me.lblArticulo)
        Me.pnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.pnlCabecera.Name = "pnlCabecera"
        Me.pnlCabecera.Size = New System.Drawing.Size(600, 48)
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
        'lblDocumento
        '
        Me.lblDocumento.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDocumento.Location = New System.Drawing.Point(312, 6)
        Me.lblDocumento.Name = "lblDocumento"
        Me.lblDocumento.Size = New System.Drawing.Size(280, 16)
        Me.lblDocumento.TabIndex = 2
        Me.lblDocumento.Text = "Documento"
        Me.lblDocumento.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grdLotes
        '
        Me.grdLotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdLotes.Location = New System.Drawing.Point(0, 48)
        Me.grdLotes.Name = "grdLotes"
        Me.grdLotes.Size = New System.Drawing.Size(600, 252)
        Me.grdLotes.TabIndex = 1
        '
        'pnlBotones
        '
        Me.pnlBotones.Controls.Add(Me.btnMostrarTodos)
        Me.pnlBotones.Controls.Add(Me.btnEliminar)
        Me.pnlBotones.Controls.Add(Me.btnAceptar)
        Me.pnlBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBotones.Location = New System.Drawing.Point(0, 300)
        Me.pnlBotones.Name = "pnlBotones"
        Me.pnlBotones.Size = New System.Drawing.Size(600, 40)
        Me.pnlBotones.TabIndex = 2
        '
        'btnMostrarTodos
        '
        Me.btnMostrarTodos.Location = New System.Drawing.Point(8, 8)
        Me.btnMostrarTodos.Name = "btnMostrarTodos"
        Me.btnMostrarTodos.Size = New System.Drawing.Size(120, 24)
        Me.btnMostrarTodos.TabIndex = 0
        Me.btnMostrarTodos.Text = "Ver lotes en stock"
        '
        'btnEliminar
        '
        Me.btnEliminar.Location = New System.Drawing.Point(136, 8)
        Me.btnEliminar.Name = "btnEliminar"
        Me.btnEliminar.Size = New System.Drawing.Size(120, 24)
        Me.btnEliminar.TabIndex = 1
        Me.btnEliminar.Text = "Eliminar lotes"
        '
        'btnAceptar
        '
        Me.btnAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnAceptar.Location = New System.Drawing.Point(508, 8)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(84, 24)
        Me.btnAceptar.TabIndex = 2
        Me.btnAceptar.Text = "Aceptar"
        '
        'DesgloseLoteUserDialog
        '
        Me.AcceptButton = Me.btnAceptar
        Me.ClientSize = New System.Drawing.Size(600, 340)
        Me.Controls.Add(Me.grdLotes)
        Me.Controls.Add(Me.pnlBotones)
        Me.Controls.Add(Me.pnlCabecera)
        Me.MinimizeBox = False
        Me.Name = "DesgloseLoteUserDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Desglose de lotes"
        Me.pnlCabecera.ResumeLayout(False)
        Me.pnlBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlCabecera As System.Windows.Forms.Panel
    Friend WithEvents lblArticulo As System.Windows.Forms.Label
    Friend WithEvents lblAlmacen As System.Windows.Forms.Label
    Friend WithEvents lblDocumento As System.Windows.Forms.Label
    Friend WithEvents grdLotes As Janus.Windows.GridEX.GridEX
    Friend WithEvents pnlBotones As System.Windows.Forms.Panel
    Friend WithEvents btnMostrarTodos As System.Windows.Forms.Button
    Friend WithEvents btnEliminar As System.Windows.Forms.Button
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
End Class
