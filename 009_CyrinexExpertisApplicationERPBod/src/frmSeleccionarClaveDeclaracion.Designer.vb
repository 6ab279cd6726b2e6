<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSeleccionarClaveDeclaracion
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FraMain = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblClave = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulblDescClaveDeclaracion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvClaveDeclaracion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.pnlBottom.suspendlayout()
        Me.FraMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.cmdCancelar)
        Me.pnlBottom.Controls.Add(Me.cmdAceptar)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 75)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(400, 48)
        Me.pnlBottom.TabIndex = 2
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(212, 9)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(86, 27)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "Cancelar"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(99, 9)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(86, 27)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "Aceptar"
        '
        'FraMain
        '
        Me.FraMain.Controls.Add(Me.lblClave)
        Me.FraMain.Controls.Add(Me.ulblDescClaveDeclaracion)
        Me.FraMain.Controls.Add(Me.AdvClaveDeclaracion)
        Me.FraMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraMain.Location = New System.Drawing.Point(0, 0)
        Me.FraMain.Name = "FraMain"
        Me.FraMain.Size = New System.Drawing.Size(400, 75)
        Me.FraMain.TabIndex = 3
        Me.FraMain.TabStop = False
        Me.FraMain.Text = "Seleccione Clave"
        '
        'lblClave
        '
        Me.lblClave.Location = New System.Drawing.Point(14, 39)
        Me.lblClave.Name = "lblClave"
        Me.lblClave.Size = New System.Drawing.Size(40, 13)
        Me.lblClave.TabIndex = 5
        Me.lblClave.Text = "Clave"
        '
        'ulblDescClaveDeclaracion
        '
        Me.ulblDescClaveDeclaracion.Location = New System.Drawing.Point(152, 34)
        Me.ulblDescClaveDeclaracion.Name = "ulblDescClaveDeclaracion"
        Me.ulblDescClaveDeclaracion.Size = New System.Drawing.Size(237, 23)
        Me.ulblDescClaveDeclaracion.TabIndex = 4
        '
        'AdvClaveDeclaracion
        '
        Me.AdvClaveDeclaracion.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescClaveDeclaracion", Me.ulblDescClaveDeclaracion)})
        Me.AdvClaveDeclaracion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvClaveDeclaracion.EntityName = "BdgClaveDeclaracion"
        Me.AdvClaveDeclaracion.Location = New System.Drawing.Point(65, 34)
        Me.AdvClaveDeclaracion.Name = "AdvClaveDeclaracion"
        Me.AdvClaveDeclaracion.SecondaryDataFields = "ClaveDeclaracion"
        Me.AdvClaveDeclaracion.Size = New System.Drawing.Size(84, 23)
        Me.AdvClaveDeclaracion.TabIndex = 3
        '
        'frmSeleccionarClaveDeclaracion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 123)
        Me.Controls.Add(Me.FraMain)
        Me.Controls.Add(Me.pnlBottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmSeleccionarClave"
        Me.Text = "Seleccionar Clave Declaración"
        Me.pnlBottom.ResumeLayout(False)
        Me.FraMain.ResumeLayout(False)
        Me.FraMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FraMain As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblClave As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulblDescClaveDeclaracion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvClaveDeclaracion As Cyrinex.Expertis.Engine.UI.AdvSearch
End Class
