<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAplicarCambio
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
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FraMain = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cbxFechaCambio = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaCambio = New Cyrinex.Expertis.Engine.UI.Label
        Me.nbxCambioAplicar = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblCambio = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvPeriodoH = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvPeriodoD = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblPeriodoH = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPeriodoD = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlBottom.suspendlayout()
        Me.FraMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.cmdCancelar)
        Me.pnlBottom.Controls.Add(Me.cmdAceptar)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 93)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(443, 55)
        Me.pnlBottom.TabIndex = 0
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(238, 13)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(96, 30)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "Cancelar"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(108, 13)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(96, 30)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "Aceptar"
        '
        'FraMain
        '
        Me.FraMain.Controls.Add(Me.cbxFechaCambio)
        Me.FraMain.Controls.Add(Me.lblFechaCambio)
        Me.FraMain.Controls.Add(Me.nbxCambioAplicar)
        Me.FraMain.Controls.Add(Me.lblCambio)
        Me.FraMain.Controls.Add(Me.AdvPeriodoH)
        Me.FraMain.Controls.Add(Me.AdvPeriodoD)
        Me.FraMain.Controls.Add(Me.lblPeriodoH)
        Me.FraMain.Controls.Add(Me.lblPeriodoD)
        Me.FraMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraMain.Location = New System.Drawing.Point(0, 0)
        Me.FraMain.Name = "FraMain"
        Me.FraMain.Size = New System.Drawing.Size(443, 93)
        Me.FraMain.TabIndex = 1
        Me.FraMain.TabStop = False
        '
        'cbxFechaCambio
        '
        Me.cbxFechaCambio.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaCambio.Location = New System.Drawing.Point(306, 56)
        Me.cbxFechaCambio.Name = "cbxFechaCambio"
        Me.cbxFechaCambio.Size = New System.Drawing.Size(101, 21)
        Me.cbxFechaCambio.TabIndex = 9
        '
        'lblFechaCambio
        '
        Me.lblFechaCambio.Location = New System.Drawing.Point(212, 60)
        Me.lblFechaCambio.Name = "lblFechaCambio"
        Me.lblFechaCambio.Size = New System.Drawing.Size(88, 13)
        Me.lblFechaCambio.TabIndex = 8
        Me.lblFechaCambio.Text = "Fecha Cambio"
        '
        'nbxCambioAplicar
        '
        Me.nbxCambioAplicar.DecimalDigits = 10
        Me.nbxCambioAplicar.DisabledBackColor = System.Drawing.Color.White
        Me.nbxCambioAplicar.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.Currency
        Me.nbxCambioAplicar.Location = New System.Drawing.Point(105, 56)
        Me.nbxCambioAplicar.Name = "nbxCambioAplicar"
        Me.nbxCambioAplicar.Size = New System.Drawing.Size(100, 21)
        Me.nbxCambioAplicar.TabIndex = 7
        '
        'lblCambio
        '
        Me.lblCambio.Location = New System.Drawing.Point(28, 60)
        Me.lblCambio.Name = "lblCambio"
        Me.lblCambio.Size = New System.Drawing.Size(51, 13)
        Me.lblCambio.TabIndex = 6
        Me.lblCambio.Text = "Cambio"
        '
        'AdvPeriodoH
        '
        Me.AdvPeriodoH.DisabledBackColor = System.Drawing.Color.White
        Me.AdvPeriodoH.EntityName = "Cierre"
        Me.AdvPeriodoH.Location = New System.Drawing.Point(263, 18)
        Me.AdvPeriodoH.Name = "AdvPeriodoH"
        Me.AdvPeriodoH.SecondaryDataFields = "IDMesCierre"
        Me.AdvPeriodoH.Size = New System.Drawing.Size(100, 23)
        Me.AdvPeriodoH.TabIndex = 5
        '
        'AdvPeriodoD
        '
        Me.AdvPeriodoD.DisabledBackColor = System.Drawing.Color.White
        Me.AdvPeriodoD.EntityName = "Cierre"
        Me.AdvPeriodoD.Location = New System.Drawing.Point(105, 18)
        Me.AdvPeriodoD.Name = "AdvPeriodoD"
        Me.AdvPeriodoD.SecondaryDataFields = "IDMesCierre"
        Me.AdvPeriodoD.Size = New System.Drawing.Size(100, 23)
        Me.AdvPeriodoD.TabIndex = 4
        '
        'lblPeriodoH
        '
        Me.lblPeriodoH.Location = New System.Drawing.Point(228, 23)
        Me.lblPeriodoH.Name = "lblPeriodoH"
        Me.lblPeriodoH.Size = New System.Drawing.Size(12, 13)
        Me.lblPeriodoH.TabIndex = 3
        Me.lblPeriodoH.Text = "-"
        '
        'lblPeriodoD
        '
        Me.lblPeriodoD.Location = New System.Drawing.Point(28, 23)
        Me.lblPeriodoD.Name = "lblPeriodoD"
        Me.lblPeriodoD.Size = New System.Drawing.Size(50, 13)
        Me.lblPeriodoD.TabIndex = 2
        Me.lblPeriodoD.Text = "Período"
        '
        'frmAplicarCambio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(443, 148)
        Me.Controls.Add(Me.FraMain)
        Me.Controls.Add(Me.pnlBottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmAplicarCambio"
        Me.Text = "Aplicar Cambio"
        Me.pnlBottom.ResumeLayout(false)
        Me.FraMain.ResumeLayout(false)
        Me.FraMain.PerformLayout
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FraMain As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents AdvPeriodoH As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvPeriodoD As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblPeriodoH As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblPeriodoD As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents nbxCambioAplicar As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblCambio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaCambio As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaCambio As Cyrinex.Expertis.Engine.UI.Label
End Class
