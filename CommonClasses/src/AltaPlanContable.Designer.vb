<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AltaPlanContable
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
        Me.frmCuenta = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblEjercicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtEjercicio = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDescEjercicio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblCContable = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCContable = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDescCContable = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDescCContable = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblIDDivisa = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDDivisa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblDescDivisa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.chkGrupo = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblNIFEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtNIFEmpresa = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.chkAnalitica = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.frmEjercicios = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lstEjercicios = New System.Windows.Forms.CheckedListBox
        Me.pnlBotones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.btnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.frmCuenta.SuspendLayout()
        Me.frmEjercicios.SuspendLayout()
        Me.pnlBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'frmCuenta
        '
        Me.frmCuenta.Controls.Add(Me.lblEjercicio)
        Me.frmCuenta.Controls.Add(Me.txtEjercicio)
        Me.frmCuenta.Controls.Add(Me.lblDescEjercicio)
        Me.frmCuenta.Controls.Add(Me.lblCContable)
        Me.frmCuenta.Controls.Add(Me.txtCContable)
        Me.frmCuenta.Controls.Add(Me.lblDescCContable)
        Me.frmCuenta.Controls.Add(Me.txtDescCContable)
        Me.frmCuenta.Controls.Add(Me.lblIDDivisa)
        Me.frmCuenta.Controls.Add(Me.advIDDivisa)
        Me.frmCuenta.Controls.Add(Me.lblDescDivisa)
        Me.frmCuenta.Controls.Add(Me.chkGrupo)
        Me.frmCuenta.Controls.Add(Me.lblNIFEmpresa)
        Me.frmCuenta.Controls.Add(Me.txtNIFEmpresa)
        Me.frmCuenta.Controls.Add(Me.chkAnalitica)
        Me.frmCuenta.Dock = System.Windows.Forms.DockStyle.Top
        Me.frmCuenta.Location = New System.Drawing.Point(0, 0)
        Me.frmCuenta.Name = "frmCuenta"
        Me.frmCuenta.Size = New System.Drawing.Size(484, 186)
        Me.frmCuenta.TabIndex = 0
        Me.frmCuenta.TabStop = False
        Me.frmCuenta.Text = "Nueva Cuenta Contable"
        '
        'lblEjercicio
        '
        Me.lblEjercicio.Location = New System.Drawing.Point(10, 24)
        Me.lblEjercicio.Name = "lblEjercicio"
        Me.lblEjercicio.Size = New System.Drawing.Size(90, 13)
        Me.lblEjercicio.TabIndex = 0
        Me.lblEjercicio.Text = "Ejercicio"
        '
        'txtEjercicio
        '
        Me.txtEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.txtEjercicio.Enabled = False
        Me.txtEjercicio.Location = New System.Drawing.Point(104, 20)
        Me.txtEjercicio.Name = "txtEjercicio"
        Me.txtEjercicio.Size = New System.Drawing.Size(100, 21)
        Me.txtEjercicio.TabIndex = 1
        '
        'lblDescEjercicio
        '
        Me.lblDescEjercicio.Location = New System.Drawing.Point(210, 20)
        Me.lblDescEjercicio.Name = "lblDescEjercicio"
        Me.lblDescEjercicio.Size = New System.Drawing.Size(262, 21)
        Me.lblDescEjercicio.TabIndex = 2
        '
        'lblCContable
        '
        Me.lblCContable.Location = New System.Drawing.Point(10, 51)
        Me.lblCContable.Name = "lblCContable"
        Me.lblCContable.Size = New System.Drawing.Size(90, 13)
        Me.lblCContable.TabIndex = 3
        Me.lblCContable.Text = "C. Contable"
        '
        'txtCContable
        '
        Me.txtCContable.DisabledBackColor = System.Drawing.Color.White
        Me.txtCContable.Enabled = False
        Me.txtCContable.Location = New System.Drawing.Point(104, 47)
        Me.txtCContable.Name = "txtCContable"
        Me.txtCContable.Size = New System.Drawing.Size(100, 21)
        Me.txtCContable.TabIndex = 4
        '
        'lblDescCContable
        '
        Me.lblDescCContable.Location = New System.Drawing.Point(10, 78)
        Me.lblDescCContable.Name = "lblDescCContable"
        Me.lblDescCContable.Size = New System.Drawing.Size(90, 13)
        Me.lblDescCContable.TabIndex = 5
        Me.lblDescCContable.Text = "Descripción"
        '
        'txtDescCContable
        '
        Me.txtDescCContable.Location = New System.Drawing.Point(104, 74)
        Me.txtDescCContable.MaxLength = 300
        Me.txtDescCContable.Name = "txtDescCContable"
        Me.txtDescCContable.Size = New System.Drawing.Size(368, 21)
        Me.txtDescCContable.TabIndex = 6
        '
        'lblIDDivisa
        '
        Me.lblIDDivisa.Location = New System.Drawing.Point(10, 105)
        Me.lblIDDivisa.Name = "lblIDDivisa"
        Me.lblIDDivisa.Size = New System.Drawing.Size(90, 13)
        Me.lblIDDivisa.TabIndex = 7
        Me.lblIDDivisa.Text = "Divisa"
        '
        'advIDDivisa
        '
        Me.advIDDivisa.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescMoneda", Me.lblDescDivisa)})
        Me.advIDDivisa.DisabledBackColor = System.Drawing.Color.White
        Me.advIDDivisa.EntityName = "Moneda"
        Me.advIDDivisa.Location = New System.Drawing.Point(104, 101)
        Me.advIDDivisa.Name = "advIDDivisa"
        Me.advIDDivisa.SecondaryDataFields = "IDMoneda"
        Me.advIDDivisa.Size = New System.Drawing.Size(100, 23)
        Me.advIDDivisa.TabIndex = 8
        '
        'lblDescDivisa
        '
        Me.lblDescDivisa.Location = New System.Drawing.Point(210, 101)
        Me.lblDescDivisa.Name = "lblDescDivisa"
        Me.lblDescDivisa.Size = New System.Drawing.Size(262, 21)
        Me.lblDescDivisa.TabIndex = 9
        '
        'chkGrupo
        '
        Me.chkGrupo.Location = New System.Drawing.Point(104, 130)
        Me.chkGrupo.Name = "chkGrupo"
        Me.chkGrupo.Size = New System.Drawing.Size(150, 20)
        Me.chkGrupo.TabIndex = 10
        Me.chkGrupo.Text = "Empresa del Grupo"
        '
        'lblNIFEmpresa
        '
        Me.lblNIFEmpresa.Location = New System.Drawing.Point(262, 133)
        Me.lblNIFEmpresa.Name = "lblNIFEmpresa"
        Me.lblNIFEmpresa.Size = New System.Drawing.Size(80, 13)
        Me.lblNIFEmpresa.TabIndex = 11
        Me.lblNIFEmpresa.Text = "NIF Empresa"
        '
        'txtNIFEmpresa
        '
        Me.txtNIFEmpresa.Location = New System.Drawing.Point(346, 129)
        Me.txtNIFEmpresa.MaxLength = 25
        Me.txtNIFEmpresa.Name = "txtNIFEmpresa"
        Me.txtNIFEmpresa.Size = New System.Drawing.Size(126, 21)
        Me.txtNIFEmpresa.TabIndex = 12
        '
        'chkAnalitica
        '
        Me.chkAnalitica.Location = New System.Drawing.Point(104, 156)
        Me.chkAnalitica.Name = "chkAnalitica"
        Me.chkAnalitica.Size = New System.Drawing.Size(150, 20)
        Me.chkAnalitica.TabIndex = 13
        Me.chkAnalitica.Text = "Analítica"
        '
        'frmEjercicios
        '
        Me.frmEjercicios.Controls.Add(Me.lstEjercicios)
        Me.frmEjercicios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmEjercicios.Location = New System.Drawing.Point(0, 186)
        Me.frmEjercicios.Name = "frmEjercicios"
        Me.frmEjercicios.Size = New System.Drawing.Size(484, 110)
        Me.frmEjercicios.TabIndex = 1
        Me.frmEjercicios.TabStop = False
        Me.frmEjercicios.Text = "Dar de alta también en los Ejercicios"
        '
        'lstEjercicios
        '
        Me.lstEjercicios.CheckOnClick = True
        Me.lstEjercicios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstEjercicios.Location = New System.Drawing.Point(3, 17)
        Me.lstEjercicios.Name = "lstEjercicios"
        Me.lstEjercicios.Size = New System.Drawing.Size(478, 90)
        Me.lstEjercicios.TabIndex = 0
        '
        'pnlBotones
        '
        Me.pnlBotones.Controls.Add(Me.btnAceptar)
        Me.pnlBotones.Controls.Add(Me.btnCancelar)
        Me.pnlBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBotones.Location = New System.Drawing.Point(0, 296)
        Me.pnlBotones.Name = "pnlBotones"
        Me.pnlBotones.Size = New System.Drawing.Size(484, 44)
        Me.pnlBotones.TabIndex = 2
        '
        'btnAceptar
        '
        Me.btnAceptar.Location = New System.Drawing.Point(144, 8)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(90, 28)
        Me.btnAceptar.TabIndex = 0
        Me.btnAceptar.Text = "Aceptar"
        '
        'btnCancelar
        '
        Me.btnCancelar.Location = New System.Drawing.Point(250, 8)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(90, 28)
        Me.btnCancelar.TabIndex = 1
        Me.btnCancelar.Text = "Cancelar"
        '
        'AltaPlanContable
        '
        Me.AcceptButton = Me.btnAceptar
        Me.CancelButton = Me.btnCancelar
        Me.ClientSize = New System.Drawing.Size(484, 340)
        Me.Controls.Add(Me.frmEjercicios)
        Me.Controls.Add(Me.frmCuenta)
        Me.Controls.Add(Me.pnlBotones)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "AltaPlanContable"
        Me.Text = "Alta en Plan Contable"
        Me.frmCuenta.ResumeLayout(False)
        Me.frmEjercicios.ResumeLayout(False)
        Me.pnlBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents frmCuenta As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtEjercicio As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDescEjercicio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblCContable As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtCContable As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDescCContable As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDescCContable As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblIDDivisa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDDivisa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblDescDivisa As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents chkGrupo As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents lblNIFEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtNIFEmpresa As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents chkAnalitica As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents frmEjercicios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lstEjercicios As System.Windows.Forms.CheckedListBox
    Friend WithEvents pnlBotones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnCancelar As Cyrinex.Expertis.Engine.UI.Button
End Class
