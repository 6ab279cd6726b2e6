Partial Class frmSelRechazo
	Inherits frmActionBase

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	Friend WithEvents txtQRechazada As Janus.Windows.GridEX.EditControls.NumericEditBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.txtQRechazada = New Janus.Windows.GridEX.EditControls.NumericEditBox()
		Me.pnlCabecera.SuspendLayout()
		Me.SuspendLayout()
		'
		'pnlBody
		'
		Me.pnlBody.AutoScroll = True
		Me.pnlBody.Size = New System.Drawing.Size(504, 162)
		'
		'pnlCabecera
		'
		Me.pnlCabecera.Size = New System.Drawing.Size(504, 104)
		'
		'btnOk
		'
		Me.btnOk.Location = New System.Drawing.Point(329, 40)
		'
		'txtQRechazada
		'
		Me.txtQRechazada.Enabled = False
		Me.txtQRechazada.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtQRechazada.Location = New System.Drawing.Point(8, 48)
		Me.txtQRechazada.Name = "txtQRechazada"
		Me.txtQRechazada.Size = New System.Drawing.Size(80, 31)
		Me.txtQRechazada.TabIndex = 7
		Me.txtQRechazada.Text = "0,00"
		Me.txtQRechazada.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
		Me.txtQRechazada.Value = New Decimal(New Integer() {0, 0, 0, 0})
		'
		'frmSelRechazo
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(504, 266)
		Me.Controls.Add(Me.txtQRechazada)
		Me.Name = "frmSelRechazo"
		Me.Text = "Introducción de Cantidades Rechazadas"
		Me.Controls.SetChildIndex(Me.pnlCabecera, 0)
		Me.Controls.SetChildIndex(Me.pnlBody, 0)
		Me.Controls.SetChildIndex(Me.txtQRechazada, 0)
		Me.pnlCabecera.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub

End Class
