Option Compare Text
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMaterialesRecurso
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

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents CtrlContenedorRecurso1 As CtrlContenedorRecurso
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.CtrlContenedorRecurso1 = New CtrlContenedorRecurso
        Me.SuspendLayout()
        '
        'CtrlContenedorRecurso1
        '
        Me.CtrlContenedorRecurso1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlContenedorRecurso1.Location = New System.Drawing.Point(0, 0)
        Me.CtrlContenedorRecurso1.Name = "CtrlContenedorRecurso1"
        Me.CtrlContenedorRecurso1.Size = New System.Drawing.Size(863, 535)
        Me.CtrlContenedorRecurso1.TabIndex = 0
        '
        'FrmMaterialesRecurso
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(863, 535)
        Me.ControlBox = False
        Me.Controls.Add(Me.CtrlContenedorRecurso1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "FrmMaterialesRecurso"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.ResumeLayout(False)

    End Sub
End Class
