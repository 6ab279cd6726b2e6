<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmParametrosProduccion
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cmdCancel As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdOk As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents WLFraSalMP As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents WLFraEntPT As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents fwiPX0 As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents fwiPX4 As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents fwiPX3 As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents fwiPX2 As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents fwiPX1 As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents fwiXP1 As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents fwiXP0 As Cyrinex.Expertis.Engine.UI.RadioButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmdCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdOk = New Cyrinex.Expertis.Engine.UI.Button
        Me.WLFraSalMP = New Cyrinex.Expertis.Engine.UI.Frame
        Me.fwiPX0 = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.fwiPX4 = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.fwiPX3 = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.fwiPX2 = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.fwiPX1 = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.WLFraEntPT = New Cyrinex.Expertis.Engine.UI.Frame
        Me.fwiXP1 = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.fwiXP0 = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.WLFraSalMP.SuspendLayout()
        Me.WLFraEntPT.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(183, 233)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(117, 32)
        Me.cmdCancel.TabIndex = 10
        Me.cmdCancel.Text = "Cancelar"
        '
        'cmdOk
        '
        Me.cmdOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOk.Location = New System.Drawing.Point(49, 233)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(117, 32)
        Me.cmdOk.TabIndex = 9
        Me.cmdOk.Text = "Aceptar"
        '
        'WLFraSalMP
        '
        Me.WLFraSalMP.Controls.Add(Me.fwiPX0)
        Me.WLFraSalMP.Controls.Add(Me.fwiPX4)
        Me.WLFraSalMP.Controls.Add(Me.fwiPX3)
        Me.WLFraSalMP.Controls.Add(Me.fwiPX2)
        Me.WLFraSalMP.Controls.Add(Me.fwiPX1)
        Me.WLFraSalMP.Location = New System.Drawing.Point(7, 6)
        Me.WLFraSalMP.Name = "WLFraSalMP"
        Me.WLFraSalMP.Size = New System.Drawing.Size(335, 139)
        Me.WLFraSalMP.TabIndex = 6
        Me.WLFraSalMP.TabStop = False
        Me.WLFraSalMP.Text = "Salida de Materia Prima"
        '
        'fwiPX0
        '
        Me.fwiPX0.Location = New System.Drawing.Point(24, 16)
        Me.fwiPX0.Name = "fwiPX0"
        Me.fwiPX0.Size = New System.Drawing.Size(261, 19)
        Me.fwiPX0.TabIndex = 10
        Me.fwiPX0.Text = "Primera operación a control"
        '
        'fwiPX4
        '
        Me.fwiPX4.Location = New System.Drawing.Point(24, 112)
        Me.fwiPX4.Name = "fwiPX4"
        Me.fwiPX4.Size = New System.Drawing.Size(261, 19)
        Me.fwiPX4.TabIndex = 9
        Me.fwiPX4.Text = "OF Completa"
        '
        'fwiPX3
        '
        Me.fwiPX3.Location = New System.Drawing.Point(24, 88)
        Me.fwiPX3.Name = "fwiPX3"
        Me.fwiPX3.Size = New System.Drawing.Size(261, 19)
        Me.fwiPX3.TabIndex = 8
        Me.fwiPX3.Text = "Vale de material"
        '
        'fwiPX2
        '
        Me.fwiPX2.Location = New System.Drawing.Point(24, 64)
        Me.fwiPX2.Name = "fwiPX2"
        Me.fwiPX2.Size = New System.Drawing.Size(261, 19)
        Me.fwiPX2.TabIndex = 7
        Me.fwiPX2.Text = "Operación en estructura"
        '
        'fwiPX1
        '
        Me.fwiPX1.Location = New System.Drawing.Point(24, 40)
        Me.fwiPX1.Name = "fwiPX1"
        Me.fwiPX1.Size = New System.Drawing.Size(261, 19)
        Me.fwiPX1.TabIndex = 6
        Me.fwiPX1.Text = "Ultima operación a control"
        '
        'WLFraEntPT
        '
        Me.WLFraEntPT.Controls.Add(Me.fwiXP1)
        Me.WLFraEntPT.Controls.Add(Me.fwiXP0)
        Me.WLFraEntPT.Location = New System.Drawing.Point(7, 151)
        Me.WLFraEntPT.Name = "WLFraEntPT"
        Me.WLFraEntPT.Size = New System.Drawing.Size(335, 69)
        Me.WLFraEntPT.TabIndex = 8
        Me.WLFraEntPT.TabStop = False
        Me.WLFraEntPT.Text = "Entrada de Producto Terminado"
        '
        'fwiXP1
        '
        Me.fwiXP1.Location = New System.Drawing.Point(24, 40)
        Me.fwiXP1.Name = "fwiXP1"
        Me.fwiXP1.Size = New System.Drawing.Size(261, 19)
        Me.fwiXP1.TabIndex = 9
        Me.fwiXP1.Text = "OF Completa"
        '
        'fwiXP0
        '
        Me.fwiXP0.Location = New System.Drawing.Point(24, 16)
        Me.fwiXP0.Name = "fwiXP0"
        Me.fwiXP0.Size = New System.Drawing.Size(261, 19)
        Me.fwiXP0.TabIndex = 8
        Me.fwiXP0.Text = "Ultima operación a control"
        '
        'frmParametrosProduccion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(352, 277)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.WLFraSalMP)
        Me.Controls.Add(Me.WLFraEntPT)
        Me.Name = "frmParametrosProduccion"
        Me.Text = "Orden de Fabricación - Parametrización"
        Me.WLFraSalMP.ResumeLayout(False)
        Me.WLFraEntPT.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
