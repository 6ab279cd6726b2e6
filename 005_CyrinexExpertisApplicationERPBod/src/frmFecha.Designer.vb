<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFecha
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblAño As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtAño As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblPeriodo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPeriodo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblFechaPresentacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CldFechaPresentacion As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblAño = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtAño = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblPeriodo = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPeriodo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFechaPresentacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.CldFechaPresentacion = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.SuspendLayout()
        '
        'lblAño
        '
        Me.lblAño.Location = New System.Drawing.Point(24, 24)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Size = New System.Drawing.Size(110, 13)
        Me.lblAño.TabIndex = 0
        Me.lblAño.Text = "Ejercicio"
        '
        'txtAño
        '
        Me.txtAño.DisabledBackColor = System.Drawing.Color.White
        Me.txtAño.Location = New System.Drawing.Point(140, 20)
        Me.txtAño.Name = "txtAño"
        Me.txtAño.Size = New System.Drawing.Size(80, 21)
        Me.txtAño.TabIndex = 1
        '
        'lblPeriodo
        '
        Me.lblPeriodo.Location = New System.Drawing.Point(24, 54)
        Me.lblPeriodo.Name = "lblPeriodo"
        Me.lblPeriodo.Size = New System.Drawing.Size(110, 13)
        Me.lblPeriodo.TabIndex = 2
        Me.lblPeriodo.Text = "Periodo"
        '
        'txtPeriodo
        '
        Me.txtPeriodo.DisabledBackColor = System.Drawing.Color.White
        Me.txtPeriodo.Location = New System.Drawing.Point(140, 50)
        Me.txtPeriodo.Name = "txtPeriodo"
        Me.txtPeriodo.Size = New System.Drawing.Size(80, 21)
        Me.txtPeriodo.TabIndex = 3
        '
        'lblFechaPresentacion
        '
        Me.lblFechaPresentacion.Location = New System.Drawing.Point(24, 84)
        Me.lblFechaPresentacion.Name = "lblFechaPresentacion"
        Me.lblFechaPresentacion.Size = New System.Drawing.Size(110, 13)
        Me.lblFechaPresentacion.TabIndex = 4
        Me.lblFechaPresentacion.Text = "Fecha Presentación"
        '
        'CldFechaPresentacion
        '
        Me.CldFechaPresentacion.DisabledBackColor = System.Drawing.Color.White
        Me.CldFechaPresentacion.Location = New System.Drawing.Point(140, 80)
        Me.CldFechaPresentacion.Name = "CldFechaPresentacion"
        Me.CldFechaPresentacion.Size = New System.Drawing.Size(112, 21)
        Me.CldFechaPresentacion.TabIndex = 5
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(40, 120)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(88, 32)
        Me.BtnAceptar.TabIndex = 6
        Me.BtnAceptar.Text = "Aceptar"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(144, 120)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(88, 32)
        Me.BtnCancelar.TabIndex = 7
        Me.BtnCancelar.Text = "Cancelar"
        '
        'frmFecha
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(272, 170)
        Me.Controls.Add(Me.BtnCancelar)
        Me.Controls.Add(Me.BtnAceptar)
        Me.Controls.Add(Me.CldFechaPresentacion)
        Me.Controls.Add(Me.lblFechaPresentacion)
        Me.Controls.Add(Me.txtPeriodo)
        Me.Controls.Add(Me.lblPeriodo)
        Me.Controls.Add(Me.txtAño)
        Me.Controls.Add(Me.lblAño)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFecha"
        Me.Text = "Ejercicio y Periodo"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
