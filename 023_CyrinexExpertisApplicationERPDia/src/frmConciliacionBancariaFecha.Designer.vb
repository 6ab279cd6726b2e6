Option Compare Text

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Class frmConciliacionBancariaFecha
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbAceptar As Cyrinex.Expertis.Engine.UI.Button

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
		Me.cmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
		Me.fwiFechasOperacion = New Cyrinex.Expertis.Engine.UI.RadioButton
		Me.fwiFechasValor = New Cyrinex.Expertis.Engine.UI.RadioButton
		Me.WLFrame1 = New Cyrinex.Expertis.Engine.UI.Frame
		Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
		Me.SuspendLayout()
		'
		'cmbCancelar
		'
		Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmbCancelar.Location = New System.Drawing.Point(208, 114)
		Me.cmbCancelar.Name = "cmbCancelar"
		Me.cmbCancelar.Size = New System.Drawing.Size(76, 29)
		Me.cmbCancelar.TabIndex = 3
		Me.cmbCancelar.Text = "Cancelar"
		'
		'cmbAceptar
		'
		Me.cmbAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.cmbAceptar.Location = New System.Drawing.Point(208, 73)
		Me.cmbAceptar.Name = "cmbAceptar"
		Me.cmbAceptar.Size = New System.Drawing.Size(76, 29)
		Me.cmbAceptar.TabIndex = 2
		Me.cmbAceptar.Text = "Aceptar"
		'
		'fwiFechasOperacion
		'
		Me.fwiFechasOperacion.Checked = True
		Me.fwiFechasOperacion.Location = New System.Drawing.Point(18, 112)
		Me.fwiFechasOperacion.Name = "fwiFechasOperacion"
		Me.fwiFechasOperacion.Size = New System.Drawing.Size(134, 19)
		Me.fwiFechasOperacion.TabIndex = 5
		Me.fwiFechasOperacion.TabStop = True
		Me.fwiFechasOperacion.Text = "Fecha Operación"
		'
		'fwiFechasValor
		'
		Me.fwiFechasValor.Location = New System.Drawing.Point(19, 83)
		Me.fwiFechasValor.Name = "fwiFechasValor"
		Me.fwiFechasValor.Size = New System.Drawing.Size(97, 19)
		Me.fwiFechasValor.TabIndex = 4
		Me.fwiFechasValor.Text = "Fecha Valor"
		'
		'WLFrame1
		'
		Me.WLFrame1.Location = New System.Drawing.Point(2, 56)
		Me.WLFrame1.Name = "WLFrame1"
		Me.WLFrame1.Size = New System.Drawing.Size(289, 98)
		Me.WLFrame1.TabIndex = 1
		Me.WLFrame1.TabStop = False
		Me.WLFrame1.Text = "Operar por fecha:"
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(7, 7)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(281, 45)
		Me.Label1.TabIndex = 6
		Me.Label1.Text = "La conciliación Bancaria se realizará desde  "
		'
		'frmConciliacionBancariaFecha
		'
		Me.AcceptButton = Me.cmbAceptar
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
		Me.CancelButton = Me.cmbCancelar
		Me.ClientSize = New System.Drawing.Size(293, 157)
		Me.Controls.Add(Me.cmbCancelar)
		Me.Controls.Add(Me.cmbAceptar)
		Me.Controls.Add(Me.fwiFechasOperacion)
		Me.Controls.Add(Me.fwiFechasValor)
		Me.Controls.Add(Me.WLFrame1)
		Me.Controls.Add(Me.Label1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.HelpButton = False
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmConciliacionBancariaFecha"
		Me.Text = """Conciliacion Bancaria Fecha"""
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents WLFrame1 As Cyrinex.Expertis.Engine.UI.Frame
	Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents fwiFechasOperacion As Cyrinex.Expertis.Engine.UI.RadioButton
	Friend WithEvents fwiFechasValor As Cyrinex.Expertis.Engine.UI.RadioButton
End Class
End Namespace
