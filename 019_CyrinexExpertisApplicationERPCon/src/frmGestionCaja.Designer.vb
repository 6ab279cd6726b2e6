Imports System.ComponentModel
Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGestionCaja
    Inherits Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <DebuggerNonUserCode()> _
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
    Private components As IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FrmDatosGestionCaja = New Engine.UI.Frame
        Me.NtbPorcentaje = New Engine.UI.NumericTextBox
        Me.NtbImporteAsignado = New Engine.UI.NumericTextBox
        Me.NtbImporteReservado = New Engine.UI.NumericTextBox
        Me.NtbTotalAlbaranContado = New Engine.UI.NumericTextBox
        Me.LblPorcentaje = New Engine.UI.Label
        Me.LblImporteAsignado = New Engine.UI.Label
        Me.LblImporteReservado = New Engine.UI.Label
        Me.LblTotalTicketContado = New Engine.UI.Label
        Me.PnlButtons = New Engine.UI.Panel
        Me.BtnCancelar = New Engine.UI.Button
        Me.BtnAceptar = New Engine.UI.Button
        Me.Label1 = New Engine.UI.Label
        Me.FrmDatosGestionCaja.SuspendLayout()
        Me.PnlButtons.suspendlayout()
        Me.SuspendLayout()
        '
        'FrmDatosGestionCaja
        '
        Me.FrmDatosGestionCaja.Controls.Add(Me.Label1)
        Me.FrmDatosGestionCaja.Controls.Add(Me.NtbPorcentaje)
        Me.FrmDatosGestionCaja.Controls.Add(Me.NtbImporteAsignado)
        Me.FrmDatosGestionCaja.Controls.Add(Me.NtbImporteReservado)
        Me.FrmDatosGestionCaja.Controls.Add(Me.NtbTotalAlbaranContado)
        Me.FrmDatosGestionCaja.Controls.Add(Me.LblPorcentaje)
        Me.FrmDatosGestionCaja.Controls.Add(Me.LblImporteAsignado)
        Me.FrmDatosGestionCaja.Controls.Add(Me.LblImporteReservado)
        Me.FrmDatosGestionCaja.Controls.Add(Me.LblTotalTicketContado)
        Me.FrmDatosGestionCaja.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmDatosGestionCaja.Location = New System.Drawing.Point(0, 0)
        Me.FrmDatosGestionCaja.Name = "FrmDatosGestionCaja"
        Me.FrmDatosGestionCaja.Size = New System.Drawing.Size(496, 115)
        Me.FrmDatosGestionCaja.TabIndex = 0
        Me.FrmDatosGestionCaja.TabStop = False
        Me.FrmDatosGestionCaja.Text = "Datos"
        '
        'NtbPorcentaje
        '
        Me.NtbPorcentaje.DisabledBackColor = System.Drawing.Color.White
        Me.NtbPorcentaje.Location = New System.Drawing.Point(390, 13)
        Me.NtbPorcentaje.Name = "NtbPorcentaje"
        Me.NtbPorcentaje.Size = New System.Drawing.Size(79, 21)
        Me.NtbPorcentaje.TabIndex = 4
        '
        'NtbImporteAsignado
        '
        Me.NtbImporteAsignado.DisabledBackColor = System.Drawing.Color.White
        Me.NtbImporteAsignado.Enabled = False
        Me.NtbImporteAsignado.Location = New System.Drawing.Point(168, 71)
        Me.NtbImporteAsignado.Name = "NtbImporteAsignado"
        Me.NtbImporteAsignado.Size = New System.Drawing.Size(142, 21)
        Me.NtbImporteAsignado.TabIndex = 3
        '
        'NtbImporteReservado
        '
        Me.NtbImporteReservado.DisabledBackColor = System.Drawing.Color.White
        Me.NtbImporteReservado.Enabled = False
        Me.NtbImporteReservado.Location = New System.Drawing.Point(168, 43)
        Me.NtbImporteReservado.Name = "NtbImporteReservado"
        Me.NtbImporteReservado.Size = New System.Drawing.Size(142, 21)
        Me.NtbImporteReservado.TabIndex = 2
        '
        'NtbTotalAlbaranContado
        '
        Me.NtbTotalAlbaranContado.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTotalAlbaranContado.Enabled = False
        Me.NtbTotalAlbaranContado.Location = New System.Drawing.Point(168, 13)
        Me.NtbTotalAlbaranContado.Name = "NtbTotalAlbaranContado"
        Me.NtbTotalAlbaranContado.Size = New System.Drawing.Size(142, 21)
        Me.NtbTotalAlbaranContado.TabIndex = 1
        '
        'LblPorcentaje
        '
        Me.LblPorcentaje.Location = New System.Drawing.Point(316, 17)
        Me.LblPorcentaje.Name = "LblPorcentaje"
        Me.LblPorcentaje.Size = New System.Drawing.Size(68, 13)
        Me.LblPorcentaje.TabIndex = 3
        Me.LblPorcentaje.Text = "Porcentaje"
        '
        'LblImporteAsignado
        '
        Me.LblImporteAsignado.Location = New System.Drawing.Point(6, 75)
        Me.LblImporteAsignado.Name = "LblImporteAsignado"
        Me.LblImporteAsignado.Size = New System.Drawing.Size(109, 13)
        Me.LblImporteAsignado.TabIndex = 2
        Me.LblImporteAsignado.Text = "Importe Asignado"
        Me.LblImporteAsignado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblImporteReservado
        '
        Me.LblImporteReservado.Location = New System.Drawing.Point(6, 47)
        Me.LblImporteReservado.Name = "LblImporteReservado"
        Me.LblImporteReservado.Size = New System.Drawing.Size(118, 13)
        Me.LblImporteReservado.TabIndex = 1
        Me.LblImporteReservado.Text = "Importe Reservado"
        '
        'LblTotalTicketContado
        '
        Me.LblTotalTicketContado.Location = New System.Drawing.Point(6, 17)
        Me.LblTotalTicketContado.Name = "LblTotalTicketContado"
        Me.LblTotalTicketContado.Size = New System.Drawing.Size(131, 13)
        Me.LblTotalTicketContado.TabIndex = 0
        Me.LblTotalTicketContado.Text = "Total Tickets Contado"
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 115)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(496, 47)
        Me.PnlButtons.TabIndex = 5
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(240, 6)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(98, 35)
        Me.BtnCancelar.TabIndex = 7
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(136, 6)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(98, 35)
        Me.BtnAceptar.TabIndex = 6
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(473, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(19, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "%"
        '
        'frmGestionCaja
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(496, 162)
        Me.Controls.Add(Me.FrmDatosGestionCaja)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGestionCaja"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestión Caja"
        Me.FrmDatosGestionCaja.ResumeLayout(False)
        Me.FrmDatosGestionCaja.PerformLayout()
        Me.PnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrmDatosGestionCaja As Engine.UI.Frame
    Friend WithEvents NtbPorcentaje As Engine.UI.NumericTextBox
    Friend WithEvents NtbImporteAsignado As Engine.UI.NumericTextBox
    Friend WithEvents NtbImporteReservado As Engine.UI.NumericTextBox
    Friend WithEvents NtbTotalAlbaranContado As Engine.UI.NumericTextBox
    Friend WithEvents LblPorcentaje As Engine.UI.Label
    Friend WithEvents LblImporteAsignado As Engine.UI.Label
    Friend WithEvents LblImporteReservado As Engine.UI.Label
    Friend WithEvents LblTotalTicketContado As Engine.UI.Label
    Friend WithEvents PnlButtons As Engine.UI.Panel
    Friend WithEvents BtnCancelar As Engine.UI.Button
    Friend WithEvents BtnAceptar As Engine.UI.Button
    Friend WithEvents Label1 As Engine.UI.Label
End Class
