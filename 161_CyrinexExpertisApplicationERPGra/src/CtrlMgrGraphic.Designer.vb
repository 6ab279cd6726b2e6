<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CtrlMgrGraphic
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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.CtrlGrafico1 = New Cyrinex.Expertis.Application.ERP.Graphics.CtrlGrafico
        Me.Tips = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'CtrlGrafico1
        '
        Me.CtrlGrafico1.CtrlGraphicInfo = Nothing
        Me.CtrlGrafico1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlGrafico1.Location = New System.Drawing.Point(0, 0)
        Me.CtrlGrafico1.Name = "CtrlGrafico1"
        Me.CtrlGrafico1.Size = New System.Drawing.Size(524, 377)
        Me.CtrlGrafico1.TabIndex = 0
        Me.CtrlGrafico1.VerOpciones = False
        '
        'Tips
        '
        Me.Tips.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'CtrlMgrGraphic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.CtrlGrafico1)
        Me.Name = "CtrlMgrGraphic"
        Me.Size = New System.Drawing.Size(524, 377)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CtrlGrafico1 As Cyrinex.Expertis.Application.ERP.Graphics.CtrlGrafico
    Friend WithEvents Tips As System.Windows.Forms.ToolTip

End Class
