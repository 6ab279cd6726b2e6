Imports Cyrinex.Expertis.Engine.UI


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPpt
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
        Me.components = New System.ComponentModel.Container()
        Me.TimerPPT = New System.Windows.Forms.Timer(Me.components)
        Me.LblError = New Cyrinex.Expertis.Engine.UI.Label()
        Me.SuspendLayout()
        '
        'TimerPPT
        '
        Me.TimerPPT.Enabled = True
        '
        'LblError
        '
        Me.LblError.AutoSize = False
        Me.LblError.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblError.Location = New System.Drawing.Point(0, 0)
        Me.LblError.Name = "LblError"
        Me.LblError.Size = New System.Drawing.Size(444, 291)
        Me.LblError.TabIndex = 0
        Me.LblError.Text = "ERROR EN LA EJECUCIÓN DEL FICHERO"
        Me.LblError.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblError.Visible = False
        '
        'FrmPpt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(444, 291)
        Me.ControlBox = False
        Me.Controls.Add(Me.LblError)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPpt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TimerPPT As System.Windows.Forms.Timer
    Friend WithEvents LblError As Cyrinex.Expertis.Engine.UI.Label
End Class
