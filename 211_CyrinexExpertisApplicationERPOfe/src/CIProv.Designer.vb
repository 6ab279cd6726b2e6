<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIProv
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents grdProveedores As Janus.Windows.GridEX.GridEX
    Friend WithEvents pnlBotones As System.Windows.Forms.Panel
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grdProveedores = New Janus.Windows.GridEX.GridEX
        Me.pnlBotones = New System.Windows.Forms.Panel
        Me.cmdAceptar = New System.Windows.Forms.Button
        Me.cmdCancelar = New System.Windows.Forms.Button
        Dim colSel As New Janus.Windows.GridEX.GridEXColumn
        Dim colID As New Janus.Windows.GridEX.GridEXColumn
        Dim colDesc As New Janus.Windows.GridEX.GridEXColumn
        Me.pnlBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdProveedores
        '
        colSel.Key = "Sel"
        colSel.ActAsSelector = True
        colSel.Width = 30
        colID.Key = "IDProveedor"
        colID.DataMember = "IDProveedor"
        colID.Caption = "Proveedor"
        colID.EditType = Janus.Windows.GridEX.EditType.NoEdit
        colID.Width = 100
        colDesc.Key = "DescProveedor"
        colDesc.DataMember = "DescProveedor"
        colDesc.Caption = "Descripción"
        colDesc.EditType = Janus.Windows.GridEX.EditType.NoEdit
        colDesc.Width = 300
        Me.grdProveedores.RootTable.Columns.Add(colSel)
        Me.grdProveedores.RootTable.Columns.Add(colID)
        Me.grdProveedores.RootTable.Columns.Add(colDesc)
        Me.grdProveedores.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdProveedores.Name = "grdProveedores"
        Me.grdProveedores.TabIndex = 0
        '
        'pnlBotones
        '
        Me.pnlBotones.Controls.Add(Me.cmdAceptar)
        Me.pnlBotones.Controls.Add(Me.cmdCancelar)
        Me.pnlBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBotones.Height = 40
        Me.pnlBotones.Name = "pnlBotones"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(250, 8)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(90, 24)
        Me.cmdAceptar.TabIndex = 1
        Me.cmdAceptar.Text = "Aceptar"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(346, 8)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(90, 24)
        Me.cmdCancelar.TabIndex = 2
        Me.cmdCancelar.Text = "Cancelar"
        '
        'CIProv
        '
        Me.AcceptButton = Me.cmdAceptar
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(450, 360)
        Me.Controls.Add(Me.grdProveedores)
        Me.Controls.Add(Me.pnlBotones)
        Me.Name = "CIProv"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Selección de Proveedores"
        Me.pnlBotones.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

End Class
