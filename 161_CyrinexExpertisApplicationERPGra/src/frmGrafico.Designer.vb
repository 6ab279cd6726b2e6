Option Strict On
Option Explicit On 

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGrafico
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CtrlGrafico1 = New Cyrinex.Expertis.Application.ERP.Graphics.CtrlGrafico
        Me.SuspendLayout()
        '
        'CtrlGrafico1
        '
        Me.CtrlGrafico1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlGrafico1.Location = New System.Drawing.Point(0, 0)
        Me.CtrlGrafico1.Name = "CtrlGrafico1"
        Me.CtrlGrafico1.Size = New System.Drawing.Size(584, 366)
        Me.CtrlGrafico1.TabIndex = 0
        '
        'FrmGrafico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 366)
        Me.Controls.Add(Me.CtrlGrafico1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmGrafico"
        Me.Text = "FrmGrafico"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CtrlGrafico1 As Cyrinex.Expertis.Application.ERP.Graphics.CtrlGrafico
End Class
