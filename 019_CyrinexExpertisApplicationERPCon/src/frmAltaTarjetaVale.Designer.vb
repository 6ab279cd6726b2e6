<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAltaTarjetaVale
    Inherits System.Windows.Forms.Form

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
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmDatosTarjetaVale = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblObservaciones = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvContador = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ChkImpresion = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.LblContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtObservaciones = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblCantidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblImporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaCaducidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbImporte = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ClbFechaCaducidad = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.ChkSaldarTotal = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.NtbCantidad = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.PnlButtons.suspendlayout()
        Me.FrmDatosTarjetaVale.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 328)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(321, 44)
        Me.PnlButtons.TabIndex = 8
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(163, 7)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(81, 30)
        Me.BtnCancelar.TabIndex = 10
        Me.BtnCancelar.Text = "Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(76, 7)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(81, 30)
        Me.BtnAceptar.TabIndex = 9
        Me.BtnAceptar.Text = "Aceptar"
        '
        'FrmDatosTarjetaVale
        '
        Me.FrmDatosTarjetaVale.Controls.Add(Me.LblObservaciones)
        Me.FrmDatosTarjetaVale.Controls.Add(Me.AdvContador)
        Me.FrmDatosTarjetaVale.Controls.Add(Me.ChkImpresion)
        Me.FrmDatosTarjetaVale.Controls.Add(Me.LblContador)
        Me.FrmDatosTarjetaVale.Controls.Add(Me.TxtObservaciones)
        Me.FrmDatosTarjetaVale.Controls.Add(Me.LblCantidad)
        Me.FrmDatosTarjetaVale.Controls.Add(Me.LblImporte)
        Me.FrmDatosTarjetaVale.Controls.Add(Me.LblFechaCaducidad)
        Me.FrmDatosTarjetaVale.Controls.Add(Me.NtbImporte)
        Me.FrmDatosTarjetaVale.Controls.Add(Me.ClbFechaCaducidad)
        Me.FrmDatosTarjetaVale.Controls.Add(Me.ChkSaldarTotal)
        Me.FrmDatosTarjetaVale.Controls.Add(Me.NtbCantidad)
        Me.FrmDatosTarjetaVale.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmDatosTarjetaVale.Location = New System.Drawing.Point(0, 0)
        Me.FrmDatosTarjetaVale.Name = "FrmDatosTarjetaVale"
        Me.FrmDatosTarjetaVale.Size = New System.Drawing.Size(321, 328)
        Me.FrmDatosTarjetaVale.TabIndex = 0
        Me.FrmDatosTarjetaVale.TabStop = False
        Me.FrmDatosTarjetaVale.Text = "Datos Tarjeta / Vale"
        '
        'LblObservaciones
        '
        Me.LblObservaciones.Location = New System.Drawing.Point(12, 172)
        Me.LblObservaciones.Name = "LblObservaciones"
        Me.LblObservaciones.Size = New System.Drawing.Size(91, 13)
        Me.LblObservaciones.TabIndex = 13
        Me.LblObservaciones.Text = "Observaciones"
        '
        'AdvContador
        '
        Me.AdvContador.DisabledBackColor = System.Drawing.Color.White
        Me.AdvContador.EntityName = "Contador"
        Me.AdvContador.Location = New System.Drawing.Point(142, 27)
        Me.AdvContador.Name = "AdvContador"
        Me.AdvContador.SecondaryDataFields = "IDContador"
        Me.AdvContador.Size = New System.Drawing.Size(167, 23)
        Me.AdvContador.TabIndex = 1
        Me.AdvContador.ViewName = "AdvEntidadContador"
        '
        'ChkImpresion
        '
        Me.ChkImpresion.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkImpresion.Location = New System.Drawing.Point(15, 296)
        Me.ChkImpresion.Name = "ChkImpresion"
        Me.ChkImpresion.Size = New System.Drawing.Size(156, 23)
        Me.ChkImpresion.TabIndex = 7
        Me.ChkImpresion.Text = "Impresión Automática"
        '
        'LblContador
        '
        Me.LblContador.Location = New System.Drawing.Point(12, 32)
        Me.LblContador.Name = "LblContador"
        Me.LblContador.Size = New System.Drawing.Size(60, 13)
        Me.LblContador.TabIndex = 9
        Me.LblContador.Text = "Contador"
        '
        'TxtObservaciones
        '
        Me.TxtObservaciones.DisabledBackColor = System.Drawing.Color.White
        Me.TxtObservaciones.Location = New System.Drawing.Point(15, 188)
        Me.TxtObservaciones.Multiline = True
        Me.TxtObservaciones.Name = "TxtObservaciones"
        Me.TxtObservaciones.Size = New System.Drawing.Size(294, 102)
        Me.TxtObservaciones.TabIndex = 6
        '
        'LblCantidad
        '
        Me.LblCantidad.Location = New System.Drawing.Point(12, 114)
        Me.LblCantidad.Name = "LblCantidad"
        Me.LblCantidad.Size = New System.Drawing.Size(58, 13)
        Me.LblCantidad.TabIndex = 7
        Me.LblCantidad.Text = "Cantidad"
        '
        'LblImporte
        '
        Me.LblImporte.Location = New System.Drawing.Point(12, 87)
        Me.LblImporte.Name = "LblImporte"
        Me.LblImporte.Size = New System.Drawing.Size(53, 13)
        Me.LblImporte.TabIndex = 6
        Me.LblImporte.Text = "Importe"
        '
        'LblFechaCaducidad
        '
        Me.LblFechaCaducidad.Location = New System.Drawing.Point(12, 56)
        Me.LblFechaCaducidad.Name = "LblFechaCaducidad"
        Me.LblFechaCaducidad.Size = New System.Drawing.Size(104, 13)
        Me.LblFechaCaducidad.TabIndex = 4
        Me.LblFechaCaducidad.Text = "Fecha Caducidad"
        '
        'NtbImporte
        '
        Me.NtbImporte.DisabledBackColor = System.Drawing.Color.White
        Me.NtbImporte.Location = New System.Drawing.Point(142, 83)
        Me.NtbImporte.Name = "NtbImporte"
        Me.NtbImporte.Size = New System.Drawing.Size(167, 21)
        Me.NtbImporte.TabIndex = 3
        '
        'ClbFechaCaducidad
        '
        Me.ClbFechaCaducidad.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaCaducidad.Location = New System.Drawing.Point(142, 56)
        Me.ClbFechaCaducidad.Name = "ClbFechaCaducidad"
        Me.ClbFechaCaducidad.Size = New System.Drawing.Size(167, 21)
        Me.ClbFechaCaducidad.TabIndex = 2
        '
        'ChkSaldarTotal
        '
        Me.ChkSaldarTotal.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkSaldarTotal.Location = New System.Drawing.Point(15, 137)
        Me.ChkSaldarTotal.Name = "ChkSaldarTotal"
        Me.ChkSaldarTotal.Size = New System.Drawing.Size(156, 23)
        Me.ChkSaldarTotal.TabIndex = 5
        Me.ChkSaldarTotal.Text = "Saldar Total"
        '
        'NtbCantidad
        '
        Me.NtbCantidad.DisabledBackColor = System.Drawing.Color.White
        Me.NtbCantidad.Location = New System.Drawing.Point(142, 110)
        Me.NtbCantidad.Name = "NtbCantidad"
        Me.NtbCantidad.Size = New System.Drawing.Size(167, 21)
        Me.NtbCantidad.TabIndex = 4
        Me.NtbCantidad.ValueType = CType(9, Janus.Windows.GridEX.NumericEditValueType)
        '
        'frmAltaTarjetaVale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(321, 372)
        Me.ControlBox = False
        Me.Controls.Add(Me.FrmDatosTarjetaVale)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAltaTarjetaVale"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Alta Tarjeta / Vale"
        Me.PnlButtons.ResumeLayout(False)
        Me.FrmDatosTarjetaVale.ResumeLayout(False)
        Me.FrmDatosTarjetaVale.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FrmDatosTarjetaVale As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ClbFechaCaducidad As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ChkSaldarTotal As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents NtbCantidad As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbImporte As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblCantidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblImporte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaCaducidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtObservaciones As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblContador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ChkImpresion As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents AdvContador As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblObservaciones As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
End Class
