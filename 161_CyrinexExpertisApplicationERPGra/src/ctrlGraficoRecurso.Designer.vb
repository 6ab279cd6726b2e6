Option Strict On
Option Explicit On 

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CtrlGraficoRecurso
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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
        Me.ElemGraphic = New System.Windows.Forms.Integration.ElementHost
        Me.CtrlGraphicRecurso1 = New Cyrinex.Expertis.Application.ERP.Graphics.CtrlGraphicRecurso
        Me.SuspendLayout()
        '
        'ElemGraphic
        '
        Me.ElemGraphic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ElemGraphic.Location = New System.Drawing.Point(0, 0)
        Me.ElemGraphic.Name = "ElemGraphic"
        Me.ElemGraphic.Size = New System.Drawing.Size(943, 546)
        Me.ElemGraphic.TabIndex = 0
        Me.ElemGraphic.Text = "ElementHost1"
        Me.ElemGraphic.Child = Me.CtrlGraphicRecurso1
        '
        'CtrlGraficoRecurso
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ElemGraphic)
        Me.Name = "CtrlGraficoRecurso"
        Me.Size = New System.Drawing.Size(943, 546)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ElemGraphic As System.Windows.Forms.Integration.ElementHost
    Friend CtrlGraphicRecurso1 As Cyrinex.Expertis.Application.ERP.Graphics.CtrlGraphicRecurso

End Class
