Imports Cyrinex.Expertis.Engine.UI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegisterPreferences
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
        Dim SearchLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRegisterPreferences))
        Dim cmbTipoEnvioCorreoLayout_Save As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmDatosEmail = New Cyrinex.Expertis.Engine.UI.Frame
        Me.frmCuerpo = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtCuerpo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.frmAsunto = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtAsunto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FrmDireccionEmail = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtCorreoOrigen = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FrmCertificate = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ULblDescCertificado = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.BtnCertificado = New Cyrinex.Expertis.Engine.UI.Button
        Me.TbcPreferencias = New Cyrinex.Expertis.Engine.UI.Tab
        Me.UITbCorreo = New Janus.Windows.UI.Tab.UITabPage
        Me.FrmEnvioReenvio = New Cyrinex.Expertis.Engine.UI.Frame
        Me.CmbTipoReenvioAviso = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblTipoReenvioAviso = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbDiasReenvioAviso = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblDiasReenvioAviso = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbTipoEnvioCorreo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblTipoEnvioCorreo = New Cyrinex.Expertis.Engine.UI.Label
        Me.ChkConGarantiasVideo = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.UITbCuentaCorreo = New Janus.Windows.UI.Tab.UITabPage
        Me.FrmDatosCuenta = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtServerCorreo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblServerCorreo = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbPortCorreo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblPortCorreo = New Cyrinex.Expertis.Engine.UI.Label
        Me.ChkUseSSLCorreo = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.TxtPasswordCorreo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblPasswordCorreo = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtUserCorreo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblUserCorreo = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlButtons.suspendlayout()
        Me.FrmDatosEmail.SuspendLayout()
        Me.frmCuerpo.SuspendLayout()
        Me.frmAsunto.SuspendLayout()
        Me.FrmDireccionEmail.SuspendLayout()
        Me.FrmCertificate.SuspendLayout()
        CType(Me.TbcPreferencias, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TbcPreferencias.SuspendLayout()
        Me.UITbCorreo.SuspendLayout()
        Me.FrmEnvioReenvio.SuspendLayout()
        CType(Me.CmbTipoReenvioAviso, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbTipoEnvioCorreo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UITbCuentaCorreo.SuspendLayout()
        Me.FrmDatosCuenta.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 562)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(537, 44)
        Me.PnlButtons.TabIndex = 11
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(271, 8)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(91, 29)
        Me.BtnCancelar.TabIndex = 13
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(174, 8)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(91, 29)
        Me.BtnAceptar.TabIndex = 12
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'FrmDatosEmail
        '
        Me.FrmDatosEmail.Controls.Add(Me.frmCuerpo)
        Me.FrmDatosEmail.Controls.Add(Me.frmAsunto)
        Me.FrmDatosEmail.Controls.Add(Me.FrmDireccionEmail)
        Me.FrmDatosEmail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmDatosEmail.Location = New System.Drawing.Point(0, 0)
        Me.FrmDatosEmail.Name = "FrmDatosEmail"
        Me.FrmDatosEmail.Size = New System.Drawing.Size(535, 371)
        Me.FrmDatosEmail.TabIndex = 0
        Me.FrmDatosEmail.TabStop = False
        Me.FrmDatosEmail.Text = "Datos para Preferencias de Protocolo PDF_EMAIL"
        '
        'frmCuerpo
        '
        Me.frmCuerpo.Controls.Add(Me.TxtCuerpo)
        Me.frmCuerpo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmCuerpo.Location = New System.Drawing.Point(3, 124)
        Me.frmCuerpo.Name = "frmCuerpo"
        Me.frmCuerpo.Size = New System.Drawing.Size(529, 244)
        Me.frmCuerpo.TabIndex = 3
        Me.frmCuerpo.TabStop = False
        Me.frmCuerpo.Text = "Cuerpo Correo Electrónico por Defecto"
        '
        'TxtCuerpo
        '
        Me.TxtCuerpo.AcceptsReturn = True
        Me.TxtCuerpo.AcceptsTab = True
        Me.TxtCuerpo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCuerpo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtCuerpo.Location = New System.Drawing.Point(3, 17)
        Me.TxtCuerpo.Multiline = True
        Me.TxtCuerpo.Name = "TxtCuerpo"
        Me.TxtCuerpo.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TxtCuerpo.Size = New System.Drawing.Size(523, 224)
        Me.TxtCuerpo.TabIndex = 3
        '
        'frmAsunto
        '
        Me.frmAsunto.Controls.Add(Me.TxtAsunto)
        Me.frmAsunto.Dock = System.Windows.Forms.DockStyle.Top
        Me.frmAsunto.Location = New System.Drawing.Point(3, 66)
        Me.frmAsunto.Name = "frmAsunto"
        Me.frmAsunto.Size = New System.Drawing.Size(529, 58)
        Me.frmAsunto.TabIndex = 2
        Me.frmAsunto.TabStop = False
        Me.frmAsunto.Text = "Asunto Correo Electrónico por Defecto"
        '
        'TxtAsunto
        '
        Me.TxtAsunto.DisabledBackColor = System.Drawing.Color.White
        Me.TxtAsunto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtAsunto.Location = New System.Drawing.Point(3, 17)
        Me.TxtAsunto.Multiline = True
        Me.TxtAsunto.Name = "TxtAsunto"
        Me.TxtAsunto.Size = New System.Drawing.Size(523, 38)
        Me.TxtAsunto.TabIndex = 2
        '
        'FrmDireccionEmail
        '
        Me.FrmDireccionEmail.Controls.Add(Me.TxtCorreoOrigen)
        Me.FrmDireccionEmail.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmDireccionEmail.Location = New System.Drawing.Point(3, 17)
        Me.FrmDireccionEmail.Name = "FrmDireccionEmail"
        Me.FrmDireccionEmail.Size = New System.Drawing.Size(529, 49)
        Me.FrmDireccionEmail.TabIndex = 1
        Me.FrmDireccionEmail.TabStop = False
        Me.FrmDireccionEmail.Text = "Dirección Correo Electrónico de Origen por Defecto"
        '
        'TxtCorreoOrigen
        '
        Me.TxtCorreoOrigen.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCorreoOrigen.Location = New System.Drawing.Point(6, 20)
        Me.TxtCorreoOrigen.Name = "TxtCorreoOrigen"
        Me.TxtCorreoOrigen.Size = New System.Drawing.Size(534, 21)
        Me.TxtCorreoOrigen.TabIndex = 1
        '
        'FrmCertificate
        '
        Me.FrmCertificate.Controls.Add(Me.ULblDescCertificado)
        Me.FrmCertificate.Controls.Add(Me.BtnCertificado)
        Me.FrmCertificate.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrmCertificate.Location = New System.Drawing.Point(0, 463)
        Me.FrmCertificate.Name = "FrmCertificate"
        Me.FrmCertificate.Size = New System.Drawing.Size(535, 77)
        Me.FrmCertificate.TabIndex = 9
        Me.FrmCertificate.TabStop = False
        Me.FrmCertificate.Text = "Certificado para Registrar en Plataforma"
        '
        'ULblDescCertificado
        '
        Me.ULblDescCertificado.Location = New System.Drawing.Point(3, 47)
        Me.ULblDescCertificado.Name = "ULblDescCertificado"
        Me.ULblDescCertificado.Size = New System.Drawing.Size(544, 23)
        Me.ULblDescCertificado.TabIndex = 9
        '
        'BtnCertificado
        '
        Me.BtnCertificado.Location = New System.Drawing.Point(110, 20)
        Me.BtnCertificado.Name = "BtnCertificado"
        Me.BtnCertificado.Size = New System.Drawing.Size(315, 24)
        Me.BtnCertificado.TabIndex = 10
        Me.BtnCertificado.Text = "Seleccionar Certificado"
        '
        'TbcPreferencias
        '
        Me.TbcPreferencias.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TbcPreferencias.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbcPreferencias.Location = New System.Drawing.Point(0, 0)
        Me.TbcPreferencias.Name = "TbcPreferencias"
        Me.TbcPreferencias.Size = New System.Drawing.Size(537, 562)
        Me.TbcPreferencias.TabIndex = 10
        Me.TbcPreferencias.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UITbCorreo, Me.UITbCuentaCorreo})
        Me.TbcPreferencias.UseThemes = True
        '
        'UITbCorreo
        '
        Me.UITbCorreo.Controls.Add(Me.FrmDatosEmail)
        Me.UITbCorreo.Controls.Add(Me.FrmEnvioReenvio)
        Me.UITbCorreo.Controls.Add(Me.FrmCertificate)
        Me.UITbCorreo.Key = "TabCorreo"
        Me.UITbCorreo.Location = New System.Drawing.Point(1, 21)
        Me.UITbCorreo.Name = "UITbCorreo"
        Me.UITbCorreo.Size = New System.Drawing.Size(535, 540)
        Me.UITbCorreo.TabStop = True
        Me.UITbCorreo.Text = "Opciones Correo"
        '
        'FrmEnvioReenvio
        '
        Me.FrmEnvioReenvio.Controls.Add(Me.CmbTipoReenvioAviso)
        Me.FrmEnvioReenvio.Controls.Add(Me.LblTipoReenvioAviso)
        Me.FrmEnvioReenvio.Controls.Add(Me.NtbDiasReenvioAviso)
        Me.FrmEnvioReenvio.Controls.Add(Me.LblDiasReenvioAviso)
        Me.FrmEnvioReenvio.Controls.Add(Me.CmbTipoEnvioCorreo)
        Me.FrmEnvioReenvio.Controls.Add(Me.LblTipoEnvioCorreo)
        Me.FrmEnvioReenvio.Controls.Add(Me.ChkConGarantiasVideo)
        Me.FrmEnvioReenvio.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrmEnvioReenvio.Location = New System.Drawing.Point(0, 371)
        Me.FrmEnvioReenvio.Name = "FrmEnvioReenvio"
        Me.FrmEnvioReenvio.Size = New System.Drawing.Size(535, 92)
        Me.FrmEnvioReenvio.TabIndex = 4
        Me.FrmEnvioReenvio.TabStop = False
        Me.FrmEnvioReenvio.Text = "Opciones de Envío y Reenvío"
        '
        'CmbTipoReenvioAviso
        '
        Me.CmbTipoReenvioAviso.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        SearchLayout3.LayoutString = resources.GetString("CmbTipoReenvioAviso_DesignTimeLayout.LayoutString")
        Me.CmbTipoReenvioAviso.DesignTimeLayout = SearchLayout3
        Me.CmbTipoReenvioAviso.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTipoReenvioAviso.DisplayMember = "DescTipo"
        Me.CmbTipoReenvioAviso.Location = New System.Drawing.Point(397, 23)
        Me.CmbTipoReenvioAviso.Name = "CmbTipoReenvioAviso"
        Me.CmbTipoReenvioAviso.SelectedIndex = -1
        Me.CmbTipoReenvioAviso.SelectedItem = Nothing
        Me.CmbTipoReenvioAviso.Size = New System.Drawing.Size(133, 21)
        Me.CmbTipoReenvioAviso.TabIndex = 7
        Me.CmbTipoReenvioAviso.ValueMember = "EnumValue"
        '
        'LblTipoReenvioAviso
        '
        Me.LblTipoReenvioAviso.Location = New System.Drawing.Point(275, 27)
        Me.LblTipoReenvioAviso.Name = "LblTipoReenvioAviso"
        Me.LblTipoReenvioAviso.Size = New System.Drawing.Size(116, 13)
        Me.LblTipoReenvioAviso.TabIndex = 5
        Me.LblTipoReenvioAviso.Text = "Tipo Reenvío Aviso"
        '
        'NtbDiasReenvioAviso
        '
        Me.NtbDiasReenvioAviso.DecimalDigits = 0
        Me.NtbDiasReenvioAviso.DisabledBackColor = System.Drawing.Color.White
        Me.NtbDiasReenvioAviso.Location = New System.Drawing.Point(397, 52)
        Me.NtbDiasReenvioAviso.Name = "NtbDiasReenvioAviso"
        Me.NtbDiasReenvioAviso.Size = New System.Drawing.Size(133, 21)
        Me.NtbDiasReenvioAviso.TabIndex = 8
        Me.NtbDiasReenvioAviso.ValueType = Janus.Windows.GridEX.NumericEditValueType.[Integer]
        '
        'LblDiasReenvioAviso
        '
        Me.LblDiasReenvioAviso.Location = New System.Drawing.Point(275, 56)
        Me.LblDiasReenvioAviso.Name = "LblDiasReenvioAviso"
        Me.LblDiasReenvioAviso.Size = New System.Drawing.Size(117, 13)
        Me.LblDiasReenvioAviso.TabIndex = 3
        Me.LblDiasReenvioAviso.Text = "Días Reenvío Aviso"
        '
        'CmbTipoEnvioCorreo
        '
        Me.CmbTipoEnvioCorreo.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cmbTipoEnvioCorreoLayout_Save.LayoutString = resources.GetString("CmbTipoEnvioCorreo_DesignTimeLayout.LayoutString")
        Me.CmbTipoEnvioCorreo.DesignTimeLayout = cmbTipoEnvioCorreoLayout_Save
        Me.CmbTipoEnvioCorreo.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTipoEnvioCorreo.DisplayMember = "Text"
        Me.CmbTipoEnvioCorreo.Location = New System.Drawing.Point(123, 23)
        Me.CmbTipoEnvioCorreo.Name = "CmbTipoEnvioCorreo"
        Me.CmbTipoEnvioCorreo.SelectedIndex = -1
        Me.CmbTipoEnvioCorreo.SelectedItem = Nothing
        Me.CmbTipoEnvioCorreo.Size = New System.Drawing.Size(131, 21)
        Me.CmbTipoEnvioCorreo.TabIndex = 5
        Me.CmbTipoEnvioCorreo.ValueMember = "Value"
        '
        'LblTipoEnvioCorreo
        '
        Me.LblTipoEnvioCorreo.Location = New System.Drawing.Point(3, 27)
        Me.LblTipoEnvioCorreo.Name = "LblTipoEnvioCorreo"
        Me.LblTipoEnvioCorreo.Size = New System.Drawing.Size(110, 13)
        Me.LblTipoEnvioCorreo.TabIndex = 1
        Me.LblTipoEnvioCorreo.Text = "Tipo Envío Correo"
        '
        'ChkConGarantiasVideo
        '
        Me.ChkConGarantiasVideo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkConGarantiasVideo.Location = New System.Drawing.Point(6, 50)
        Me.ChkConGarantiasVideo.Name = "ChkConGarantiasVideo"
        Me.ChkConGarantiasVideo.Size = New System.Drawing.Size(248, 23)
        Me.ChkConGarantiasVideo.TabIndex = 6
        Me.ChkConGarantiasVideo.Text = "Adjuntar doc. Garantías  y Vídeo"
        '
        'UITbCuentaCorreo
        '
        Me.UITbCuentaCorreo.Controls.Add(Me.FrmDatosCuenta)
        Me.UITbCuentaCorreo.Key = "TabCuentaCorreo"
        Me.UITbCuentaCorreo.Location = New System.Drawing.Point(1, 21)
        Me.UITbCuentaCorreo.Name = "UITbCuentaCorreo"
        Me.UITbCuentaCorreo.Size = New System.Drawing.Size(535, 540)
        Me.UITbCuentaCorreo.TabStop = True
        Me.UITbCuentaCorreo.Text = "Datos Cuenta Correo"
        '
        'FrmDatosCuenta
        '
        Me.FrmDatosCuenta.Controls.Add(Me.TxtServerCorreo)
        Me.FrmDatosCuenta.Controls.Add(Me.LblServerCorreo)
        Me.FrmDatosCuenta.Controls.Add(Me.NtbPortCorreo)
        Me.FrmDatosCuenta.Controls.Add(Me.LblPortCorreo)
        Me.FrmDatosCuenta.Controls.Add(Me.ChkUseSSLCorreo)
        Me.FrmDatosCuenta.Controls.Add(Me.TxtPasswordCorreo)
        Me.FrmDatosCuenta.Controls.Add(Me.LblPasswordCorreo)
        Me.FrmDatosCuenta.Controls.Add(Me.TxtUserCorreo)
        Me.FrmDatosCuenta.Controls.Add(Me.LblUserCorreo)
        Me.FrmDatosCuenta.Location = New System.Drawing.Point(119, 184)
        Me.FrmDatosCuenta.Name = "FrmDatosCuenta"
        Me.FrmDatosCuenta.Size = New System.Drawing.Size(296, 173)
        Me.FrmDatosCuenta.TabIndex = 0
        Me.FrmDatosCuenta.TabStop = False
        Me.FrmDatosCuenta.Text = "Datos Cuenta Envío Correo"
        '
        'TxtServerCorreo
        '
        Me.TxtServerCorreo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtServerCorreo.Location = New System.Drawing.Point(128, 140)
        Me.TxtServerCorreo.Name = "TxtServerCorreo"
        Me.TxtServerCorreo.Size = New System.Drawing.Size(162, 21)
        Me.TxtServerCorreo.TabIndex = 5
        '
        'LblServerCorreo
        '
        Me.LblServerCorreo.Location = New System.Drawing.Point(6, 144)
        Me.LblServerCorreo.Name = "LblServerCorreo"
        Me.LblServerCorreo.Size = New System.Drawing.Size(56, 13)
        Me.LblServerCorreo.TabIndex = 7
        Me.LblServerCorreo.Text = "Servidor"
        '
        'NtbPortCorreo
        '
        Me.NtbPortCorreo.DecimalDigits = 0
        Me.NtbPortCorreo.DisabledBackColor = System.Drawing.Color.White
        Me.NtbPortCorreo.Location = New System.Drawing.Point(128, 84)
        Me.NtbPortCorreo.Name = "NtbPortCorreo"
        Me.NtbPortCorreo.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.DBNull
        Me.NtbPortCorreo.Size = New System.Drawing.Size(44, 21)
        Me.NtbPortCorreo.TabIndex = 3
        Me.NtbPortCorreo.ValueType = Janus.Windows.GridEX.NumericEditValueType.[Integer]
        '
        'LblPortCorreo
        '
        Me.LblPortCorreo.Location = New System.Drawing.Point(6, 88)
        Me.LblPortCorreo.Name = "LblPortCorreo"
        Me.LblPortCorreo.Size = New System.Drawing.Size(44, 13)
        Me.LblPortCorreo.TabIndex = 5
        Me.LblPortCorreo.Text = "Puerto"
        '
        'ChkUseSSLCorreo
        '
        Me.ChkUseSSLCorreo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkUseSSLCorreo.Location = New System.Drawing.Point(9, 111)
        Me.ChkUseSSLCorreo.Name = "ChkUseSSLCorreo"
        Me.ChkUseSSLCorreo.Size = New System.Drawing.Size(134, 23)
        Me.ChkUseSSLCorreo.TabIndex = 4
        Me.ChkUseSSLCorreo.Text = "Conexión SSL"
        '
        'TxtPasswordCorreo
        '
        Me.TxtPasswordCorreo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtPasswordCorreo.Location = New System.Drawing.Point(128, 52)
        Me.TxtPasswordCorreo.Name = "TxtPasswordCorreo"
        Me.TxtPasswordCorreo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtPasswordCorreo.Size = New System.Drawing.Size(162, 21)
        Me.TxtPasswordCorreo.TabIndex = 2
        '
        'LblPasswordCorreo
        '
        Me.LblPasswordCorreo.Location = New System.Drawing.Point(6, 56)
        Me.LblPasswordCorreo.Name = "LblPasswordCorreo"
        Me.LblPasswordCorreo.Size = New System.Drawing.Size(117, 13)
        Me.LblPasswordCorreo.TabIndex = 2
        Me.LblPasswordCorreo.Text = "Contraseña Correo"
        '
        'TxtUserCorreo
        '
        Me.TxtUserCorreo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtUserCorreo.Location = New System.Drawing.Point(128, 25)
        Me.TxtUserCorreo.Name = "TxtUserCorreo"
        Me.TxtUserCorreo.Size = New System.Drawing.Size(162, 21)
        Me.TxtUserCorreo.TabIndex = 1
        '
        'LblUserCorreo
        '
        Me.LblUserCorreo.Location = New System.Drawing.Point(6, 29)
        Me.LblUserCorreo.Name = "LblUserCorreo"
        Me.LblUserCorreo.Size = New System.Drawing.Size(94, 13)
        Me.LblUserCorreo.TabIndex = 0
        Me.LblUserCorreo.Text = "Usuario Correo"
        '
        'frmRegisterPreferences
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(537, 606)
        Me.Controls.Add(Me.TbcPreferencias)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRegisterPreferences"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registrar Preferencias en GAIA"
        Me.PnlButtons.ResumeLayout(False)
        Me.FrmDatosEmail.ResumeLayout(False)
        Me.frmCuerpo.ResumeLayout(False)
        Me.frmCuerpo.PerformLayout()
        Me.frmAsunto.ResumeLayout(False)
        Me.frmAsunto.PerformLayout()
        Me.FrmDireccionEmail.ResumeLayout(False)
        Me.FrmDireccionEmail.PerformLayout()
        Me.FrmCertificate.ResumeLayout(False)
        CType(Me.TbcPreferencias, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TbcPreferencias.ResumeLayout(False)
        Me.UITbCorreo.ResumeLayout(False)
        Me.FrmEnvioReenvio.ResumeLayout(False)
        Me.FrmEnvioReenvio.PerformLayout()
        CType(Me.CmbTipoReenvioAviso, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbTipoEnvioCorreo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UITbCuentaCorreo.ResumeLayout(False)
        Me.FrmDatosCuenta.ResumeLayout(False)
        Me.FrmDatosCuenta.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmDatosEmail As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmCertificate As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents BtnCertificado As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ULblDescCertificado As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents frmCuerpo As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents frmAsunto As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents TxtAsunto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FrmDireccionEmail As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents TxtCorreoOrigen As Cyrinex.Expertis.Engine.UI.TextBox
    Private WithEvents TxtCuerpo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents TbcPreferencias As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents UITbCuentaCorreo As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UITbCorreo As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents FrmEnvioReenvio As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ChkConGarantiasVideo As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents CmbTipoReenvioAviso As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblTipoReenvioAviso As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbDiasReenvioAviso As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblDiasReenvioAviso As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbTipoEnvioCorreo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblTipoEnvioCorreo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FrmDatosCuenta As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents TxtServerCorreo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblServerCorreo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbPortCorreo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblPortCorreo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ChkUseSSLCorreo As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents TxtPasswordCorreo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblPasswordCorreo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtUserCorreo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblUserCorreo As Cyrinex.Expertis.Engine.UI.Label

End Class
