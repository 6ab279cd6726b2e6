Imports Cyrinex.Expertis.Engine

Partial Class frmContador

	'Form reemplaza a Dispose para limpiar la lista de componentes.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Requerido por el Diseñador de Windows Forms
	Private components As System.ComponentModel.IContainer

	'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
	'Se puede modificar usando el Diseñador de Windows Forms.  
	'No lo modifique con el editor de código.
    Friend WithEvents Panel1 As UI.Panel
    Friend WithEvents cmdCancelar As UI.Button
    Friend WithEvents cmdAceptar As UI.Button
    Friend WithEvents lblContador As UI.Label
    Friend WithEvents AdvIDContador As UI.AdvSearch
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Panel1 = New UI.Panel
        Me.cmdCancelar = New UI.Button
        Me.cmdAceptar = New UI.Button
        Me.lblContador = New UI.Label
        Me.AdvIDContador = New UI.AdvSearch
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 53)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(256, 40)
        Me.Panel1.TabIndex = 20
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(133, 6)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(94, 29)
        Me.cmdCancelar.TabIndex = 7
        Me.cmdCancelar.Text = "Cancelar"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(29, 6)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(94, 29)
        Me.cmdAceptar.TabIndex = 6
        Me.cmdAceptar.Text = "Aceptar"
        '
        'lblContador
        '
        Me.lblContador.Location = New System.Drawing.Point(49, 16)
        Me.lblContador.Name = "lblContador"
        Me.lblContador.Size = New System.Drawing.Size(56, 17)
        Me.lblContador.TabIndex = 45
        Me.lblContador.Tag = "IdRec=4809;"
        Me.lblContador.Text = "Contador"
        '
        'AdvIDContador
        '
        Me.AdvIDContador.EntityName = "EntidadContador"
        Me.AdvIDContador.Location = New System.Drawing.Point(113, 16)
        Me.AdvIDContador.Name = "AdvIDContador"
        Me.AdvIDContador.SecondaryDataFields = "IDContador"
        Me.AdvIDContador.Size = New System.Drawing.Size(94, 21)
        Me.AdvIDContador.TabIndex = 44
        Me.AdvIDContador.ViewName = "tbEntidadContador"
        '
        'FrmContador
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(256, 93)
        Me.Controls.Add(Me.lblContador)
        Me.Controls.Add(Me.AdvIDContador)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmContador"
        Me.Text = "Seleccione un contador"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
