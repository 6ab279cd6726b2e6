<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGraficoRecurso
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
        Me.CtrlGraficoRecurso1 = New CtrlGraficoRecurso()
        Me.SuspendLayout()
        '
        'CtrlGraficoRecurso1
        '
        Me.CtrlGraficoRecurso1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlGraficoRecurso1.Location = New System.Drawing.Point(0, 0)
        Me.CtrlGraficoRecurso1.Name = "CtrlGraficoRecurso1"
        Me.CtrlGraficoRecurso1.Size = New System.Drawing.Size(831, 540)
        Me.CtrlGraficoRecurso1.TabIndex = 0
        '
        'FrmGraficoRecurso
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(831, 540)
        Me.ControlBox = False
        Me.Controls.Add(Me.CtrlGraficoRecurso1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmGraficoRecurso"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CtrlGraficoRecurso1 As CtrlGraficoRecurso
End Class
