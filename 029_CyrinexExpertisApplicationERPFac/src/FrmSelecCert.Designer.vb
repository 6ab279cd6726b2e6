Option Compare Text
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSelecCert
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
    Me.FrmCertificado = New Cyrinex.Expertis.Engine.UI.Frame
    Me.BtnCertificado = New Cyrinex.Expertis.Engine.UI.Button
    Me.ULblDescCertificado = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
    Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
    Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
    Me.FrmCertificado.SuspendLayout()
    Me.PnlButtons.suspendlayout()
    Me.SuspendLayout()
    '
    'FrmCertificado
    '
    Me.FrmCertificado.Controls.Add(Me.BtnCertificado)
    Me.FrmCertificado.Controls.Add(Me.ULblDescCertificado)
    Me.FrmCertificado.Dock = System.Windows.Forms.DockStyle.Fill
    Me.FrmCertificado.Location = New System.Drawing.Point(0, 0)
    Me.FrmCertificado.Name = "FrmCertificado"
    Me.FrmCertificado.Size = New System.Drawing.Size(334, 78)
    Me.FrmCertificado.TabIndex = 10
    Me.FrmCertificado.TabStop = False
    '
    'BtnCertificado
    '
    Me.BtnCertificado.Location = New System.Drawing.Point(6, 20)
    Me.BtnCertificado.Name = "BtnCertificado"
    Me.BtnCertificado.Size = New System.Drawing.Size(315, 24)
    Me.BtnCertificado.TabIndex = 6
    Me.BtnCertificado.Text = "Seleccionar Certificado"
    '
    'ULblDescCertificado
    '
    Me.ULblDescCertificado.Location = New System.Drawing.Point(3, 47)
    Me.ULblDescCertificado.Name = "ULblDescCertificado"
    Me.ULblDescCertificado.Size = New System.Drawing.Size(318, 23)
    Me.ULblDescCertificado.TabIndex = 8
    '
    'PnlButtons
    '
    Me.PnlButtons.Controls.Add(Me.BtnCancelar)
    Me.PnlButtons.Controls.Add(Me.BtnAceptar)
    Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.PnlButtons.Location = New System.Drawing.Point(0, 78)
    Me.PnlButtons.Name = "PnlButtons"
    Me.PnlButtons.Size = New System.Drawing.Size(334, 44)
    Me.PnlButtons.TabIndex = 9
    '
    'BtnCancelar
    '
    Me.BtnCancelar.Location = New System.Drawing.Point(169, 6)
    Me.BtnCancelar.Name = "BtnCancelar"
    Me.BtnCancelar.Size = New System.Drawing.Size(91, 29)
    Me.BtnCancelar.TabIndex = 9
    Me.BtnCancelar.Text = "&Cancelar"
    '
    'BtnAceptar
    '
    Me.BtnAceptar.Location = New System.Drawing.Point(72, 6)
    Me.BtnAceptar.Name = "BtnAceptar"
    Me.BtnAceptar.Size = New System.Drawing.Size(91, 29)
    Me.BtnAceptar.TabIndex = 8
    Me.BtnAceptar.Text = "&Aceptar"
    '
    'FrmSelecCert
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(334, 122)
    Me.Controls.Add(Me.FrmCertificado)
    Me.Controls.Add(Me.PnlButtons)
    Me.Name = "FrmSelecCert"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Seleccione Certificado..."
    Me.FrmCertificado.ResumeLayout(False)
    Me.PnlButtons.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents FrmCertificado As Cyrinex.Expertis.Engine.UI.Frame
  Friend WithEvents BtnCertificado As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents ULblDescCertificado As Cyrinex.Expertis.Engine.UI.UnderLineLabel
  Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
  Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button

End Class
