<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCopiaArticulo
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.chkAlmacenes = New System.Windows.Forms.CheckBox
        Me.chkProveedores = New System.Windows.Forms.CheckBox
        Me.chkClientes = New System.Windows.Forms.CheckBox
        Me.chkUnidades = New System.Windows.Forms.CheckBox
        Me.chkEstructura = New System.Windows.Forms.CheckBox
        Me.chkCaracteristicas = New System.Windows.Forms.CheckBox
        Me.btnAceptar = New System.Windows.Forms.Button
        Me.btnCancelar = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'chkAlmacenes
        '
        Me.chkAlmacenes.Checked = True
        Me.chkAlmacenes.Location = New System.Drawing.Point(16, 12)
        Me.chkAlmacenes.Name = "chkAlmacenes"
        Me.chkAlmacenes.Size = New System.Drawing.Size(220, 22)
        Me.chkAlmacenes.TabIndex = 0
        Me.chkAlmacenes.Text = "Almacenes"
        '
        'chkProveedores
        '
        Me.chkProveedores.Checked = True
        Me.chkProveedores.Location = New System.Drawing.Point(16, 38)
        Me.chkProveedores.Name = "chkProveedores"
        Me.chkProveedores.Size = New System.Drawing.Size(220, 22)
        Me.chkProveedores.TabIndex = 1
        Me.chkProveedores.Text = "Proveedores"
        '
        'chkClientes
        '
        Me.chkClientes.Checked = True
        Me.chkClientes.Location = New System.Drawing.Point(16, 64)
        Me.chkClientes.Name = "chkClientes"
        Me.chkClientes.Size = New System.Drawing.Size(220, 22)
        Me.chkClientes.TabIndex = 2
        Me.chkClientes.Text = "Clientes"
        '
        'chkUnidades
        '
        Me.chkUnidades.Checked = True
        Me.chkUnidades.Location = New System.Drawing.Point(16, 90)
        Me.chkUnidades.Name = "chkUnidades"
        Me.chkUnidades.Size = New System.Drawing.Size(220, 22)
        Me.chkUnidades.TabIndex = 3
        Me.chkUnidades.Text = "Unidades de medida"
        '
        'chkEstructura
        '
        Me.chkEstructura.Checked = True
        Me.chkEstructura.Location = New System.Drawing.Point(16, 116)
        Me.chkEstructura.Name = "chkEstructura"
        Me.chkEstructura.Size = New System.Drawing.Size(220, 22)
        Me.chkEstructura.TabIndex = 4
        Me.chkEstructura.Text = "Estructura"
        '
        'chkCaracteristicas
        '
        Me.chkCaracteristicas.Checked = True
        Me.chkCaracteristicas.Location = New System.Drawing.Point(16, 142)
        Me.chkCaracteristicas.Name = "chkCaracteristicas"
        Me.chkCaracteristicas.Size = New System.Drawing.Size(220, 22)
        Me.chkCaracteristicas.TabIndex = 5
        Me.chkCaracteristicas.Text = "Características"
        '
        'btnAceptar
        '
        Me.btnAceptar.Location = New System.Drawing.Point(16, 176)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(100, 28)
        Me.btnAceptar.TabIndex = 6
        Me.btnAceptar.Text = "&Aceptar"
        '
        'btnCancelar
        '
        Me.btnCancelar.Location = New System.Drawing.Point(128, 176)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(100, 28)
        Me.btnCancelar.TabIndex = 7
        Me.btnCancelar.Text = "&Cancelar"
        '
        'FrmCopiaArticulo
        '
        Me.AcceptButton = Me.btnAceptar
        Me.CancelButton = Me.btnCancelar
        Me.ClientSize = New System.Drawing.Size(248, 220)
        Me.Controls.Add(Me.chkAlmacenes)
        Me.Controls.Add(Me.chkProveedores)
        Me.Controls.Add(Me.chkClientes)
        Me.Controls.Add(Me.chkUnidades)
        Me.Controls.Add(Me.chkEstructura)
        Me.Controls.Add(Me.chkCaracteristicas)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.btnCancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmCopiaArticulo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Copiar Artículo"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents chkAlmacenes As System.Windows.Forms.CheckBox
    Friend WithEvents chkProveedores As System.Windows.Forms.CheckBox
    Friend WithEvents chkClientes As System.Windows.Forms.CheckBox
    Friend WithEvents chkUnidades As System.Windows.Forms.CheckBox
    Friend WithEvents chkEstructura As System.Windows.Forms.CheckBox
    Friend WithEvents chkCaracteristicas As System.Windows.Forms.CheckBox
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button

End Class
