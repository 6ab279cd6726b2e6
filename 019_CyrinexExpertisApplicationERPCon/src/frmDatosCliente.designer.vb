Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDatosCliente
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

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDatosCliente))
        Me.PnlDatosCliente = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FrmDatosClieComp = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FrmDireccion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblCifCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtRazonSocial = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtCifCliente = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDescPais = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDDireccion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFax = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblRazonSocial = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDescPais = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtFax = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTelefono = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDDireccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPoblacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDireccion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblProvincia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDireccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTelefono1 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtCodPostal = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblPoblacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCodPostal = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtProvincia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.frmCondiciones = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ULblDescFormaPago = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDFormaPago = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDCondicionPago = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulbDescCondicionPago = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblFormaPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDCondicionPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmDatosClie = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblTarjeta = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.ChkTarifaPVP = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.AdvIDTarjetaFidelizacion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvIDCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvIDTarifa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblTarifa = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmOpcionesClie = New Cyrinex.Expertis.Engine.UI.Frame
        Me.btnDireccionFactura = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImgList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnGenerarFactura = New Cyrinex.Expertis.Engine.UI.Button
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.PnlDatosCliente.SuspendLayout()
        Me.FrmDatosClieComp.SuspendLayout()
        Me.FrmDireccion.SuspendLayout()
        Me.frmCondiciones.SuspendLayout()
        Me.FrmDatosClie.SuspendLayout()
        Me.FrmOpcionesClie.SuspendLayout()
        Me.PnlButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlDatosCliente
        '
        Me.PnlDatosCliente.Controls.Add(Me.FrmDatosClieComp)
        Me.PnlDatosCliente.Controls.Add(Me.FrmOpcionesClie)
        Me.PnlDatosCliente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlDatosCliente.Location = New System.Drawing.Point(0, 0)
        Me.PnlDatosCliente.Name = "PnlDatosCliente"
        Me.PnlDatosCliente.Size = New System.Drawing.Size(670, 510)
        Me.PnlDatosCliente.TabIndex = 0
        '
        'FrmDatosClieComp
        '
        Me.FrmDatosClieComp.Controls.Add(Me.FrmDireccion)
        Me.FrmDatosClieComp.Controls.Add(Me.frmCondiciones)
        Me.FrmDatosClieComp.Controls.Add(Me.FrmDatosClie)
        Me.FrmDatosClieComp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmDatosClieComp.Location = New System.Drawing.Point(0, 83)
        Me.FrmDatosClieComp.Name = "FrmDatosClieComp"
        Me.FrmDatosClieComp.Size = New System.Drawing.Size(670, 427)
        Me.FrmDatosClieComp.TabIndex = 0
        Me.FrmDatosClieComp.TabStop = False
        Me.FrmDatosClieComp.Text = "Datos Cliente"
        '
        'FrmDireccion
        '
        Me.FrmDireccion.Controls.Add(Me.lblCifCliente)
        Me.FrmDireccion.Controls.Add(Me.txtRazonSocial)
        Me.FrmDireccion.Controls.Add(Me.txtCifCliente)
        Me.FrmDireccion.Controls.Add(Me.lblDescPais)
        Me.FrmDireccion.Controls.Add(Me.advIDDireccion)
        Me.FrmDireccion.Controls.Add(Me.lblFax)
        Me.FrmDireccion.Controls.Add(Me.lblRazonSocial)
        Me.FrmDireccion.Controls.Add(Me.txtDescPais)
        Me.FrmDireccion.Controls.Add(Me.txtFax)
        Me.FrmDireccion.Controls.Add(Me.lblTelefono)
        Me.FrmDireccion.Controls.Add(Me.lblIDDireccion)
        Me.FrmDireccion.Controls.Add(Me.txtPoblacion)
        Me.FrmDireccion.Controls.Add(Me.txtDireccion)
        Me.FrmDireccion.Controls.Add(Me.lblProvincia)
        Me.FrmDireccion.Controls.Add(Me.lblDireccion)
        Me.FrmDireccion.Controls.Add(Me.txtTelefono1)
        Me.FrmDireccion.Controls.Add(Me.txtCodPostal)
        Me.FrmDireccion.Controls.Add(Me.lblPoblacion)
        Me.FrmDireccion.Controls.Add(Me.lblCodPostal)
        Me.FrmDireccion.Controls.Add(Me.txtProvincia)
        Me.FrmDireccion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmDireccion.Location = New System.Drawing.Point(3, 96)
        Me.FrmDireccion.Name = "FrmDireccion"
        Me.FrmDireccion.Size = New System.Drawing.Size(664, 249)
        Me.FrmDireccion.TabIndex = 6
        Me.FrmDireccion.TabStop = False
        Me.FrmDireccion.Text = "Dirección"
        '
        'lblCifCliente
        '
        Me.lblCifCliente.Location = New System.Drawing.Point(3, 26)
        Me.lblCifCliente.Name = "lblCifCliente"
        Me.lblCifCliente.Size = New System.Drawing.Size(39, 13)
        Me.lblCifCliente.TabIndex = 0
        Me.lblCifCliente.Text = "C.I.F."
        '
        'txtRazonSocial
        '
        Me.txtRazonSocial.DisabledBackColor = System.Drawing.Color.White
        Me.txtRazonSocial.Enabled = False
        Me.txtRazonSocial.Location = New System.Drawing.Point(324, 22)
        Me.txtRazonSocial.Name = "txtRazonSocial"
        Me.txtRazonSocial.Size = New System.Drawing.Size(334, 21)
        Me.txtRazonSocial.TabIndex = 8
        '
        'txtCifCliente
        '
        Me.txtCifCliente.DisabledBackColor = System.Drawing.Color.White
        Me.txtCifCliente.Enabled = False
        Me.txtCifCliente.Location = New System.Drawing.Point(98, 22)
        Me.txtCifCliente.Name = "txtCifCliente"
        Me.txtCifCliente.Size = New System.Drawing.Size(136, 21)
        Me.txtCifCliente.TabIndex = 7
        '
        'lblDescPais
        '
        Me.lblDescPais.Location = New System.Drawing.Point(368, 186)
        Me.lblDescPais.Name = "lblDescPais"
        Me.lblDescPais.Size = New System.Drawing.Size(30, 13)
        Me.lblDescPais.TabIndex = 18
        Me.lblDescPais.Text = "País"
        '
        'advIDDireccion
        '
        Me.advIDDireccion.DisabledBackColor = System.Drawing.Color.White
        Me.advIDDireccion.DisplayField = "IDDireccion"
        Me.advIDDireccion.EntityName = "ClienteDireccion"
        Me.advIDDireccion.Location = New System.Drawing.Point(98, 62)
        Me.advIDDireccion.Name = "advIDDireccion"
        Me.advIDDireccion.SecondaryDataFields = "IDDireccion"
        Me.advIDDireccion.Size = New System.Drawing.Size(136, 23)
        Me.advIDDireccion.TabIndex = 9
        '
        'lblFax
        '
        Me.lblFax.Location = New System.Drawing.Point(368, 226)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(27, 13)
        Me.lblFax.TabIndex = 16
        Me.lblFax.Text = "Fax"
        '
        'lblRazonSocial
        '
        Me.lblRazonSocial.Location = New System.Drawing.Point(239, 26)
        Me.lblRazonSocial.Name = "lblRazonSocial"
        Me.lblRazonSocial.Size = New System.Drawing.Size(80, 13)
        Me.lblRazonSocial.TabIndex = 2
        Me.lblRazonSocial.Text = "Razón Social"
        '
        'txtDescPais
        '
        Me.txtDescPais.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescPais.Enabled = False
        Me.txtDescPais.Location = New System.Drawing.Point(437, 182)
        Me.txtDescPais.Name = "txtDescPais"
        Me.txtDescPais.Size = New System.Drawing.Size(221, 21)
        Me.txtDescPais.TabIndex = 14
        '
        'txtFax
        '
        Me.txtFax.DisabledBackColor = System.Drawing.Color.White
        Me.txtFax.Enabled = False
        Me.txtFax.Location = New System.Drawing.Point(437, 222)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(139, 21)
        Me.txtFax.TabIndex = 16
        '
        'lblTelefono
        '
        Me.lblTelefono.Location = New System.Drawing.Point(3, 226)
        Me.lblTelefono.Name = "lblTelefono"
        Me.lblTelefono.Size = New System.Drawing.Size(56, 13)
        Me.lblTelefono.TabIndex = 14
        Me.lblTelefono.Text = "Teléfono"
        '
        'lblIDDireccion
        '
        Me.lblIDDireccion.Location = New System.Drawing.Point(3, 67)
        Me.lblIDDireccion.Name = "lblIDDireccion"
        Me.lblIDDireccion.Size = New System.Drawing.Size(91, 13)
        Me.lblIDDireccion.TabIndex = 4
        Me.lblIDDireccion.Text = "Cod. Dirección"
        '
        'txtPoblacion
        '
        Me.txtPoblacion.DisabledBackColor = System.Drawing.Color.White
        Me.txtPoblacion.Enabled = False
        Me.txtPoblacion.Location = New System.Drawing.Point(437, 142)
        Me.txtPoblacion.Name = "txtPoblacion"
        Me.txtPoblacion.Size = New System.Drawing.Size(221, 21)
        Me.txtPoblacion.TabIndex = 12
        '
        'txtDireccion
        '
        Me.txtDireccion.DisabledBackColor = System.Drawing.Color.White
        Me.txtDireccion.Enabled = False
        Me.txtDireccion.Location = New System.Drawing.Point(98, 102)
        Me.txtDireccion.Name = "txtDireccion"
        Me.txtDireccion.Size = New System.Drawing.Size(560, 21)
        Me.txtDireccion.TabIndex = 10
        '
        'lblProvincia
        '
        Me.lblProvincia.Location = New System.Drawing.Point(3, 186)
        Me.lblProvincia.Name = "lblProvincia"
        Me.lblProvincia.Size = New System.Drawing.Size(59, 13)
        Me.lblProvincia.TabIndex = 12
        Me.lblProvincia.Text = "Provincia"
        '
        'lblDireccion
        '
        Me.lblDireccion.Location = New System.Drawing.Point(3, 106)
        Me.lblDireccion.Name = "lblDireccion"
        Me.lblDireccion.Size = New System.Drawing.Size(86, 13)
        Me.lblDireccion.TabIndex = 6
        Me.lblDireccion.Text = "Dirección Fra."
        '
        'txtTelefono1
        '
        Me.txtTelefono1.DisabledBackColor = System.Drawing.Color.White
        Me.txtTelefono1.Enabled = False
        Me.txtTelefono1.Location = New System.Drawing.Point(98, 222)
        Me.txtTelefono1.Name = "txtTelefono1"
        Me.txtTelefono1.Size = New System.Drawing.Size(221, 21)
        Me.txtTelefono1.TabIndex = 15
        '
        'txtCodPostal
        '
        Me.txtCodPostal.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodPostal.Enabled = False
        Me.txtCodPostal.Location = New System.Drawing.Point(98, 142)
        Me.txtCodPostal.Name = "txtCodPostal"
        Me.txtCodPostal.Size = New System.Drawing.Size(221, 21)
        Me.txtCodPostal.TabIndex = 11
        '
        'lblPoblacion
        '
        Me.lblPoblacion.Location = New System.Drawing.Point(368, 146)
        Me.lblPoblacion.Name = "lblPoblacion"
        Me.lblPoblacion.Size = New System.Drawing.Size(61, 13)
        Me.lblPoblacion.TabIndex = 10
        Me.lblPoblacion.Text = "Población"
        '
        'lblCodPostal
        '
        Me.lblCodPostal.Location = New System.Drawing.Point(3, 146)
        Me.lblCodPostal.Name = "lblCodPostal"
        Me.lblCodPostal.Size = New System.Drawing.Size(72, 13)
        Me.lblCodPostal.TabIndex = 8
        Me.lblCodPostal.Text = "Cod. Postal"
        '
        'txtProvincia
        '
        Me.txtProvincia.DisabledBackColor = System.Drawing.Color.White
        Me.txtProvincia.Enabled = False
        Me.txtProvincia.Location = New System.Drawing.Point(98, 182)
        Me.txtProvincia.Name = "txtProvincia"
        Me.txtProvincia.Size = New System.Drawing.Size(221, 21)
        Me.txtProvincia.TabIndex = 13
        '
        'frmCondiciones
        '
        Me.frmCondiciones.Controls.Add(Me.ULblDescFormaPago)
        Me.frmCondiciones.Controls.Add(Me.AdvIDFormaPago)
        Me.frmCondiciones.Controls.Add(Me.advIDCondicionPago)
        Me.frmCondiciones.Controls.Add(Me.lblFormaPago)
        Me.frmCondiciones.Controls.Add(Me.lblIDCondicionPago)
        Me.frmCondiciones.Controls.Add(Me.ulbDescCondicionPago)
        Me.frmCondiciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.frmCondiciones.Location = New System.Drawing.Point(3, 345)
        Me.frmCondiciones.Name = "frmCondiciones"
        Me.frmCondiciones.Size = New System.Drawing.Size(664, 79)
        Me.frmCondiciones.TabIndex = 17
        Me.frmCondiciones.TabStop = False
        Me.frmCondiciones.Text = "Condiciones Económicas"
        '
        'ULblDescFormaPago
        '
        Me.ULblDescFormaPago.Location = New System.Drawing.Point(214, 17)
        Me.ULblDescFormaPago.Name = "ULblDescFormaPago"
        Me.ULblDescFormaPago.Size = New System.Drawing.Size(296, 23)
        Me.ULblDescFormaPago.TabIndex = 44
        '
        'AdvIDFormaPago
        '
        Me.AdvIDFormaPago.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescFormaPago", Me.ULblDescFormaPago)})
        Me.AdvIDFormaPago.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDFormaPago.Enabled = False
        Me.AdvIDFormaPago.EntityName = "FormaPago"
        Me.AdvIDFormaPago.Location = New System.Drawing.Point(128, 17)
        Me.AdvIDFormaPago.Name = "AdvIDFormaPago"
        Me.AdvIDFormaPago.SecondaryDataFields = "IDFormaPago"
        Me.AdvIDFormaPago.Size = New System.Drawing.Size(80, 23)
        Me.AdvIDFormaPago.TabIndex = 18
        '
        'advIDCondicionPago
        '
        Me.advIDCondicionPago.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCondicionPago", Me.ulbDescCondicionPago)})
        Me.advIDCondicionPago.DisabledBackColor = System.Drawing.Color.White
        Me.advIDCondicionPago.Enabled = False
        Me.advIDCondicionPago.EntityName = "CondicionPago"
        Me.advIDCondicionPago.Location = New System.Drawing.Point(128, 47)
        Me.advIDCondicionPago.Name = "advIDCondicionPago"
        Me.advIDCondicionPago.SecondaryDataFields = "IDCondicionPago"
        Me.advIDCondicionPago.Size = New System.Drawing.Size(80, 23)
        Me.advIDCondicionPago.TabIndex = 19
        '
        'ulbDescCondicionPago
        '
        Me.ulbDescCondicionPago.Location = New System.Drawing.Point(212, 47)
        Me.ulbDescCondicionPago.Name = "ulbDescCondicionPago"
        Me.ulbDescCondicionPago.Size = New System.Drawing.Size(296, 23)
        Me.ulbDescCondicionPago.TabIndex = 1
        '
        'lblFormaPago
        '
        Me.lblFormaPago.Location = New System.Drawing.Point(6, 21)
        Me.lblFormaPago.Name = "lblFormaPago"
        Me.lblFormaPago.Size = New System.Drawing.Size(93, 13)
        Me.lblFormaPago.TabIndex = 2
        Me.lblFormaPago.Text = "Forma de Pago"
        '
        'lblIDCondicionPago
        '
        Me.lblIDCondicionPago.Location = New System.Drawing.Point(6, 52)
        Me.lblIDCondicionPago.Name = "lblIDCondicionPago"
        Me.lblIDCondicionPago.Size = New System.Drawing.Size(117, 13)
        Me.lblIDCondicionPago.TabIndex = 5
        Me.lblIDCondicionPago.Text = "Condición de  Pago"
        '
        'FrmDatosClie
        '
        Me.FrmDatosClie.Controls.Add(Me.LblTarjeta)
        Me.FrmDatosClie.Controls.Add(Me.LblCliente)
        Me.FrmDatosClie.Controls.Add(Me.ChkTarifaPVP)
        Me.FrmDatosClie.Controls.Add(Me.AdvIDTarjetaFidelizacion)
        Me.FrmDatosClie.Controls.Add(Me.AdvIDCliente)
        Me.FrmDatosClie.Controls.Add(Me.AdvIDTarifa)
        Me.FrmDatosClie.Controls.Add(Me.lblTarifa)
        Me.FrmDatosClie.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmDatosClie.Location = New System.Drawing.Point(3, 17)
        Me.FrmDatosClie.Name = "FrmDatosClie"
        Me.FrmDatosClie.Size = New System.Drawing.Size(664, 79)
        Me.FrmDatosClie.TabIndex = 1
        Me.FrmDatosClie.TabStop = False
        Me.FrmDatosClie.Text = "Info Cliente Venta"
        '
        'LblTarjeta
        '
        Me.LblTarjeta.Location = New System.Drawing.Point(266, 25)
        Me.LblTarjeta.Name = "LblTarjeta"
        Me.LblTarjeta.Size = New System.Drawing.Size(48, 13)
        Me.LblTarjeta.TabIndex = 52
        Me.LblTarjeta.Text = "Tarjeta"
        '
        'LblCliente
        '
        Me.LblCliente.Location = New System.Drawing.Point(6, 25)
        Me.LblCliente.Name = "LblCliente"
        Me.LblCliente.Size = New System.Drawing.Size(47, 13)
        Me.LblCliente.TabIndex = 51
        Me.LblCliente.Text = "Cliente"
        '
        'ChkTarifaPVP
        '
        Me.ChkTarifaPVP.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkTarifaPVP.Enabled = False
        Me.ChkTarifaPVP.Location = New System.Drawing.Point(269, 46)
        Me.ChkTarifaPVP.Name = "ChkTarifaPVP"
        Me.ChkTarifaPVP.Size = New System.Drawing.Size(104, 23)
        Me.ChkTarifaPVP.TabIndex = 5
        Me.ChkTarifaPVP.Text = "Tarifa PVP"
        '
        'AdvIDTarjetaFidelizacion
        '
        Me.AdvIDTarjetaFidelizacion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDTarjetaFidelizacion.EntityName = "TarjetaFidelizacion"
        Me.AdvIDTarjetaFidelizacion.Location = New System.Drawing.Point(320, 20)
        Me.AdvIDTarjetaFidelizacion.Name = "AdvIDTarjetaFidelizacion"
        Me.AdvIDTarjetaFidelizacion.SecondaryDataFields = "IDTarjetaFidelizacion"
        Me.AdvIDTarjetaFidelizacion.Size = New System.Drawing.Size(151, 23)
        Me.AdvIDTarjetaFidelizacion.TabIndex = 3
        '
        'AdvIDCliente
        '
        Me.AdvIDCliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDCliente.EntityName = "Cliente"
        Me.AdvIDCliente.Location = New System.Drawing.Point(90, 20)
        Me.AdvIDCliente.Name = "AdvIDCliente"
        Me.AdvIDCliente.SecondaryDataFields = "IDCliente"
        Me.AdvIDCliente.Size = New System.Drawing.Size(151, 23)
        Me.AdvIDCliente.TabIndex = 2
        '
        'AdvIDTarifa
        '
        Me.AdvIDTarifa.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDTarifa.EntityName = "Tarifa"
        Me.AdvIDTarifa.Location = New System.Drawing.Point(90, 46)
        Me.AdvIDTarifa.Name = "AdvIDTarifa"
        Me.AdvIDTarifa.SecondaryDataFields = "IDTarifa"
        Me.AdvIDTarifa.Size = New System.Drawing.Size(151, 23)
        Me.AdvIDTarifa.TabIndex = 4
        '
        'lblTarifa
        '
        Me.lblTarifa.Location = New System.Drawing.Point(6, 51)
        Me.lblTarifa.Name = "lblTarifa"
        Me.lblTarifa.Size = New System.Drawing.Size(40, 13)
        Me.lblTarifa.TabIndex = 47
        Me.lblTarifa.Text = "Tarifa"
        '
        'FrmOpcionesClie
        '
        Me.FrmOpcionesClie.Controls.Add(Me.btnDireccionFactura)
        Me.FrmOpcionesClie.Controls.Add(Me.btnGenerarFactura)
        Me.FrmOpcionesClie.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmOpcionesClie.Location = New System.Drawing.Point(0, 0)
        Me.FrmOpcionesClie.Name = "FrmOpcionesClie"
        Me.FrmOpcionesClie.Size = New System.Drawing.Size(670, 83)
        Me.FrmOpcionesClie.TabIndex = 62
        Me.FrmOpcionesClie.TabStop = False
        Me.FrmOpcionesClie.Text = "Opciones Clientes"
        '
        'btnDireccionFactura
        '
        Me.btnDireccionFactura.ImageHorizontalAlignment = CType(1, Janus.Windows.EditControls.ImageHorizontalAlignment)
        Me.btnDireccionFactura.ImageIndex = 2
        Me.btnDireccionFactura.ImageList = Me.ImgList1
        Me.btnDireccionFactura.ImageSize = New System.Drawing.Size(0, 0)
        Me.btnDireccionFactura.ImageVerticalAlignment = CType(4, Janus.Windows.EditControls.ImageVerticalAlignment)
        Me.btnDireccionFactura.Location = New System.Drawing.Point(6, 20)
        Me.btnDireccionFactura.Name = "btnDireccionFactura"
        Me.btnDireccionFactura.Size = New System.Drawing.Size(217, 56)
        Me.btnDireccionFactura.TabIndex = 58
        Me.btnDireccionFactura.Text = " F1 - Paso 1:  Crear Datos de Cliente"
        '
        'ImgList1
        '
        Me.ImgList1.ImageStream = CType(resources.GetObject("ImgList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList1.Images.SetKeyName(0, "check2.ico")
        Me.ImgList1.Images.SetKeyName(1, "delete2.ico")
        Me.ImgList1.Images.SetKeyName(2, "businessmen.ico")
        '
        'btnGenerarFactura
        '
        Me.btnGenerarFactura.ImageHorizontalAlignment = CType(1, Janus.Windows.EditControls.ImageHorizontalAlignment)
        Me.btnGenerarFactura.ImageIndex = 2
        Me.btnGenerarFactura.ImageList = Me.ImgList1
        Me.btnGenerarFactura.ImageSize = New System.Drawing.Size(0, 0)
        Me.btnGenerarFactura.ImageVerticalAlignment = CType(4, Janus.Windows.EditControls.ImageVerticalAlignment)
        Me.btnGenerarFactura.Location = New System.Drawing.Point(230, 20)
        Me.btnGenerarFactura.Name = "btnGenerarFactura"
        Me.btnGenerarFactura.Size = New System.Drawing.Size(217, 56)
        Me.btnGenerarFactura.TabIndex = 59
        Me.btnGenerarFactura.Text = "F2 -  Paso 2:  Generar Factura con Datos de Cliente"
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 510)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(670, 70)
        Me.PnlButtons.TabIndex = 20
        '
        'BtnAceptar
        '
        Me.BtnAceptar.ImageHorizontalAlignment = CType(1, Janus.Windows.EditControls.ImageHorizontalAlignment)
        Me.BtnAceptar.ImageIndex = 0
        Me.BtnAceptar.ImageList = Me.ImgList1
        Me.BtnAceptar.ImageSize = New System.Drawing.Size(25, 25)
        Me.BtnAceptar.ImageVerticalAlignment = CType(4, Janus.Windows.EditControls.ImageVerticalAlignment)
        Me.BtnAceptar.Location = New System.Drawing.Point(504, 6)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(75, 56)
        Me.BtnAceptar.TabIndex = 21
        Me.BtnAceptar.Text = "&Aceptar (F11)"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.ImageHorizontalAlignment = CType(1, Janus.Windows.EditControls.ImageHorizontalAlignment)
        Me.BtnCancelar.ImageIndex = 1
        Me.BtnCancelar.ImageList = Me.ImgList1
        Me.BtnCancelar.ImageSize = New System.Drawing.Size(25, 25)
        Me.BtnCancelar.ImageVerticalAlignment = CType(4, Janus.Windows.EditControls.ImageVerticalAlignment)
        Me.BtnCancelar.Location = New System.Drawing.Point(592, 6)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(75, 56)
        Me.BtnCancelar.TabIndex = 22
        Me.BtnCancelar.Text = "&Cancelar (F12)"
        '
        'frmDatosCliente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(670, 580)
        Me.Controls.Add(Me.PnlDatosCliente)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDatosCliente"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Datos Cliente"
        Me.PnlDatosCliente.ResumeLayout(False)
        Me.FrmDatosClieComp.ResumeLayout(False)
        Me.FrmDireccion.ResumeLayout(False)
        Me.FrmDireccion.PerformLayout()
        Me.frmCondiciones.ResumeLayout(False)
        Me.frmCondiciones.PerformLayout()
        Me.FrmDatosClie.ResumeLayout(False)
        Me.FrmDatosClie.PerformLayout()
        Me.FrmOpcionesClie.ResumeLayout(False)
        Me.PnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents PnlDatosCliente As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents ImgList1 As System.Windows.Forms.ImageList
    Public WithEvents FrmOpcionesClie As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents btnDireccionFactura As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents btnGenerarFactura As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents FrmDatosClieComp As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FrmDireccion As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblCifCliente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtRazonSocial As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtCifCliente As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblDescPais As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents advIDDireccion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblFax As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblRazonSocial As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtDescPais As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtFax As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblTelefono As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblIDDireccion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtPoblacion As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtDireccion As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblProvincia As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblDireccion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtTelefono1 As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtCodPostal As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblPoblacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblCodPostal As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtProvincia As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents frmCondiciones As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents ULblDescFormaPago As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents AdvIDFormaPago As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents advIDCondicionPago As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblFormaPago As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblIDCondicionPago As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ulbDescCondicionPago As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents FrmDatosClie As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents LblTarjeta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblCliente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ChkTarifaPVP As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents AdvIDTarjetaFidelizacion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents AdvIDCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents AdvIDTarifa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblTarifa As Cyrinex.Expertis.Engine.UI.Label
End Class
