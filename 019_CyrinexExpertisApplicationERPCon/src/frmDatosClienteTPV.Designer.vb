<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDatosClienteTPV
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDatosClienteTPV))
        Me.PnlDatosCliente = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FrmDatosClieComp = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.PnlPie = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.PnlDatosClie = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.lblEmail = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtEmail = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblDescCondPago = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblDescFormaPago = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblTelefono = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtPoblacion = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.txtFax = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.ULblDescFormaPago = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.txtDescPais = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.ulbDescCondicionPago = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.lblProvincia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtProvincia = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblFax = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtTelefono1 = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblCodPostal = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblDescPais = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtCodPostal = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblPoblacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.PnlNumPad = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnAceptarDatos = New Cyrinex.Expertis.Engine.UI.Button()
        Me.BtnClearE = New Cyrinex.Expertis.Engine.UI.Button()
        Me.BtnNum1 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.BtnNum9 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.BtnNum0 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.BtnNum8 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.BtnNum7 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.BtnNum3 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.BtnNum2 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.BtnNum6 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.BtnNum5 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.BtnClear = New Cyrinex.Expertis.Engine.UI.Button()
        Me.BtnNum4 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.PnlCab = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.lblCifCliente = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TxtTarjeta = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.txtDireccion = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.txtCifCliente = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblTarjeta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtRazonSocial = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblDireccion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblRazonSocial = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FrmOpcionesClie = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.FlowOpcionesCliente = New System.Windows.Forms.FlowLayoutPanel()
        Me.PnlDatosCliente.SuspendLayout()
        Me.FrmDatosClieComp.SuspendLayout()
        Me.PnlPie.SuspendLayout()
        Me.PnlDatosClie.SuspendLayout()
        Me.PnlNumPad.SuspendLayout()
        Me.PnlButtons.SuspendLayout()
        Me.PnlCab.SuspendLayout()
        Me.FrmOpcionesClie.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlDatosCliente
        '
        Me.PnlDatosCliente.Controls.Add(Me.FrmDatosClieComp)
        Me.PnlDatosCliente.Controls.Add(Me.FrmOpcionesClie)
        Me.PnlDatosCliente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlDatosCliente.Location = New System.Drawing.Point(0, 0)
        Me.PnlDatosCliente.Name = "PnlDatosCliente"
        Me.PnlDatosCliente.Size = New System.Drawing.Size(565, 493)
        Me.PnlDatosCliente.TabIndex = 0
        '
        'FrmDatosClieComp
        '
        Me.FrmDatosClieComp.Controls.Add(Me.PnlPie)
        Me.FrmDatosClieComp.Controls.Add(Me.PnlCab)
        Me.FrmDatosClieComp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmDatosClieComp.Location = New System.Drawing.Point(0, 106)
        Me.FrmDatosClieComp.Name = "FrmDatosClieComp"
        Me.FrmDatosClieComp.Size = New System.Drawing.Size(565, 387)
        Me.FrmDatosClieComp.TabIndex = 0
        Me.FrmDatosClieComp.TabStop = False
        Me.FrmDatosClieComp.Text = "Datos Cliente"
        '
        'PnlPie
        '
        Me.PnlPie.Controls.Add(Me.PnlDatosClie)
        Me.PnlPie.Controls.Add(Me.PnlNumPad)
        Me.PnlPie.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlPie.Location = New System.Drawing.Point(3, 108)
        Me.PnlPie.Name = "PnlPie"
        Me.PnlPie.Size = New System.Drawing.Size(559, 276)
        Me.PnlPie.TabIndex = 60
        '
        'PnlDatosClie
        '
        Me.PnlDatosClie.Controls.Add(Me.lblEmail)
        Me.PnlDatosClie.Controls.Add(Me.txtEmail)
        Me.PnlDatosClie.Controls.Add(Me.LblDescCondPago)
        Me.PnlDatosClie.Controls.Add(Me.LblDescFormaPago)
        Me.PnlDatosClie.Controls.Add(Me.lblTelefono)
        Me.PnlDatosClie.Controls.Add(Me.txtPoblacion)
        Me.PnlDatosClie.Controls.Add(Me.txtFax)
        Me.PnlDatosClie.Controls.Add(Me.ULblDescFormaPago)
        Me.PnlDatosClie.Controls.Add(Me.txtDescPais)
        Me.PnlDatosClie.Controls.Add(Me.ulbDescCondicionPago)
        Me.PnlDatosClie.Controls.Add(Me.lblProvincia)
        Me.PnlDatosClie.Controls.Add(Me.txtProvincia)
        Me.PnlDatosClie.Controls.Add(Me.lblFax)
        Me.PnlDatosClie.Controls.Add(Me.txtTelefono1)
        Me.PnlDatosClie.Controls.Add(Me.lblCodPostal)
        Me.PnlDatosClie.Controls.Add(Me.lblDescPais)
        Me.PnlDatosClie.Controls.Add(Me.txtCodPostal)
        Me.PnlDatosClie.Controls.Add(Me.lblPoblacion)
        Me.PnlDatosClie.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlDatosClie.Location = New System.Drawing.Point(0, 0)
        Me.PnlDatosClie.Name = "PnlDatosClie"
        Me.PnlDatosClie.Size = New System.Drawing.Size(366, 276)
        Me.PnlDatosClie.TabIndex = 5
        '
        'lblEmail
        '
        Me.lblEmail.Location = New System.Drawing.Point(3, 174)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(41, 13)
        Me.lblEmail.TabIndex = 48
        Me.lblEmail.Text = "e-Mail"
        '
        'txtEmail
        '
        Me.txtEmail.DisabledBackColor = System.Drawing.Color.White
        Me.txtEmail.Enabled = False
        Me.txtEmail.Location = New System.Drawing.Point(58, 170)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(302, 21)
        Me.txtEmail.TabIndex = 12
        '
        'LblDescCondPago
        '
        Me.LblDescCondPago.Location = New System.Drawing.Point(3, 237)
        Me.LblDescCondPago.Name = "LblDescCondPago"
        Me.LblDescCondPago.Size = New System.Drawing.Size(54, 13)
        Me.LblDescCondPago.TabIndex = 46
        Me.LblDescCondPago.Text = "Cond. P."
        '
        'LblDescFormaPago
        '
        Me.LblDescFormaPago.Location = New System.Drawing.Point(3, 203)
        Me.LblDescFormaPago.Name = "LblDescFormaPago"
        Me.LblDescFormaPago.Size = New System.Drawing.Size(24, 13)
        Me.LblDescFormaPago.TabIndex = 45
        Me.LblDescFormaPago.Text = "F.P."
        '
        'lblTelefono
        '
        Me.lblTelefono.Location = New System.Drawing.Point(3, 147)
        Me.lblTelefono.Name = "lblTelefono"
        Me.lblTelefono.Size = New System.Drawing.Size(55, 13)
        Me.lblTelefono.TabIndex = 14
        Me.lblTelefono.Text = "Teléfono"
        '
        'txtPoblacion
        '
        Me.txtPoblacion.DisabledBackColor = System.Drawing.Color.White
        Me.txtPoblacion.Enabled = False
        Me.txtPoblacion.Location = New System.Drawing.Point(58, 62)
        Me.txtPoblacion.Name = "txtPoblacion"
        Me.txtPoblacion.Size = New System.Drawing.Size(302, 21)
        Me.txtPoblacion.TabIndex = 8
        '
        'txtFax
        '
        Me.txtFax.DisabledBackColor = System.Drawing.Color.White
        Me.txtFax.Enabled = False
        Me.txtFax.Location = New System.Drawing.Point(58, 116)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(302, 21)
        Me.txtFax.TabIndex = 10
        '
        'ULblDescFormaPago
        '
        Me.ULblDescFormaPago.Location = New System.Drawing.Point(58, 198)
        Me.ULblDescFormaPago.Name = "ULblDescFormaPago"
        Me.ULblDescFormaPago.Size = New System.Drawing.Size(302, 23)
        Me.ULblDescFormaPago.TabIndex = 44
        '
        'txtDescPais
        '
        Me.txtDescPais.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescPais.Enabled = False
        Me.txtDescPais.Location = New System.Drawing.Point(58, 89)
        Me.txtDescPais.Name = "txtDescPais"
        Me.txtDescPais.Size = New System.Drawing.Size(302, 21)
        Me.txtDescPais.TabIndex = 9
        '
        'ulbDescCondicionPago
        '
        Me.ulbDescCondicionPago.Location = New System.Drawing.Point(58, 232)
        Me.ulbDescCondicionPago.Name = "ulbDescCondicionPago"
        Me.ulbDescCondicionPago.Size = New System.Drawing.Size(302, 23)
        Me.ulbDescCondicionPago.TabIndex = 1
        '
        'lblProvincia
        '
        Me.lblProvincia.Location = New System.Drawing.Point(3, 38)
        Me.lblProvincia.Name = "lblProvincia"
        Me.lblProvincia.Size = New System.Drawing.Size(36, 13)
        Me.lblProvincia.TabIndex = 12
        Me.lblProvincia.Text = "Prov."
        '
        'txtProvincia
        '
        Me.txtProvincia.DisabledBackColor = System.Drawing.Color.White
        Me.txtProvincia.Enabled = False
        Me.txtProvincia.Location = New System.Drawing.Point(58, 35)
        Me.txtProvincia.Name = "txtProvincia"
        Me.txtProvincia.Size = New System.Drawing.Size(302, 21)
        Me.txtProvincia.TabIndex = 7
        '
        'lblFax
        '
        Me.lblFax.Location = New System.Drawing.Point(3, 120)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(26, 13)
        Me.lblFax.TabIndex = 16
        Me.lblFax.Text = "Fax"
        '
        'txtTelefono1
        '
        Me.txtTelefono1.DisabledBackColor = System.Drawing.Color.White
        Me.txtTelefono1.Enabled = False
        Me.txtTelefono1.Location = New System.Drawing.Point(58, 143)
        Me.txtTelefono1.Name = "txtTelefono1"
        Me.txtTelefono1.Size = New System.Drawing.Size(302, 21)
        Me.txtTelefono1.TabIndex = 11
        '
        'lblCodPostal
        '
        Me.lblCodPostal.Location = New System.Drawing.Point(3, 12)
        Me.lblCodPostal.Name = "lblCodPostal"
        Me.lblCodPostal.Size = New System.Drawing.Size(25, 13)
        Me.lblCodPostal.TabIndex = 8
        Me.lblCodPostal.Text = "CP."
        '
        'lblDescPais
        '
        Me.lblDescPais.Location = New System.Drawing.Point(3, 93)
        Me.lblDescPais.Name = "lblDescPais"
        Me.lblDescPais.Size = New System.Drawing.Size(30, 13)
        Me.lblDescPais.TabIndex = 18
        Me.lblDescPais.Text = "País"
        '
        'txtCodPostal
        '
        Me.txtCodPostal.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodPostal.Enabled = False
        Me.txtCodPostal.Location = New System.Drawing.Point(58, 8)
        Me.txtCodPostal.Name = "txtCodPostal"
        Me.txtCodPostal.Size = New System.Drawing.Size(302, 21)
        Me.txtCodPostal.TabIndex = 6
        '
        'lblPoblacion
        '
        Me.lblPoblacion.Location = New System.Drawing.Point(3, 66)
        Me.lblPoblacion.Name = "lblPoblacion"
        Me.lblPoblacion.Size = New System.Drawing.Size(32, 13)
        Me.lblPoblacion.TabIndex = 10
        Me.lblPoblacion.Text = "Pob."
        '
        'PnlNumPad
        '
        Me.PnlNumPad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlNumPad.Controls.Add(Me.PnlButtons)
        Me.PnlNumPad.Controls.Add(Me.BtnAceptarDatos)
        Me.PnlNumPad.Controls.Add(Me.BtnClearE)
        Me.PnlNumPad.Controls.Add(Me.BtnNum1)
        Me.PnlNumPad.Controls.Add(Me.BtnNum9)
        Me.PnlNumPad.Controls.Add(Me.BtnNum0)
        Me.PnlNumPad.Controls.Add(Me.BtnNum8)
        Me.PnlNumPad.Controls.Add(Me.BtnNum7)
        Me.PnlNumPad.Controls.Add(Me.BtnNum3)
        Me.PnlNumPad.Controls.Add(Me.BtnNum2)
        Me.PnlNumPad.Controls.Add(Me.BtnNum6)
        Me.PnlNumPad.Controls.Add(Me.BtnNum5)
        Me.PnlNumPad.Controls.Add(Me.BtnClear)
        Me.PnlNumPad.Controls.Add(Me.BtnNum4)
        Me.PnlNumPad.Dock = System.Windows.Forms.DockStyle.Right
        Me.PnlNumPad.Location = New System.Drawing.Point(366, 0)
        Me.PnlNumPad.Name = "PnlNumPad"
        Me.PnlNumPad.Size = New System.Drawing.Size(193, 276)
        Me.PnlNumPad.TabIndex = 54
        '
        'PnlButtons
        '
        Me.PnlButtons.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 215)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(191, 59)
        Me.PnlButtons.TabIndex = 46
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Icon = CType(resources.GetObject("BtnAceptar.Icon"), System.Drawing.Icon)
        Me.BtnAceptar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
        Me.BtnAceptar.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Bottom
        Me.BtnAceptar.Location = New System.Drawing.Point(2, 3)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(91, 50)
        Me.BtnAceptar.TabIndex = 44
        Me.BtnAceptar.TabStop = False
        Me.BtnAceptar.Tag = "ACEPTAR"
        Me.BtnAceptar.Text = "Aceptar"
        Me.BtnAceptar.UseThemes = True
        Me.BtnAceptar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnCancelar
        '
        Me.BtnCancelar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
        Me.BtnCancelar.ImageIndex = 0
        Me.BtnCancelar.ImageList = Me.ImgLst
        Me.BtnCancelar.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Bottom
        Me.BtnCancelar.Location = New System.Drawing.Point(98, 3)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(88, 50)
        Me.BtnCancelar.TabIndex = 45
        Me.BtnCancelar.TabStop = False
        Me.BtnCancelar.Tag = ""
        Me.BtnCancelar.Text = "Cancelar"
        Me.BtnCancelar.UseThemes = True
        Me.BtnCancelar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'ImgLst
        '
        Me.ImgLst.ImageStream = CType(resources.GetObject("ImgLst.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgLst.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgLst.Images.SetKeyName(0, "delete2.ico")
        '
        'BtnAceptarDatos
        '
        Me.BtnAceptarDatos.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAceptarDatos.Icon = CType(resources.GetObject("BtnAceptarDatos.Icon"), System.Drawing.Icon)
        Me.BtnAceptarDatos.Location = New System.Drawing.Point(52, 161)
        Me.BtnAceptarDatos.Name = "BtnAceptarDatos"
        Me.BtnAceptarDatos.Size = New System.Drawing.Size(91, 50)
        Me.BtnAceptarDatos.TabIndex = 43
        Me.BtnAceptarDatos.TabStop = False
        Me.BtnAceptarDatos.Tag = "ACEPTAR"
        Me.BtnAceptarDatos.UseThemes = True
        Me.BtnAceptarDatos.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnClearE
        '
        Me.BtnClearE.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClearE.Location = New System.Drawing.Point(146, 58)
        Me.BtnClearE.Name = "BtnClearE"
        Me.BtnClearE.Size = New System.Drawing.Size(43, 50)
        Me.BtnClearE.TabIndex = 42
        Me.BtnClearE.TabStop = False
        Me.BtnClearE.Tag = "CE"
        Me.BtnClearE.Text = "CE"
        Me.BtnClearE.UseThemes = True
        Me.BtnClearE.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum1
        '
        Me.BtnNum1.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum1.Location = New System.Drawing.Point(4, 110)
        Me.BtnNum1.Name = "BtnNum1"
        Me.BtnNum1.Size = New System.Drawing.Size(43, 50)
        Me.BtnNum1.TabIndex = 31
        Me.BtnNum1.TabStop = False
        Me.BtnNum1.Tag = "1"
        Me.BtnNum1.Text = "1"
        Me.BtnNum1.UseThemes = True
        Me.BtnNum1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum9
        '
        Me.BtnNum9.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum9.Location = New System.Drawing.Point(100, 5)
        Me.BtnNum9.Name = "BtnNum9"
        Me.BtnNum9.Size = New System.Drawing.Size(43, 50)
        Me.BtnNum9.TabIndex = 39
        Me.BtnNum9.TabStop = False
        Me.BtnNum9.Tag = "9"
        Me.BtnNum9.Text = "9"
        Me.BtnNum9.UseThemes = True
        Me.BtnNum9.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum0
        '
        Me.BtnNum0.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum0.Location = New System.Drawing.Point(4, 161)
        Me.BtnNum0.Name = "BtnNum0"
        Me.BtnNum0.Size = New System.Drawing.Size(43, 50)
        Me.BtnNum0.TabIndex = 40
        Me.BtnNum0.TabStop = False
        Me.BtnNum0.Tag = "0"
        Me.BtnNum0.Text = "0"
        Me.BtnNum0.UseThemes = True
        Me.BtnNum0.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum8
        '
        Me.BtnNum8.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum8.Location = New System.Drawing.Point(52, 5)
        Me.BtnNum8.Name = "BtnNum8"
        Me.BtnNum8.Size = New System.Drawing.Size(43, 50)
        Me.BtnNum8.TabIndex = 38
        Me.BtnNum8.TabStop = False
        Me.BtnNum8.Tag = "8"
        Me.BtnNum8.Text = "8"
        Me.BtnNum8.UseThemes = True
        Me.BtnNum8.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum7
        '
        Me.BtnNum7.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum7.Location = New System.Drawing.Point(4, 5)
        Me.BtnNum7.Name = "BtnNum7"
        Me.BtnNum7.Size = New System.Drawing.Size(43, 50)
        Me.BtnNum7.TabIndex = 37
        Me.BtnNum7.TabStop = False
        Me.BtnNum7.Tag = "7"
        Me.BtnNum7.Text = "7"
        Me.BtnNum7.UseThemes = True
        Me.BtnNum7.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum3
        '
        Me.BtnNum3.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum3.Location = New System.Drawing.Point(100, 110)
        Me.BtnNum3.Name = "BtnNum3"
        Me.BtnNum3.Size = New System.Drawing.Size(43, 50)
        Me.BtnNum3.TabIndex = 33
        Me.BtnNum3.TabStop = False
        Me.BtnNum3.Tag = "3"
        Me.BtnNum3.Text = "3"
        Me.BtnNum3.UseThemes = True
        Me.BtnNum3.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum2
        '
        Me.BtnNum2.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum2.Location = New System.Drawing.Point(52, 110)
        Me.BtnNum2.Name = "BtnNum2"
        Me.BtnNum2.Size = New System.Drawing.Size(43, 50)
        Me.BtnNum2.TabIndex = 32
        Me.BtnNum2.TabStop = False
        Me.BtnNum2.Tag = "2"
        Me.BtnNum2.Text = "2"
        Me.BtnNum2.UseThemes = True
        Me.BtnNum2.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum6
        '
        Me.BtnNum6.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum6.Location = New System.Drawing.Point(100, 58)
        Me.BtnNum6.Name = "BtnNum6"
        Me.BtnNum6.Size = New System.Drawing.Size(43, 50)
        Me.BtnNum6.TabIndex = 36
        Me.BtnNum6.TabStop = False
        Me.BtnNum6.Tag = "6"
        Me.BtnNum6.Text = "6"
        Me.BtnNum6.UseThemes = True
        Me.BtnNum6.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum5
        '
        Me.BtnNum5.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum5.Location = New System.Drawing.Point(52, 58)
        Me.BtnNum5.Name = "BtnNum5"
        Me.BtnNum5.Size = New System.Drawing.Size(43, 50)
        Me.BtnNum5.TabIndex = 35
        Me.BtnNum5.TabStop = False
        Me.BtnNum5.Tag = "5"
        Me.BtnNum5.Text = "5"
        Me.BtnNum5.UseThemes = True
        Me.BtnNum5.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnClear
        '
        Me.BtnClear.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClear.Location = New System.Drawing.Point(146, 5)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(43, 50)
        Me.BtnClear.TabIndex = 41
        Me.BtnClear.TabStop = False
        Me.BtnClear.Tag = "C"
        Me.BtnClear.Text = "C"
        Me.BtnClear.UseThemes = True
        Me.BtnClear.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum4
        '
        Me.BtnNum4.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum4.Location = New System.Drawing.Point(4, 58)
        Me.BtnNum4.Name = "BtnNum4"
        Me.BtnNum4.Size = New System.Drawing.Size(43, 50)
        Me.BtnNum4.TabIndex = 34
        Me.BtnNum4.TabStop = False
        Me.BtnNum4.Tag = "4"
        Me.BtnNum4.Text = "4"
        Me.BtnNum4.UseThemes = True
        Me.BtnNum4.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'PnlCab
        '
        Me.PnlCab.Controls.Add(Me.lblCifCliente)
        Me.PnlCab.Controls.Add(Me.TxtTarjeta)
        Me.PnlCab.Controls.Add(Me.txtDireccion)
        Me.PnlCab.Controls.Add(Me.txtCifCliente)
        Me.PnlCab.Controls.Add(Me.LblTarjeta)
        Me.PnlCab.Controls.Add(Me.txtRazonSocial)
        Me.PnlCab.Controls.Add(Me.lblDireccion)
        Me.PnlCab.Controls.Add(Me.lblRazonSocial)
        Me.PnlCab.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlCab.Location = New System.Drawing.Point(3, 17)
        Me.PnlCab.Name = "PnlCab"
        Me.PnlCab.Size = New System.Drawing.Size(559, 91)
        Me.PnlCab.TabIndex = 0
        '
        'lblCifCliente
        '
        Me.lblCifCliente.Location = New System.Drawing.Point(3, 11)
        Me.lblCifCliente.Name = "lblCifCliente"
        Me.lblCifCliente.Size = New System.Drawing.Size(37, 13)
        Me.lblCifCliente.TabIndex = 0
        Me.lblCifCliente.Text = "C.I.F."
        '
        'TxtTarjeta
        '
        Me.TxtTarjeta.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTarjeta.Location = New System.Drawing.Point(334, 7)
        Me.TxtTarjeta.Name = "TxtTarjeta"
        Me.TxtTarjeta.Size = New System.Drawing.Size(220, 21)
        Me.TxtTarjeta.TabIndex = 2
        '
        'txtDireccion
        '
        Me.txtDireccion.DisabledBackColor = System.Drawing.Color.White
        Me.txtDireccion.Enabled = False
        Me.txtDireccion.Location = New System.Drawing.Point(58, 61)
        Me.txtDireccion.Name = "txtDireccion"
        Me.txtDireccion.Size = New System.Drawing.Size(496, 21)
        Me.txtDireccion.TabIndex = 4
        '
        'txtCifCliente
        '
        Me.txtCifCliente.DisabledBackColor = System.Drawing.Color.White
        Me.txtCifCliente.Location = New System.Drawing.Point(58, 7)
        Me.txtCifCliente.Name = "txtCifCliente"
        Me.txtCifCliente.Size = New System.Drawing.Size(216, 21)
        Me.txtCifCliente.TabIndex = 1
        '
        'LblTarjeta
        '
        Me.LblTarjeta.Location = New System.Drawing.Point(280, 11)
        Me.LblTarjeta.Name = "LblTarjeta"
        Me.LblTarjeta.Size = New System.Drawing.Size(47, 13)
        Me.LblTarjeta.TabIndex = 55
        Me.LblTarjeta.Text = "Tarjeta"
        '
        'txtRazonSocial
        '
        Me.txtRazonSocial.DisabledBackColor = System.Drawing.Color.White
        Me.txtRazonSocial.Enabled = False
        Me.txtRazonSocial.Location = New System.Drawing.Point(58, 35)
        Me.txtRazonSocial.Name = "txtRazonSocial"
        Me.txtRazonSocial.Size = New System.Drawing.Size(496, 21)
        Me.txtRazonSocial.TabIndex = 3
        '
        'lblDireccion
        '
        Me.lblDireccion.Location = New System.Drawing.Point(3, 65)
        Me.lblDireccion.Name = "lblDireccion"
        Me.lblDireccion.Size = New System.Drawing.Size(60, 13)
        Me.lblDireccion.TabIndex = 6
        Me.lblDireccion.Text = "Dirección"
        '
        'lblRazonSocial
        '
        Me.lblRazonSocial.Location = New System.Drawing.Point(3, 39)
        Me.lblRazonSocial.Name = "lblRazonSocial"
        Me.lblRazonSocial.Size = New System.Drawing.Size(58, 13)
        Me.lblRazonSocial.TabIndex = 2
        Me.lblRazonSocial.Text = "Razón S."
        '
        'FrmOpcionesClie
        '
        Me.FrmOpcionesClie.Controls.Add(Me.FlowOpcionesCliente)
        Me.FrmOpcionesClie.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmOpcionesClie.Location = New System.Drawing.Point(0, 0)
        Me.FrmOpcionesClie.Name = "FrmOpcionesClie"
        Me.FrmOpcionesClie.Size = New System.Drawing.Size(565, 106)
        Me.FrmOpcionesClie.TabIndex = 62
        Me.FrmOpcionesClie.TabStop = False
        Me.FrmOpcionesClie.Text = "Opciones"
        '
        'FlowOpcionesCliente
        '
        Me.FlowOpcionesCliente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowOpcionesCliente.Location = New System.Drawing.Point(3, 17)
        Me.FlowOpcionesCliente.Name = "FlowOpcionesCliente"
        Me.FlowOpcionesCliente.Size = New System.Drawing.Size(559, 86)
        Me.FlowOpcionesCliente.TabIndex = 61
        '
        'frmDatosClienteTPV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(565, 493)
        Me.ControlBox = False
        Me.Controls.Add(Me.PnlDatosCliente)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDatosClienteTPV"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DATOS CLIENTE"
        Me.PnlDatosCliente.ResumeLayout(False)
        Me.FrmDatosClieComp.ResumeLayout(False)
        Me.PnlPie.ResumeLayout(False)
        Me.PnlDatosClie.ResumeLayout(False)
        Me.PnlDatosClie.PerformLayout()
        Me.PnlNumPad.ResumeLayout(False)
        Me.PnlButtons.ResumeLayout(False)
        Me.PnlCab.ResumeLayout(False)
        Me.PnlCab.PerformLayout()
        Me.FrmOpcionesClie.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents PnlDatosCliente As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents ImgLst As System.Windows.Forms.ImageList
    Public WithEvents FrmOpcionesClie As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FrmDatosClieComp As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblCifCliente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtRazonSocial As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtCifCliente As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblDescPais As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFax As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblRazonSocial As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtDescPais As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtFax As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblTelefono As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtPoblacion As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtDireccion As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblProvincia As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblDireccion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtTelefono1 As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtCodPostal As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblPoblacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblCodPostal As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtProvincia As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents ULblDescFormaPago As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulbDescCondicionPago As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents FlowOpcionesCliente As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents BtnAceptarDatos As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnClearE As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum1 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum9 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum0 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum8 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum7 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum3 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum2 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum6 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum5 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnClear As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum4 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents LblTarjeta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents PnlPie As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents LblDescCondPago As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblDescFormaPago As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents PnlNumPad As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents PnlDatosClie As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents PnlCab As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents TxtTarjeta As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblEmail As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtEmail As Cyrinex.Expertis.Engine.UI.TextBox
End Class
