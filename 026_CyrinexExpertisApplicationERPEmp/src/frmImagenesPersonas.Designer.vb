<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmImagenesPersona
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
        Me.CtrlImgPersona = New Cyrinex.Expertis.Application.ERP.CommonClasses.CtrlImage
        Me.PnlCerrar = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCerrar = New Cyrinex.Expertis.Engine.UI.Button
        Me.PnlCerrar.suspendlayout()
        Me.SuspendLayout()
        '
        'CtrlImgPersona
        '
        Me.CtrlImgPersona.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlImgPersona.Location = New System.Drawing.Point(0, 0)
        Me.CtrlImgPersona.Name = "CtrlImgPersona"
        Me.CtrlImgPersona.Size = New System.Drawing.Size(313, 207)
        Me.CtrlImgPersona.TabIndex = 0
        Me.CtrlImgPersona.TipoRedimensionamientoImagen = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PnlCerrar
        '
        Me.PnlCerrar.Controls.Add(Me.BtnCerrar)
        Me.PnlCerrar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlCerrar.Location = New System.Drawing.Point(0, 207)
        Me.PnlCerrar.Name = "PnlCerrar"
        Me.PnlCerrar.Size = New System.Drawing.Size(313, 44)
        Me.PnlCerrar.TabIndex = 1
        '
        'BtnCerrar
        '
        Me.BtnCerrar.Location = New System.Drawing.Point(97, 6)
        Me.BtnCerrar.Name = "BtnCerrar"
        Me.BtnCerrar.Size = New System.Drawing.Size(110, 32)
        Me.BtnCerrar.TabIndex = 0
        Me.BtnCerrar.Text = "&Cerrar"
        '
        'frmImagenesPersona
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(313, 251)
        Me.Controls.Add(Me.CtrlImgPersona)
        Me.Controls.Add(Me.PnlCerrar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImagenesPersona"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Imágenes Persona"
        Me.PnlCerrar.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CtrlImgPersona As Cyrinex.Expertis.Application.ERP.CommonClasses.CtrlImage
    Friend WithEvents PnlCerrar As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCerrar As Cyrinex.Expertis.Engine.UI.Button
End Class
