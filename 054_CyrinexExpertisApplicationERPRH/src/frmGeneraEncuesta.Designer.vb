<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGeneraEncuesta
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.CmbAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.lblFecha = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblNumEncuestas = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtNumEncuestas = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblTipoEncuesta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvIDTipoEncuesta = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblObjetivo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtObjetivo = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblOperario = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblEmpresa = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvIDEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblSeccion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvIDSeccion = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblAccion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvIDAccion = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.chkAnonima = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmbCancelar)
        Me.Panel1.Controls.Add(Me.CmbAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 214)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(444, 42)
        Me.Panel1.TabIndex = 20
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
        'lblFecha / cbxFecha
        '
        Me.lblFecha.Location = New System.Drawing.Point(6, 10)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(80, 13)
        Me.lblFecha.Text = "Fecha"
        Me.cbxFecha.Location = New System.Drawing.Point(96, 8)
        Me.cbxFecha.Name = "cbxFecha"
        Me.cbxFecha.Size = New System.Drawing.Size(96, 21)
        Me.cbxFecha.TabIndex = 0
        '
        'lblNumEncuestas / txtNumEncuestas
        '
        Me.lblNumEncuestas.Location = New System.Drawing.Point(270, 10)
        Me.lblNumEncuestas.Name = "lblNumEncuestas"
        Me.lblNumEncuestas.Size = New System.Drawing.Size(124, 13)
        Me.lblNumEncuestas.Text = "Encuestas a generar"
        Me.txtNumEncuestas.DecimalDigits = 0
        Me.txtNumEncuestas.Location = New System.Drawing.Point(399, 8)
        Me.txtNumEncuestas.Name = "txtNumEncuestas"
        Me.txtNumEncuestas.Size = New System.Drawing.Size(40, 21)
        Me.txtNumEncuestas.TabIndex = 1
        '
        'lblTipoEncuesta / AdvIDTipoEncuesta
        '
        Me.lblTipoEncuesta.Location = New System.Drawing.Point(6, 38)
        Me.lblTipoEncuesta.Name = "lblTipoEncuesta"
        Me.lblTipoEncuesta.Size = New System.Drawing.Size(86, 13)
        Me.lblTipoEncuesta.Text = "Tipo Encuesta"
        Me.AdvIDTipoEncuesta.EntityName = "RHTipoEncuesta"
        Me.AdvIDTipoEncuesta.Location = New System.Drawing.Point(96, 33)
        Me.AdvIDTipoEncuesta.Name = "AdvIDTipoEncuesta"
        Me.AdvIDTipoEncuesta.SecondaryDataFields = "IDTipoEncuesta"
        Me.AdvIDTipoEncuesta.Size = New System.Drawing.Size(96, 23)
        Me.AdvIDTipoEncuesta.TabIndex = 2
        '
        'lblObjetivo / txtObjetivo
        '
        Me.lblObjetivo.Location = New System.Drawing.Point(6, 62)
        Me.lblObjetivo.Name = "lblObjetivo"
        Me.lblObjetivo.Size = New System.Drawing.Size(80, 13)
        Me.lblObjetivo.Text = "Objetivo"
        Me.txtObjetivo.Location = New System.Drawing.Point(96, 59)
        Me.txtObjetivo.Multiline = True
        Me.txtObjetivo.Name = "txtObjetivo"
        Me.txtObjetivo.Size = New System.Drawing.Size(343, 42)
        Me.txtObjetivo.TabIndex = 3
        '
        'lblOperario / advIDOperario
        '
        Me.lblOperario.Location = New System.Drawing.Point(6, 110)
        Me.lblOperario.Name = "lblOperario"
        Me.lblOperario.Size = New System.Drawing.Size(80, 13)
        Me.lblOperario.Text = "Operario"
        Me.advIDOperario.EntityName = "Operario"
        Me.advIDOperario.Location = New System.Drawing.Point(96, 106)
        Me.advIDOperario.Name = "advIDOperario"
        Me.advIDOperario.SecondaryDataFields = "IDOperario"
        Me.advIDOperario.Size = New System.Drawing.Size(343, 23)
        Me.advIDOperario.TabIndex = 4
        '
        'lblEmpresa / AdvIDEmpresa
        '
        Me.lblEmpresa.Location = New System.Drawing.Point(6, 136)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(80, 13)
        Me.lblEmpresa.Text = "Empresa"
        Me.AdvIDEmpresa.EntityName = "RHEmpresa"
        Me.AdvIDEmpresa.Location = New System.Drawing.Point(96, 132)
        Me.AdvIDEmpresa.Name = "AdvIDEmpresa"
        Me.AdvIDEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.AdvIDEmpresa.Size = New System.Drawing.Size(120, 23)
        Me.AdvIDEmpresa.TabIndex = 5
        '
        'lblSeccion / AdvIDSeccion
        '
        Me.lblSeccion.Location = New System.Drawing.Point(226, 136)
        Me.lblSeccion.Name = "lblSeccion"
        Me.lblSeccion.Size = New System.Drawing.Size(60, 13)
        Me.lblSeccion.Text = "Sección"
        Me.AdvIDSeccion.EntityName = "RHSeccion"
        Me.AdvIDSeccion.Location = New System.Drawing.Point(290, 132)
        Me.AdvIDSeccion.Name = "AdvIDSeccion"
        Me.AdvIDSeccion.SecondaryDataFields = "IDSeccion"
        Me.AdvIDSeccion.Size = New System.Drawing.Size(149, 23)
        Me.AdvIDSeccion.TabIndex = 6
        '
        'lblAccion / AdvIDAccion
        '
        Me.lblAccion.Location = New System.Drawing.Point(6, 162)
        Me.lblAccion.Name = "lblAccion"
        Me.lblAccion.Size = New System.Drawing.Size(80, 13)
        Me.lblAccion.Text = "Acción formativa"
        Me.AdvIDAccion.EntityName = "RHAccionFormacion"
        Me.AdvIDAccion.Location = New System.Drawing.Point(96, 158)
        Me.AdvIDAccion.Name = "AdvIDAccion"
        Me.AdvIDAccion.SecondaryDataFields = "IDAccion"
        Me.AdvIDAccion.Size = New System.Drawing.Size(120, 23)
        Me.AdvIDAccion.TabIndex = 7
        '
        'chkAnonima
        '
        Me.chkAnonima.Location = New System.Drawing.Point(96, 186)
        Me.chkAnonima.Name = "chkAnonima"
        Me.chkAnonima.Size = New System.Drawing.Size(150, 23)
        Me.chkAnonima.TabIndex = 8
        Me.chkAnonima.Text = "Encuestas anónimas"
        '
        'frmGeneraEncuesta
        '
        Me.AcceptButton = Me.CmbAceptar
        Me.CancelButton = Me.cmbCancelar
        Me.ClientSize = New System.Drawing.Size(444, 256)
        Me.Controls.Add(Me.chkAnonima)
        Me.Controls.Add(Me.AdvIDAccion)
        Me.Controls.Add(Me.lblAccion)
        Me.Controls.Add(Me.AdvIDSeccion)
        Me.Controls.Add(Me.lblSeccion)
        Me.Controls.Add(Me.AdvIDEmpresa)
        Me.Controls.Add(Me.lblEmpresa)
        Me.Controls.Add(Me.advIDOperario)
        Me.Controls.Add(Me.lblOperario)
        Me.Controls.Add(Me.txtObjetivo)
        Me.Controls.Add(Me.lblObjetivo)
        Me.Controls.Add(Me.AdvIDTipoEncuesta)
        Me.Controls.Add(Me.lblTipoEncuesta)
        Me.Controls.Add(Me.txtNumEncuestas)
        Me.Controls.Add(Me.lblNumEncuestas)
        Me.Controls.Add(Me.cbxFecha)
        Me.Controls.Add(Me.lblFecha)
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
    Friend WithEvents lblFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFecha As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblNumEncuestas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtNumEncuestas As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblTipoEncuesta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDTipoEncuesta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblObjetivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtObjetivo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblSeccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDSeccion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblAccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDAccion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents chkAnonima As Cyrinex.Expertis.Engine.UI.CheckBox
End Class
