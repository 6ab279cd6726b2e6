<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConvertirEmpresaEnCliente
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.pnlBotones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.btnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.frmDatos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblCif = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCif = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTipoDocIdent = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDContador = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblGrupoCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDGrupoCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblDescGrupoCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.chkCCCliente = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkCCEfectosCliente = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkCCEGestionCobros = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.pnlBotones.SuspendLayout()
        Me.frmDatos.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBotones
        '
        Me.pnlBotones.Controls.Add(Me.btnAceptar)
        Me.pnlBotones.Controls.Add(Me.btnCancelar)
        Me.pnlBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBotones.Location = New System.Drawing.Point(0, 208)
        Me.pnlBotones.Name = "pnlBotones"
        Me.pnlBotones.Size = New System.Drawing.Size(420, 44)
        Me.pnlBotones.TabIndex = 1
        '
        'btnAceptar
        '
        Me.btnAceptar.Location = New System.Drawing.Point(100, 8)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(90, 28)
        Me.btnAceptar.TabIndex = 0
        Me.btnAceptar.Text = "Aceptar"
        '
        'btnCancelar
        '
        Me.btnCancelar.Location = New System.Drawing.Point(210, 8)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(90, 28)
        Me.btnCancelar.TabIndex = 1
        Me.btnCancelar.Text = "Cancelar"
        '
        'frmDatos
        '
        Me.frmDatos.Controls.Add(Me.lblCif)
        Me.frmDatos.Controls.Add(Me.txtCif)
        Me.frmDatos.Controls.Add(Me.lblTipoDocIdent)
        Me.frmDatos.Controls.Add(Me.lblContador)
        Me.frmDatos.Controls.Add(Me.advIDContador)
        Me.frmDatos.Controls.Add(Me.lblGrupoCliente)
        Me.frmDatos.Controls.Add(Me.advIDGrupoCliente)
        Me.frmDatos.Controls.Add(Me.lblDescGrupoCliente)
        Me.frmDatos.Controls.Add(Me.chkCCCliente)
        Me.frmDatos.Controls.Add(Me.chkCCEfectosCliente)
        Me.frmDatos.Controls.Add(Me.chkCCEGestionCobros)
        Me.frmDatos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmDatos.Location = New System.Drawing.Point(0, 0)
        Me.frmDatos.Name = "frmDatos"
        Me.frmDatos.Size = New System.Drawing.Size(420, 208)
        Me.frmDatos.TabIndex = 0
        Me.frmDatos.TabStop = False
        Me.frmDatos.Text = "Datos del nuevo Cliente"
        '
        'lblCif
        '
        Me.lblCif.Location = New System.Drawing.Point(12, 24)
        Me.lblCif.Name = "lblCif"
        Me.lblCif.Size = New System.Drawing.Size(96, 13)
        Me.lblCif.TabIndex = 0
        Me.lblCif.Text = "CIF"
        '
        'txtCif
        '
        Me.txtCif.MaxLength = 25
        Me.txtCif.Location = New System.Drawing.Point(112, 20)
        Me.txtCif.Name = "txtCif"
        Me.txtCif.Size = New System.Drawing.Size(130, 21)
        Me.txtCif.TabIndex = 1
        '
        'lblTipoDocIdent
        '
        Me.lblTipoDocIdent.Location = New System.Drawing.Point(250, 20)
        Me.lblTipoDocIdent.Name = "lblTipoDocIdent"
        Me.lblTipoDocIdent.Size = New System.Drawing.Size(158, 21)
        Me.lblTipoDocIdent.TabIndex = 2
        '
        'lblContador
        '
        Me.lblContador.Location = New System.Drawing.Point(12, 50)
        Me.lblContador.Name = "lblContador"
        Me.lblContador.Size = New System.Drawing.Size(96, 13)
        Me.lblContador.TabIndex = 3
        Me.lblContador.Text = "Contador"
        '
        'advIDContador
        '
        Me.advIDContador.DisabledBackColor = System.Drawing.Color.White
        Me.advIDContador.EntityName = "EntidadContador"
        Me.advIDContador.SecondaryDataFields = "IDContador"
        Me.advIDContador.Location = New System.Drawing.Point(112, 46)
        Me.advIDContador.Name = "advIDContador"
        Me.advIDContador.Size = New System.Drawing.Size(130, 23)
        Me.advIDContador.TabIndex = 4
        '
        'lblGrupoCliente
        '
        Me.lblGrupoCliente.Location = New System.Drawing.Point(12, 78)
        Me.lblGrupoCliente.Name = "lblGrupoCliente"
        Me.lblGrupoCliente.Size = New System.Drawing.Size(96, 13)
        Me.lblGrupoCliente.TabIndex = 5
        Me.lblGrupoCliente.Text = "Grupo Cliente"
        '
        'advIDGrupoCliente
        '
        Me.advIDGrupoCliente.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCliente", Me.lblDescGrupoCliente)})
        Me.advIDGrupoCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advIDGrupoCliente.EntityName = "Cliente"
        Me.advIDGrupoCliente.SecondaryDataFields = "IDCliente"
        Me.advIDGrupoCliente.Location = New System.Drawing.Point(112, 74)
        Me.advIDGrupoCliente.Name = "advIDGrupoCliente"
        Me.advIDGrupoCliente.Size = New System.Drawing.Size(130, 23)
        Me.advIDGrupoCliente.TabIndex = 6
        '
        'lblDescGrupoCliente
        '
        Me.lblDescGrupoCliente.Location = New System.Drawing.Point(250, 74)
        Me.lblDescGrupoCliente.Name = "lblDescGrupoCliente"
        Me.lblDescGrupoCliente.Size = New System.Drawing.Size(158, 21)
        Me.lblDescGrupoCliente.TabIndex = 7
        '
        'chkCCCliente
        '
        Me.chkCCCliente.Checked = True
        Me.chkCCCliente.Location = New System.Drawing.Point(112, 108)
        Me.chkCCCliente.Name = "chkCCCliente"
        Me.chkCCCliente.Size = New System.Drawing.Size(290, 20)
        Me.chkCCCliente.TabIndex = 8
        Me.chkCCCliente.Text = "Crear Cuenta Contable del Cliente"
        '
        'chkCCEfectosCliente
        '
        Me.chkCCEfectosCliente.Location = New System.Drawing.Point(112, 134)
        Me.chkCCEfectosCliente.Name = "chkCCEfectosCliente"
        Me.chkCCEfectosCliente.Size = New System.Drawing.Size(290, 20)
        Me.chkCCEfectosCliente.TabIndex = 9
        Me.chkCCEfectosCliente.Text = "Crear Cuenta Contable de Efectos"
        '
        'chkCCEGestionCobros
        '
        Me.chkCCEGestionCobros.Location = New System.Drawing.Point(112, 160)
        Me.chkCCEGestionCobros.Name = "chkCCEGestionCobros"
        Me.chkCCEGestionCobros.Size = New System.Drawing.Size(290, 20)
        Me.chkCCEGestionCobros.TabIndex = 10
        Me.chkCCEGestionCobros.Text = "Crear Cuenta Contable de Efectos en Gestión de Cobro"
        '
        'frmConvertirEmpresaEnCliente
        '
        Me.AcceptButton = Me.btnAceptar
        Me.CancelButton = Me.btnCancelar
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.ClientSize = New System.Drawing.Size(420, 252)
        Me.Controls.Add(Me.frmDatos)
        Me.Controls.Add(Me.pnlBotones)
        Me.Name = "frmConvertirEmpresaEnCliente"
        Me.Text = "Convertir Empresa en Cliente"
        Me.pnlBotones.ResumeLayout(False)
        Me.frmDatos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlBotones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents frmDatos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblCif As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtCif As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblTipoDocIdent As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblContador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDContador As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblGrupoCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDGrupoCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblDescGrupoCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents chkCCCliente As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkCCEfectosCliente As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkCCEGestionCobros As Cyrinex.Expertis.Engine.UI.CheckBox
End Class
