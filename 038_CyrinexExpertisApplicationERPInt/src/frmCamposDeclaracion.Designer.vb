<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCamposDeclaracion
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
    Friend WithEvents WLFrame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents cmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents lblfwiNDeclaracion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiNDeclaracion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiAñoDeclaracion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiAñoDeclaracion As Cyrinex.Expertis.Engine.UI.TextBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.WLFrame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.lblfwiNDeclaracion = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiNDeclaracion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiAñoDeclaracion = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAñoDeclaracion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.WLFrame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WLFrame1
        '
        Me.WLFrame1.Controls.Add(Me.cmbAceptar)
        Me.WLFrame1.Controls.Add(Me.lblfwiNDeclaracion)
        Me.WLFrame1.Controls.Add(Me.fwiNDeclaracion)
        Me.WLFrame1.Controls.Add(Me.lblfwiAñoDeclaracion)
        Me.WLFrame1.Controls.Add(Me.fwiAñoDeclaracion)
        Me.WLFrame1.Location = New System.Drawing.Point(5, 3)
        Me.WLFrame1.Name = "WLFrame1"
        Me.WLFrame1.Size = New System.Drawing.Size(246, 125)
        Me.WLFrame1.TabIndex = 3
        Me.WLFrame1.TabStop = False
        '
        'cmbAceptar
        '
        Me.cmbAceptar.Location = New System.Drawing.Point(71, 85)
        Me.cmbAceptar.Name = "cmbAceptar"
        Me.cmbAceptar.Size = New System.Drawing.Size(90, 28)
        Me.cmbAceptar.TabIndex = 7
        Me.cmbAceptar.Text = "Aceptar"
        '
        'lblfwiNDeclaracion
        '
        Me.lblfwiNDeclaracion.Location = New System.Drawing.Point(30, 45)
        Me.lblfwiNDeclaracion.Name = "lblfwiNDeclaracion"
        Me.lblfwiNDeclaracion.Size = New System.Drawing.Size(103, 17)
        Me.lblfwiNDeclaracion.TabIndex = 8
        Me.lblfwiNDeclaracion.Text = "Nº Dec.Intrastat:"
        '
        'fwiNDeclaracion
        '
        Me.fwiNDeclaracion.Location = New System.Drawing.Point(148, 43)
        Me.fwiNDeclaracion.Name = "fwiNDeclaracion"
        Me.fwiNDeclaracion.Size = New System.Drawing.Size(69, 21)
        Me.fwiNDeclaracion.TabIndex = 6
        '
        'lblfwiAñoDeclaracion
        '
        Me.lblfwiAñoDeclaracion.Location = New System.Drawing.Point(30, 14)
        Me.lblfwiAñoDeclaracion.Name = "lblfwiAñoDeclaracion"
        Me.lblfwiAñoDeclaracion.Size = New System.Drawing.Size(110, 17)
        Me.lblfwiAñoDeclaracion.TabIndex = 9
        Me.lblfwiAñoDeclaracion.Text = "Año Dec.Intrastat:"
        '
        'fwiAñoDeclaracion
        '
        Me.fwiAñoDeclaracion.Location = New System.Drawing.Point(148, 12)
        Me.fwiAñoDeclaracion.Name = "fwiAñoDeclaracion"
        Me.fwiAñoDeclaracion.Size = New System.Drawing.Size(69, 21)
        Me.fwiAñoDeclaracion.TabIndex = 5
        '
        'frmCamposDeclaracion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(256, 141)
        Me.Controls.Add(Me.WLFrame1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmCamposDeclaracion"
        Me.Text = "Campos Declaración Intrastat"
        Me.WLFrame1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
