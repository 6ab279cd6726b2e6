<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGeneraEncuesta
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.CmbAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.lblNumEncuestas = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtNumEncuestas = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.ulTipoEncuesta = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.lblTipoEncuesta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvIDTipoEncuesta = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblObjetivo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFecha = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtObjetivo = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.cbxFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmbCancelar)
        Me.Panel1.Controls.Add(Me.CmbAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(0, 104)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(444, 42)
        Me.Panel1.TabIndex = 6
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(228, 7)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(94, 29)
        Me.cmbCancelar.TabIndex = 1
        Me.cmbCancelar.Text = "Cancelar"
        '
        'CmbAceptar
        '
        Me.CmbAceptar.Location = New System.Drawing.Point(124, 7)
        Me.CmbAceptar.Name = "CmbAceptar"
        Me.CmbAceptar.Size = New System.Drawing.Size(94, 29)
        Me.CmbAceptar.TabIndex = 0
        Me.CmbAceptar.Text = "Aceptar"
        '
        'lblNumEncuestas
        '
        Me.lblNumEncuestas.Location = New System.Drawing.Point(270, 10)
        Me.lblNumEncuestas.Name = "lblNumEncuestas"
        Me.lblNumEncuestas.Size = New System.Drawing.Size(124, 13)
        Me.lblNumEncuestas.TabIndex = 51
        Me.lblNumEncuestas.Text = "Encuestas a generar"
        '
        'txtNumEncuestas
        '
        Me.txtNumEncuestas.DecimalDigits = 0
        Me.txtNumEncuestas.DisabledBackColor = System.Drawing.Color.White
        Me.txtNumEncuestas.Location = New System.Drawing.Point(399, 8)
        Me.txtNumEncuestas.Name = "txtNumEncuestas"
        Me.txtNumEncuestas.Size = New System.Drawing.Size(40, 21)
        Me.txtNumEncuestas.TabIndex = 1
        '
        'ulTipoEncuesta
        '
        Me.ulTipoEncuesta.Location = New System.Drawing.Point(196, 33)
        Me.ulTipoEncuesta.Name = "ulTipoEncuesta"
        Me.ulTipoEncuesta.Size = New System.Drawing.Size(242, 23)
        Me.ulTipoEncuesta.TabIndex = 47
        '
        'lblTipoEncuesta
        '
        Me.lblTipoEncuesta.Location = New System.Drawing.Point(6, 38)
        Me.lblTipoEncuesta.Name = "lblTipoEncuesta"
        Me.lblTipoEncuesta.Size = New System.Drawing.Size(86, 13)
        Me.lblTipoEncuesta.TabIndex = 46
        Me.lblTipoEncuesta.Text = "Tipo Encuesta"
        '
        'AdvIDTipoEncuesta
        '
        Me.AdvIDTipoEncuesta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDTipoEncuesta.EntityName = "RHTipoEncuesta"
        Me.AdvIDTipoEncuesta.Location = New System.Drawing.Point(96, 33)
        Me.AdvIDTipoEncuesta.Name = "AdvIDTipoEncuesta"
        Me.AdvIDTipoEncuesta.SecondaryDataFields = "IDTipoEncuesta"
        Me.AdvIDTipoEncuesta.Size = New System.Drawing.Size(96, 23)
        Me.AdvIDTipoEncuesta.TabIndex = 2
        '
        'lblObjetivo
        '
        Me.lblObjetivo.Location = New System.Drawing.Point(6, 62)
        Me.lblObjetivo.Name = "lblObjetivo"
        Me.lblObjetivo.Size = New System.Drawing.Size(55, 13)
        Me.lblObjetivo.TabIndex = 45
        Me.lblObjetivo.Text = "Objetivo"
        '
        'lblFecha
        '
        Me.lblFecha.Location = New System.Drawing.Point(6, 10)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(40, 13)
        Me.lblFecha.TabIndex = 44
        Me.lblFecha.Text = "Fecha"
        '
        'txtObjetivo
        '
        Me.txtObjetivo.DisabledBackColor = System.Drawing.Color.White
        Me.txtObjetivo.Location = New System.Drawing.Point(96, 59)
        Me.txtObjetivo.Multiline = True
        Me.txtObjetivo.Name = "txtObjetivo"
        Me.txtObjetivo.Size = New System.Drawing.Size(343, 42)
        Me.txtObjetivo.TabIndex = 3
        '
        'cbxFecha
        '
        Me.cbxFecha.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFecha.Location = New System.Drawing.Point(96, 8)
        Me.cbxFecha.Name = "cbxFecha"
        Me.cbxFecha.Size = New System.Drawing.Size(96, 21)
        Me.cbxFecha.TabIndex = 0
        '
        'frmGeneraEncuesta
        '
        Me.ClientSize = New System.Drawing.Size(444, 146)
        Me.Controls.Add(Me.lblNumEncuestas)
        Me.Controls.Add(Me.txtNumEncuestas)
        Me.Controls.Add(Me.ulTipoEncuesta)
        Me.Controls.Add(Me.lblTipoEncuesta)
        Me.Controls.Add(Me.AdvIDTipoEncuesta)
        Me.Controls.Add(Me.lblObjetivo)
        Me.Controls.Add(Me.lblFecha)
        Me.Controls.Add(Me.txtObjetivo)
        Me.Controls.Add(Me.cbxFecha)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmGeneraEncuesta"
        Me.Text = "Configuración de la encuesta"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents lblNumEncuestas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtNumEncuestas As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ulTipoEncuesta As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblTipoEncuesta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDTipoEncuesta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblObjetivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtObjetivo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents cbxFecha As Cyrinex.Expertis.Engine.UI.CalendarBox
End Class
