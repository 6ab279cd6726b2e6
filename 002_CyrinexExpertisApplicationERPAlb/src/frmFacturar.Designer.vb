<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFacturar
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

    Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents fwiFechaFactura As Cyrinex.Expertis.Engine.UI.CalendarBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.fwiFechaFactura = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiAlbaranDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.SuspendLayout()
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(156, 55)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(99, 27)
        Me.cmdCancelar.TabIndex = 2
        Me.cmdCancelar.Text = "Cancelar"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(53, 55)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(99, 27)
        Me.cmdAceptar.TabIndex = 1
        Me.cmdAceptar.Text = "Aceptar"
        '
        'fwiFechaFactura
        '
        Me.fwiFechaFactura.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaFactura.Location = New System.Drawing.Point(112, 16)
        Me.fwiFechaFactura.Name = "fwiFechaFactura"
        Me.fwiFechaFactura.Size = New System.Drawing.Size(160, 21)
        Me.fwiFechaFactura.TabIndex = 0
        '
        'lblfwiAlbaranDesde
        '
        Me.lblfwiAlbaranDesde.Location = New System.Drawing.Point(24, 20)
        Me.lblfwiAlbaranDesde.Name = "lblfwiAlbaranDesde"
        Me.lblfwiAlbaranDesde.Size = New System.Drawing.Size(86, 13)
        Me.lblfwiAlbaranDesde.TabIndex = 8
        Me.lblfwiAlbaranDesde.Tag = "IdRec=5105;"
        Me.lblfwiAlbaranDesde.Text = "Fecha Factura"
        '
        'frmFacturar
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(304, 101)
        Me.Controls.Add(Me.lblfwiAlbaranDesde)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdAceptar)
        Me.Controls.Add(Me.fwiFechaFactura)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFacturar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Datos para la Facturación"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblfwiAlbaranDesde As Cyrinex.Expertis.Engine.UI.Label
End Class
