<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNuevoContrato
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
        Me.lblOperario = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ulOperario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.lblEmpresa = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblSeccion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDSeccion = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblOficio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDOficio = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblContratoSS = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDContratoSS = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDEstado = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblFechaInicio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFechaInicio = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFechaFin = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFechaFin = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmbCancelar)
        Me.Panel1.Controls.Add(Me.CmbAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 196)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(444, 42)
        Me.Panel1.TabIndex = 20
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(228, 7)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(94, 29)
        Me.cmbCancelar.TabIndex = 1
        Me.cmbCancelar.Text = "Cancelar"
        Me.CmbAceptar.Location = New System.Drawing.Point(124, 7)
        Me.CmbAceptar.Name = "CmbAceptar"
        Me.CmbAceptar.Size = New System.Drawing.Size(94, 29)
        Me.CmbAceptar.TabIndex = 0
        Me.CmbAceptar.Text = "Aceptar"
        '
        'lblOperario / ulOperario
        '
        Me.lblOperario.Location = New System.Drawing.Point(6, 12)
        Me.lblOperario.Name = "lblOperario"
        Me.lblOperario.Size = New System.Drawing.Size(90, 13)
        Me.lblOperario.Text = "Operario"
        Me.ulOperario.Location = New System.Drawing.Point(100, 8)
        Me.ulOperario.Name = "ulOperario"
        Me.ulOperario.Size = New System.Drawing.Size(338, 23)
        '
        'lblEmpresa / advIDEmpresa
        '
        Me.lblEmpresa.Location = New System.Drawing.Point(6, 40)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(90, 13)
        Me.lblEmpresa.Text = "Empresa"
        Me.advIDEmpresa.EntityName = "RHEmpresa"
        Me.advIDEmpresa.Location = New System.Drawing.Point(100, 36)
        Me.advIDEmpresa.Name = "advIDEmpresa"
        Me.advIDEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advIDEmpresa.Size = New System.Drawing.Size(120, 23)
        Me.advIDEmpresa.TabIndex = 0
        '
        'lblSeccion / advIDSeccion
        '
        Me.lblSeccion.Location = New System.Drawing.Point(226, 40)
        Me.lblSeccion.Name = "lblSeccion"
        Me.lblSeccion.Size = New System.Drawing.Size(60, 13)
        Me.lblSeccion.Text = "Sección"
        Me.advIDSeccion.EntityName = "RHSeccion"
        Me.advIDSeccion.Location = New System.Drawing.Point(290, 36)
        Me.advIDSeccion.Name = "advIDSeccion"
        Me.advIDSeccion.SecondaryDataFields = "IDSeccion"
        Me.advIDSeccion.Size = New System.Drawing.Size(148, 23)
        Me.advIDSeccion.TabIndex = 1
        '
        'lblOficio / advIDOficio
        '
        Me.lblOficio.Location = New System.Drawing.Point(6, 68)
        Me.lblOficio.Name = "lblOficio"
        Me.lblOficio.Size = New System.Drawing.Size(90, 13)
        Me.lblOficio.Text = "Oficio"
        Me.advIDOficio.EntityName = "Oficio"
        Me.advIDOficio.Location = New System.Drawing.Point(100, 64)
        Me.advIDOficio.Name = "advIDOficio"
        Me.advIDOficio.SecondaryDataFields = "IDOficio"
        Me.advIDOficio.Size = New System.Drawing.Size(120, 23)
        Me.advIDOficio.TabIndex = 2
        '
        'lblContratoSS / advIDContratoSS
        '
        Me.lblContratoSS.Location = New System.Drawing.Point(6, 96)
        Me.lblContratoSS.Name = "lblContratoSS"
        Me.lblContratoSS.Size = New System.Drawing.Size(90, 13)
        Me.lblContratoSS.Text = "Contrato S.S."
        Me.advIDContratoSS.EntityName = "RHContratoSS"
        Me.advIDContratoSS.Location = New System.Drawing.Point(100, 92)
        Me.advIDContratoSS.Name = "advIDContratoSS"
        Me.advIDContratoSS.SecondaryDataFields = "IDContratoSS"
        Me.advIDContratoSS.Size = New System.Drawing.Size(120, 23)
        Me.advIDContratoSS.TabIndex = 3
        '
        'lblEstado / advIDEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(226, 96)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(60, 13)
        Me.lblEstado.Text = "Estado"
        Me.advIDEstado.EntityName = "RHEstadoContrato"
        Me.advIDEstado.Location = New System.Drawing.Point(290, 92)
        Me.advIDEstado.Name = "advIDEstado"
        Me.advIDEstado.SecondaryDataFields = "IDEstado"
        Me.advIDEstado.Size = New System.Drawing.Size(148, 23)
        Me.advIDEstado.TabIndex = 4
        '
        'lblFechaInicio / cbxFechaInicio
        '
        Me.lblFechaInicio.Location = New System.Drawing.Point(6, 126)
        Me.lblFechaInicio.Name = "lblFechaInicio"
        Me.lblFechaInicio.Size = New System.Drawing.Size(90, 13)
        Me.lblFechaInicio.Text = "Fecha Inicio"
        Me.cbxFechaInicio.Location = New System.Drawing.Point(100, 122)
        Me.cbxFechaInicio.Name = "cbxFechaInicio"
        Me.cbxFechaInicio.Size = New System.Drawing.Size(120, 21)
        Me.cbxFechaInicio.TabIndex = 5
        '
        'lblFechaFin / cbxFechaFin
        '
        Me.lblFechaFin.Location = New System.Drawing.Point(226, 126)
        Me.lblFechaFin.Name = "lblFechaFin"
        Me.lblFechaFin.Size = New System.Drawing.Size(60, 13)
        Me.lblFechaFin.Text = "Fecha Fin"
        Me.cbxFechaFin.Location = New System.Drawing.Point(290, 122)
        Me.cbxFechaFin.Name = "cbxFechaFin"
        Me.cbxFechaFin.Size = New System.Drawing.Size(148, 21)
        Me.cbxFechaFin.TabIndex = 6
        '
        'frmNuevoContrato
        '
        Me.AcceptButton = Me.CmbAceptar
        Me.CancelButton = Me.cmbCancelar
        Me.ClientSize = New System.Drawing.Size(444, 238)
        Me.Controls.Add(Me.cbxFechaFin)
        Me.Controls.Add(Me.lblFechaFin)
        Me.Controls.Add(Me.cbxFechaInicio)
        Me.Controls.Add(Me.lblFechaInicio)
        Me.Controls.Add(Me.advIDEstado)
        Me.Controls.Add(Me.lblEstado)
        Me.Controls.Add(Me.advIDContratoSS)
        Me.Controls.Add(Me.lblContratoSS)
        Me.Controls.Add(Me.advIDOficio)
        Me.Controls.Add(Me.lblOficio)
        Me.Controls.Add(Me.advIDSeccion)
        Me.Controls.Add(Me.lblSeccion)
        Me.Controls.Add(Me.advIDEmpresa)
        Me.Controls.Add(Me.lblEmpresa)
        Me.Controls.Add(Me.ulOperario)
        Me.Controls.Add(Me.lblOperario)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmNuevoContrato"
        Me.Text = "Nueva contratación"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents lblOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulOperario As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblSeccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDSeccion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblOficio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDOficio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblContratoSS As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDContratoSS As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDEstado As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFechaInicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaInicio As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaFin As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaFin As Cyrinex.Expertis.Engine.UI.CalendarBox
End Class
