Partial Public Class FrmFicherosDeclaracionDatos
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Código generado por el Diseñador de Windows Forms "

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        '
        'ntxtCompBIRED
        '
        Me.ntxtCompBIRED.Location = New System.Drawing.Point(237, 32)
        Me.ntxtCompBIRED.Name = "ntxtCompBIRED"
        Me.ntxtCompBIRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtCompBIRED.TabIndex = 2
        Me.TryDataBinding(Me.ntxtCompBISRED, New System.Windows.Forms.Binding("Text", Me, "Deducible_CompraBISRED", True))
        Me.ntxtCompBISRED.DisabledBackColor = System.Drawing.Color.White
        '
        'ntxtCompBISRED
        '
        Me.ntxtCompBISRED.Location = New System.Drawing.Point(237, 6)
        Me.ntxtCompBISRED.Name = "ntxtCompBISRED"
        Me.ntxtCompBISRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtCompBISRED.TabIndex = 1
        '
        'lblCompBienCorr
        '
        Me.lblCompBienCorr.Location = New System.Drawing.Point(3, 62)
        Me.lblCompBienCorr.Name = "lblCompBienCorr"
        Me.lblCompBienCorr.Size = New System.Drawing.Size(183, 13)
        Me.lblCompBienCorr.TabIndex = 0
        Me.lblCompBienCorr.Text = "Compras de Bienes Corrientes"
        '
        'PanelBoton
        '
        Me.PanelBoton.Controls.Add(Me.btnCancelar)
        Me.PanelBoton.Controls.Add(Me.btnAceptar)
        Me.PanelBoton.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBoton.Location = New System.Drawing.Point(0, 841)
        Me.PanelBoton.Name = "PanelBoton"
        Me.PanelBoton.Size = New System.Drawing.Size(860, 56)
        Me.PanelBoton.TabIndex = 1
        '
        'btnCancelar
        '
        Me.btnCancelar.Location = New System.Drawing.Point(443, 10)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCancelar.Size = New System.Drawing.Size(107, 34)
        Me.btnCancelar.TabIndex = 1
        Me.btnCancelar.Text = "Cancelar"
        '
        'btnAceptar
        '
        Me.btnAceptar.Location = New System.Drawing.Point(299, 9)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(107, 35)
        Me.btnAceptar.TabIndex = 0
        Me.btnAceptar.Text = "Aceptar"
        '
        'FrmFicherosDeclaracionDatos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(860, 897)
        Me.Controls.Add(Me.Tab1)
        Me.Controls.Add(Me.PanelBoton)
        Me.EntityName = "FicherosModeloDeclaracionDatos"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmFicherosDeclaracionDatos"
        Me.NavigationFields = "ID"
        Me.Text = "FrmFicherosDeclaracionDatos"
        Me.ViewName = "tbFicherosModeloDeclaracionDatos"
        CType(Me.Tab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab1.ResumeLayout(False)
        Me.UiIVADev.ResumeLayout(False)
        Me.UiIVADev.PerformLayout()
        Me.Panel44.ResumeLayout(False)
        Me.Panel44.PerformLayout()
        Me.Panel43.ResumeLayout(False)
        Me.Panel43.PerformLayout()
        Me.Panel39.ResumeLayout(False)
        Me.Panel39.PerformLayout()
        Me.Panel38.ResumeLayout(False)
        Me.Panel38.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.UiIVADed.ResumeLayout(False)
        Me.UiIVADed.PerformLayout()
        Me.Panel42.ResumeLayout(False)
        Me.Panel42.PerformLayout()
        Me.Panel40.ResumeLayout(False)
        Me.Panel40.PerformLayout()
        Me.Panel29.ResumeLayout(False)
        Me.Panel29.PerformLayout()
        Me.Panel28.ResumeLayout(False)
        Me.Panel28.PerformLayout()
        Me.Panel27.ResumeLayout(False)
        Me.Panel27.PerformLayout()
        Me.Panel26.ResumeLayout(False)
        Me.Panel26.PerformLayout()
        Me.Panel25.ResumeLayout(False)
        Me.Panel25.PerformLayout()
        Me.Panel24.ResumeLayout(False)
        Me.Panel24.PerformLayout()
        Me.Panel23.ResumeLayout(False)
        Me.Panel23.PerformLayout()
        Me.Panel22.ResumeLayout(False)
        Me.Panel22.PerformLayout()
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.UiInfAdicional.ResumeLayout(False)
        Me.UiInfAdicional.PerformLayout()
        Me.Panel35.ResumeLayout(False)
        Me.Panel35.PerformLayout()
        Me.Panel34.ResumeLayout(False)
        Me.Panel34.PerformLayout()
        Me.Panel33.ResumeLayout(False)
        Me.Panel33.PerformLayout()
        Me.Panel32.ResumeLayout(False)
        Me.Panel32.PerformLayout()
        Me.Panel31.ResumeLayout(False)
        Me.Panel31.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Panel30.ResumeLayout(False)
        Me.Panel30.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.UiResultado.ResumeLayout(False)
        Me.UiResultado.PerformLayout()
        Me.Panel51.ResumeLayout(False)
        Me.Panel51.PerformLayout()
        Me.Panel50.ResumeLayout(False)
        Me.Panel50.PerformLayout()
        Me.Panel49.ResumeLayout(False)
        Me.Panel49.PerformLayout()
        Me.PnlResulGuipuzkoa.ResumeLayout(False)
        Me.PnlResulGuipuzkoa.PerformLayout()
        Me.PnlResulBizkaia.ResumeLayout(False)
        Me.PnlResulBizkaia.PerformLayout()
        Me.PnlResulAEAT.ResumeLayout(False)
        Me.PnlResulAEAT.PerformLayout()
        Me.Panel45.ResumeLayout(False)
        Me.Panel45.PerformLayout()
        Me.PnlCuotasCompGuipuzkoa.ResumeLayout(False)
        Me.PnlCuotasCompGuipuzkoa.PerformLayout()
        Me.PnlCuotasCompBizkaia.ResumeLayout(False)
        Me.PnlCuotasCompBizkaia.PerformLayout()
        Me.PnlCuotasCompAEAT.ResumeLayout(False)
        Me.PnlCuotasCompAEAT.PerformLayout()
        Me.Panel41.ResumeLayout(False)
        Me.Panel41.PerformLayout()
        Me.PnlAttribGuipuzkoa.ResumeLayout(False)
        Me.PnlAttribGuipuzkoa.PerformLayout()
        Me.PnlAttribBizkaia.ResumeLayout(False)
        Me.PnlAttribBizkaia.PerformLayout()
        Me.PnlAttribAEAT.ResumeLayout(False)
        Me.PnlAttribAEAT.PerformLayout()
        Me.Panel37.ResumeLayout(False)
        Me.Panel37.PerformLayout()
        Me.Panel36.ResumeLayout(False)
        Me.Panel36.PerformLayout()
        Me.UiResumen.ResumeLayout(False)
        Me.UiResumen.PerformLayout()
        Me.PnlResumenSinActividad.ResumeLayout(False)
        Me.PnlResumenSinActividad.PerformLayout()
        Me.PnlResumenGuipuzkoa.ResumeLayout(False)
        Me.PnlResumenGuipuzkoa.PerformLayout()
        Me.PnlResumenBizkaia.ResumeLayout(False)
        Me.PnlResumenBizkaia.PerformLayout()
        Me.PnlResumenAEAT.ResumeLayout(False)
        Me.PnlResumenAEAT.PerformLayout()
        Me.UiInfAnul.ResumeLayout(False)
        Me.Panel72.ResumeLayout(False)
        Me.Panel72.PerformLayout()
        Me.Panel71.ResumeLayout(False)
        Me.Panel71.PerformLayout()
        Me.Panel70.ResumeLayout(False)
        Me.Panel70.PerformLayout()
        Me.Panel69.ResumeLayout(False)
        Me.Panel69.PerformLayout()
        Me.Panel68.ResumeLayout(False)
        Me.Panel68.PerformLayout()
        Me.Panel67.ResumeLayout(False)
        Me.Panel67.PerformLayout()
        Me.Panel66.ResumeLayout(False)
        Me.Panel66.PerformLayout()
        Me.Panel65.ResumeLayout(False)
        Me.Panel65.PerformLayout()
        Me.Panel64.ResumeLayout(False)
        Me.Panel64.PerformLayout()
        Me.Panel63.ResumeLayout(False)
        Me.Panel63.PerformLayout()
        Me.Panel62.ResumeLayout(False)
        Me.Panel62.PerformLayout()
        Me.UiInfAdicBizkaia.ResumeLayout(False)
        Me.UiInfAdicBizkaia.PerformLayout()
        Me.Panel76.ResumeLayout(False)
        Me.Panel76.PerformLayout()
        Me.Panel75.ResumeLayout(False)
        Me.Panel75.PerformLayout()
        Me.Panel74.ResumeLayout(False)
        Me.Panel74.PerformLayout()
        Me.Panel73.ResumeLayout(False)
        Me.Panel73.PerformLayout()
        Me.PanelBoton.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region


End Class
