<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UpdateProgressbar
    Inherits FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    ' ReSharper disable once InconsistentNaming
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.UiProgressBar1 = New Janus.Windows.EditControls.UIProgressBar
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.SuspendLayout()
		'
		'UiProgressBar1
		'
		Me.UiProgressBar1.Location = New System.Drawing.Point(11, 54)
		Me.UiProgressBar1.Name = "UiProgressBar1"
		Me.UiProgressBar1.ShowPercentage = True
		Me.UiProgressBar1.Size = New System.Drawing.Size(422, 28)
		Me.UiProgressBar1.TabIndex = 0
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(13, 13)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(91, 13)
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "Actualizando..."
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(12, 38)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(69, 13)
		Me.Label2.TabIndex = 2
		Me.Label2.Text = "file_000.dll"
		'
		'UpdateProgressbar
		'
		Me.ClientSize = New System.Drawing.Size(445, 114)
		Me.ControlBox = False
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.UiProgressBar1)
		Me.MaximizeBox = False
		Me.Name = "UpdateProgressbar"
		Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents UiProgressBar1 As Janus.Windows.EditControls.UIProgressBar
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
