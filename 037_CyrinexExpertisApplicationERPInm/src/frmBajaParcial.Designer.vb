Partial Public Class frmBajaParcial
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents NtbVAnuevo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbVAactual As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbVCRnuevo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblVCRnuevo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbVCRactual As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblVCRactual As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbVAbaja As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbVCRbaja As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblVCRbaja As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FrmDatosBaja As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ClbFechaUltAmortizacion As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaUltAmortizacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaBaja As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblEjercicio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvEjercicio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ClbFechaBaja As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblValorAmortizado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FrmDatos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents LblValorCompra As Cyrinex.Expertis.Engine.UI.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.NtbVAnuevo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NtbVAactual = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NtbVCRnuevo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblVCRnuevo = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbVCRactual = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblVCRactual = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbVAbaja = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NtbVCRbaja = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblVCRbaja = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmDatosBaja = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblEjercicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaBaja = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblEjercicio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvEjercicio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ClbFechaBaja = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaUltAmortizacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaUltAmortizacion = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblValorAmortizado = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblValorCompra = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmDatos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FrmDatosBaja.SuspendLayout()
        Me.FrmDatos.SuspendLayout()
        Me.PnlButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(143, 6)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(86, 34)
        Me.BtnAceptar.TabIndex = 12
        Me.BtnAceptar.Text = "Aceptar"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(239, 6)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(86, 34)
        Me.BtnCancelar.TabIndex = 13
        Me.BtnCancelar.Text = "Cancelar"
        '
        'NtbVAnuevo
        '
        Me.NtbVAnuevo.DisabledBackColor = System.Drawing.Color.White
        Me.NtbVAnuevo.Location = New System.Drawing.Point(279, 105)
        Me.NtbVAnuevo.Name = "NtbVAnuevo"
        Me.NtbVAnuevo.ReadOnly = True
        Me.NtbVAnuevo.Size = New System.Drawing.Size(100, 21)
        Me.NtbVAnuevo.TabIndex = 6
        '
        'NtbVAactual
        '
        Me.NtbVAactual.DisabledBackColor = System.Drawing.Color.White
        Me.NtbVAactual.Location = New System.Drawing.Point(279, 41)
        Me.NtbVAactual.Name = "NtbVAactual"
        Me.NtbVAactual.ReadOnly = True
        Me.NtbVAactual.Size = New System.Drawing.Size(100, 21)
        Me.NtbVAactual.TabIndex = 2
        '
        'NtbVCRnuevo
        '
        Me.NtbVCRnuevo.DisabledBackColor = System.Drawing.Color.White
        Me.NtbVCRnuevo.Location = New System.Drawing.Point(159, 105)
        Me.NtbVCRnuevo.Name = "NtbVCRnuevo"
        Me.NtbVCRnuevo.ReadOnly = True
        Me.NtbVCRnuevo.Size = New System.Drawing.Size(100, 21)
        Me.NtbVCRnuevo.TabIndex = 5
        '
        'LblVCRnuevo
        '
        Me.LblVCRnuevo.Location = New System.Drawing.Point(103, 107)
        Me.LblVCRnuevo.Name = "LblVCRnuevo"
        Me.LblVCRnuevo.Size = New System.Drawing.Size(43, 13)
        Me.LblVCRnuevo.TabIndex = 16
        Me.LblVCRnuevo.Text = "Nuevo"
        '
        'NtbVCRactual
        '
        Me.NtbVCRactual.DisabledBackColor = System.Drawing.Color.White
        Me.NtbVCRactual.Location = New System.Drawing.Point(159, 41)
        Me.NtbVCRactual.Name = "NtbVCRactual"
        Me.NtbVCRactual.ReadOnly = True
        Me.NtbVCRactual.Size = New System.Drawing.Size(100, 21)
        Me.NtbVCRactual.TabIndex = 1
        '
        'LblVCRactual
        '
        Me.LblVCRactual.Location = New System.Drawing.Point(103, 43)
        Me.LblVCRactual.Name = "LblVCRactual"
        Me.LblVCRactual.Size = New System.Drawing.Size(42, 13)
        Me.LblVCRactual.TabIndex = 17
        Me.LblVCRactual.Text = "Actual"
        '
        'NtbVAbaja
        '
        Me.NtbVAbaja.DisabledBackColor = System.Drawing.Color.White
        Me.NtbVAbaja.Location = New System.Drawing.Point(279, 73)
        Me.NtbVAbaja.Name = "NtbVAbaja"
        Me.NtbVAbaja.ReadOnly = True
        Me.NtbVAbaja.Size = New System.Drawing.Size(100, 21)
        Me.NtbVAbaja.TabIndex = 4
        '
        'NtbVCRbaja
        '
        Me.NtbVCRbaja.DisabledBackColor = System.Drawing.Color.White
        Me.NtbVCRbaja.Location = New System.Drawing.Point(159, 73)
        Me.NtbVCRbaja.Name = "NtbVCRbaja"
        Me.NtbVCRbaja.Size = New System.Drawing.Size(100, 21)
        Me.NtbVCRbaja.TabIndex = 3
        '
        'LblVCRbaja
        '
        Me.LblVCRbaja.Location = New System.Drawing.Point(103, 75)
        Me.LblVCRbaja.Name = "LblVCRbaja"
        Me.LblVCRbaja.Size = New System.Drawing.Size(33, 13)
        Me.LblVCRbaja.TabIndex = 19
        Me.LblVCRbaja.Text = "Baja"
        '
        'FrmDatosBaja
        '
        Me.FrmDatosBaja.Controls.Add(Me.LblEjercicio)
        Me.FrmDatosBaja.Controls.Add(Me.LblFechaBaja)
        Me.FrmDatosBaja.Controls.Add(Me.ULblEjercicio)
        Me.FrmDatosBaja.Controls.Add(Me.AdvEjercicio)
        Me.FrmDatosBaja.Controls.Add(Me.ClbFechaBaja)
        Me.FrmDatosBaja.Controls.Add(Me.LblFechaUltAmortizacion)
        Me.FrmDatosBaja.Controls.Add(Me.ClbFechaUltAmortizacion)
        Me.FrmDatosBaja.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmDatosBaja.Location = New System.Drawing.Point(0, 135)
        Me.FrmDatosBaja.Name = "FrmDatosBaja"
        Me.FrmDatosBaja.Size = New System.Drawing.Size(486, 104)
        Me.FrmDatosBaja.TabIndex = 7
        Me.FrmDatosBaja.TabStop = False
        Me.FrmDatosBaja.Text = "Datos baja Parcial"
        '
        'LblEjercicio
        '
        Me.LblEjercicio.Location = New System.Drawing.Point(6, 76)
        Me.LblEjercicio.Name = "LblEjercicio"
        Me.LblEjercicio.Size = New System.Drawing.Size(110, 13)
        Me.LblEjercicio.TabIndex = 21
        Me.LblEjercicio.Text = "Ejercicio Contable"
        '
        'LblFechaBaja
        '
        Me.LblFechaBaja.Location = New System.Drawing.Point(6, 52)
        Me.LblFechaBaja.Name = "LblFechaBaja"
        Me.LblFechaBaja.Size = New System.Drawing.Size(70, 13)
        Me.LblFechaBaja.TabIndex = 23
        Me.LblFechaBaja.Text = "Fecha Baja"
        '
        'ULblEjercicio
        '
        Me.ULblEjercicio.Location = New System.Drawing.Point(270, 74)
        Me.ULblEjercicio.Name = "ULblEjercicio"
        Me.ULblEjercicio.Size = New System.Drawing.Size(200, 21)
        Me.ULblEjercicio.TabIndex = 22
        '
        'AdvEjercicio
        '
        Me.AdvEjercicio.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescEjercicio", Me.ULblEjercicio)})
        Me.AdvEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.AdvEjercicio.DisplayField = "IDEjercicio"
        Me.AdvEjercicio.EntityName = "EjercicioContable"
        Me.AdvEjercicio.Location = New System.Drawing.Point(167, 74)
        Me.AdvEjercicio.Name = "AdvEjercicio"
        Me.AdvEjercicio.SecondaryDataFields = "IDEjercicio"
        Me.AdvEjercicio.Size = New System.Drawing.Size(95, 23)
        Me.AdvEjercicio.TabIndex = 10
        '
        'ClbFechaBaja
        '
        Me.ClbFechaBaja.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaBaja.Location = New System.Drawing.Point(167, 50)
        Me.ClbFechaBaja.Name = "ClbFechaBaja"
        Me.ClbFechaBaja.Size = New System.Drawing.Size(148, 21)
        Me.ClbFechaBaja.TabIndex = 9
        '
        'LblFechaUltAmortizacion
        '
        Me.LblFechaUltAmortizacion.Location = New System.Drawing.Point(6, 26)
        Me.LblFechaUltAmortizacion.Name = "LblFechaUltAmortizacion"
        Me.LblFechaUltAmortizacion.Size = New System.Drawing.Size(158, 13)
        Me.LblFechaUltAmortizacion.TabIndex = 8
        Me.LblFechaUltAmortizacion.Text = "Fecha Última Amortización"
        '
        'ClbFechaUltAmortizacion
        '
        Me.ClbFechaUltAmortizacion.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaUltAmortizacion.Location = New System.Drawing.Point(167, 26)
        Me.ClbFechaUltAmortizacion.Name = "ClbFechaUltAmortizacion"
        Me.ClbFechaUltAmortizacion.ReadOnly = True
        Me.ClbFechaUltAmortizacion.Size = New System.Drawing.Size(148, 21)
        Me.ClbFechaUltAmortizacion.TabIndex = 8
        '
        'LblValorAmortizado
        '
        Me.LblValorAmortizado.Location = New System.Drawing.Point(279, 17)
        Me.LblValorAmortizado.Name = "LblValorAmortizado"
        Me.LblValorAmortizado.Size = New System.Drawing.Size(105, 13)
        Me.LblValorAmortizado.TabIndex = 20
        Me.LblValorAmortizado.Text = "Valor amortizado"
        '
        'LblValorCompra
        '
        Me.LblValorCompra.Location = New System.Drawing.Point(169, 17)
        Me.LblValorCompra.Name = "LblValorCompra"
        Me.LblValorCompra.Size = New System.Drawing.Size(84, 13)
        Me.LblValorCompra.TabIndex = 21
        Me.LblValorCompra.Text = "Valor compra"
        '
        'FrmDatos
        '
        Me.FrmDatos.Controls.Add(Me.LblVCRactual)
        Me.FrmDatos.Controls.Add(Me.LblValorCompra)
        Me.FrmDatos.Controls.Add(Me.NtbVCRbaja)
        Me.FrmDatos.Controls.Add(Me.LblValorAmortizado)
        Me.FrmDatos.Controls.Add(Me.NtbVAbaja)
        Me.FrmDatos.Controls.Add(Me.NtbVCRactual)
        Me.FrmDatos.Controls.Add(Me.NtbVCRnuevo)
        Me.FrmDatos.Controls.Add(Me.LblVCRnuevo)
        Me.FrmDatos.Controls.Add(Me.NtbVAactual)
        Me.FrmDatos.Controls.Add(Me.NtbVAnuevo)
        Me.FrmDatos.Controls.Add(Me.LblVCRbaja)
        Me.FrmDatos.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmDatos.Location = New System.Drawing.Point(0, 0)
        Me.FrmDatos.Name = "FrmDatos"
        Me.FrmDatos.Size = New System.Drawing.Size(486, 135)
        Me.FrmDatos.TabIndex = 0
        Me.FrmDatos.TabStop = False
        Me.FrmDatos.Text = "Datos Elemento"
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 239)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(486, 47)
        Me.PnlButtons.TabIndex = 11
        '
        'frmBajaParcial
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(486, 286)
        Me.Controls.Add(Me.FrmDatosBaja)
        Me.Controls.Add(Me.PnlButtons)
        Me.Controls.Add(Me.FrmDatos)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBajaParcial"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Baja Parcial"
        Me.FrmDatosBaja.ResumeLayout(False)
        Me.FrmDatosBaja.PerformLayout()
        Me.FrmDatos.ResumeLayout(False)
        Me.FrmDatos.PerformLayout()
        Me.PnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
