Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmModificarDatosSII
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim cboPeriodo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmModificarDatosSII))
        Dim cboTipoDocIdentificativo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboEntidadSucedida_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboRegimenEspecial2_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboRegimenEspecial1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboRegimenEspecial_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboTipoFactura_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboEstadoUltOperacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboTipoUltOperacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FraDatosGenerales = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cboPeriodo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.txtNumFactura = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblNumFactura = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtEjercicio = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblPeriodo = New Cyrinex.Expertis.Engine.UI.Label
        Me.chkDeclarada = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblEjercicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.chkContabilizada = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkEnviarSII = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FraIdentificacionContraparte = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtCIF = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblCIF = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboTipoDocIdentificativo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTipoDocumentoIdentificativo = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtRazonSocial = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblRazonSocial = New Cyrinex.Expertis.Engine.UI.Label
        Me.chkCensadoAEAT = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FraFechas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkFechaDistintaFactura = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.cbxFechaOperacion = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaOperacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaParaDeclaracion = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaParaDeclaracion = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaExpedicion = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaExpedicion = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaRegContable = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaRegContable = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraClasificacion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cboEntidadSucedida = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblEntidadSucedida = New Cyrinex.Expertis.Engine.UI.Label
        Me.chkEmitidaPorTercerosDN = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkCupon = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.AdvIDFacturaRectificada = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFacturaRectificada = New Cyrinex.Expertis.Engine.UI.Label
        Me.chkSustitutiva = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkEmitidaPorTerceros = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.cboRegimenEspecial2 = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cboRegimenEspecial1 = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cboRegimenEspecial = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblRegimenEspecial2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblRegimenEspecial1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblRegimenEspecial = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboTipoFactura = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTipoFactura = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraEstados = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cboEstadoUltOperacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblEstadoUltOperacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboTipoUltOperacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTipoUltOperacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraVisor = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cmdVisor = New Cyrinex.Expertis.Engine.UI.Button
        Me.rbtBaja = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtModificacion = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtAlta = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.chkDevolucionIvaViajeros = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.pnlBottom.suspendlayout()
        Me.FraDatosGenerales.SuspendLayout()
        CType(Me.cboPeriodo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraIdentificacionContraparte.SuspendLayout()
        CType(Me.cboTipoDocIdentificativo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraFechas.SuspendLayout()
        Me.FraClasificacion.SuspendLayout()
        CType(Me.cboEntidadSucedida, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboRegimenEspecial2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboRegimenEspecial1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboRegimenEspecial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTipoFactura, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraEstados.SuspendLayout()
        CType(Me.cboEstadoUltOperacion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTipoUltOperacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraVisor.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.cmdCancelar)
        Me.pnlBottom.Controls.Add(Me.cmdAceptar)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 586)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(727, 58)
        Me.pnlBottom.TabIndex = 6
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(385, 14)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(105, 34)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "Cancelar"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(234, 14)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(105, 34)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "Aceptar"
        '
        'FraDatosGenerales
        '
        Me.FraDatosGenerales.Controls.Add(Me.cboPeriodo)
        Me.FraDatosGenerales.Controls.Add(Me.txtNumFactura)
        Me.FraDatosGenerales.Controls.Add(Me.lblNumFactura)
        Me.FraDatosGenerales.Controls.Add(Me.txtEjercicio)
        Me.FraDatosGenerales.Controls.Add(Me.lblPeriodo)
        Me.FraDatosGenerales.Controls.Add(Me.chkDeclarada)
        Me.FraDatosGenerales.Controls.Add(Me.lblEjercicio)
        Me.FraDatosGenerales.Controls.Add(Me.chkContabilizada)
        Me.FraDatosGenerales.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraDatosGenerales.Location = New System.Drawing.Point(0, 0)
        Me.FraDatosGenerales.Name = "FraDatosGenerales"
        Me.FraDatosGenerales.Size = New System.Drawing.Size(727, 51)
        Me.FraDatosGenerales.TabIndex = 0
        Me.FraDatosGenerales.TabStop = False
        '
        'cboPeriodo
        '
        cboPeriodo_DesignTimeLayout.LayoutString = resources.GetString("cboPeriodo_DesignTimeLayout.LayoutString")
        Me.cboPeriodo.DesignTimeLayout = cboPeriodo_DesignTimeLayout
        Me.cboPeriodo.DisabledBackColor = System.Drawing.Color.White
        Me.cboPeriodo.DisplayMember = "DescCodigo"
        Me.cboPeriodo.Enabled = False
        Me.cboPeriodo.Location = New System.Drawing.Point(401, 20)
        Me.cboPeriodo.Name = "cboPeriodo"
        Me.cboPeriodo.SelectedIndex = -1
        Me.cboPeriodo.SelectedItem = Nothing
        Me.cboPeriodo.Size = New System.Drawing.Size(110, 21)
        Me.cboPeriodo.TabIndex = 5
        Me.cboPeriodo.ValueMember = "IDCodigo"
        '
        'txtNumFactura
        '
        Me.txtNumFactura.DisabledBackColor = System.Drawing.Color.White
        Me.txtNumFactura.Enabled = False
        Me.txtNumFactura.Location = New System.Drawing.Point(78, 20)
        Me.txtNumFactura.Name = "txtNumFactura"
        Me.txtNumFactura.Size = New System.Drawing.Size(100, 21)
        Me.txtNumFactura.TabIndex = 1
        '
        'lblNumFactura
        '
        Me.lblNumFactura.Location = New System.Drawing.Point(8, 24)
        Me.lblNumFactura.Name = "lblNumFactura"
        Me.lblNumFactura.Size = New System.Drawing.Size(66, 13)
        Me.lblNumFactura.TabIndex = 0
        Me.lblNumFactura.Text = "Nº Factura"
        '
        'txtEjercicio
        '
        Me.txtEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.txtEjercicio.Enabled = False
        Me.txtEjercicio.Location = New System.Drawing.Point(248, 20)
        Me.txtEjercicio.Name = "txtEjercicio"
        Me.txtEjercicio.Size = New System.Drawing.Size(100, 21)
        Me.txtEjercicio.TabIndex = 3
        '
        'lblPeriodo
        '
        Me.lblPeriodo.Location = New System.Drawing.Point(349, 24)
        Me.lblPeriodo.Name = "lblPeriodo"
        Me.lblPeriodo.Size = New System.Drawing.Size(50, 13)
        Me.lblPeriodo.TabIndex = 4
        Me.lblPeriodo.Text = "Período"
        '
        'chkDeclarada
        '
        Me.chkDeclarada.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDeclarada.Enabled = False
        Me.chkDeclarada.Location = New System.Drawing.Point(522, 18)
        Me.chkDeclarada.Name = "chkDeclarada"
        Me.chkDeclarada.Size = New System.Drawing.Size(79, 23)
        Me.chkDeclarada.TabIndex = 6
        Me.chkDeclarada.Text = "Declarada"
        '
        'lblEjercicio
        '
        Me.lblEjercicio.Location = New System.Drawing.Point(187, 24)
        Me.lblEjercicio.Name = "lblEjercicio"
        Me.lblEjercicio.Size = New System.Drawing.Size(55, 13)
        Me.lblEjercicio.TabIndex = 2
        Me.lblEjercicio.Text = "Ejercicio"
        '
        'chkContabilizada
        '
        Me.chkContabilizada.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkContabilizada.Enabled = False
        Me.chkContabilizada.Location = New System.Drawing.Point(612, 18)
        Me.chkContabilizada.Name = "chkContabilizada"
        Me.chkContabilizada.Size = New System.Drawing.Size(101, 23)
        Me.chkContabilizada.TabIndex = 7
        Me.chkContabilizada.Text = "Contabilizada"
        '
        'chkEnviarSII
        '
        Me.chkEnviarSII.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkEnviarSII.Location = New System.Drawing.Point(608, 15)
        Me.chkEnviarSII.Name = "chkEnviarSII"
        Me.chkEnviarSII.Size = New System.Drawing.Size(105, 23)
        Me.chkEnviarSII.TabIndex = 4
        Me.chkEnviarSII.Text = "Enviar SII"
        '
        'FraIdentificacionContraparte
        '
        Me.FraIdentificacionContraparte.Controls.Add(Me.txtCIF)
        Me.FraIdentificacionContraparte.Controls.Add(Me.lblCIF)
        Me.FraIdentificacionContraparte.Controls.Add(Me.cboTipoDocIdentificativo)
        Me.FraIdentificacionContraparte.Controls.Add(Me.lblTipoDocumentoIdentificativo)
        Me.FraIdentificacionContraparte.Controls.Add(Me.txtRazonSocial)
        Me.FraIdentificacionContraparte.Controls.Add(Me.lblRazonSocial)
        Me.FraIdentificacionContraparte.Controls.Add(Me.chkCensadoAEAT)
        Me.FraIdentificacionContraparte.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraIdentificacionContraparte.Location = New System.Drawing.Point(0, 101)
        Me.FraIdentificacionContraparte.Name = "FraIdentificacionContraparte"
        Me.FraIdentificacionContraparte.Size = New System.Drawing.Size(727, 82)
        Me.FraIdentificacionContraparte.TabIndex = 2
        Me.FraIdentificacionContraparte.TabStop = False
        Me.FraIdentificacionContraparte.Text = "Identificación Contraparte"
        '
        'txtCIF
        '
        Me.txtCIF.DisabledBackColor = System.Drawing.Color.White
        Me.txtCIF.Location = New System.Drawing.Point(372, 23)
        Me.txtCIF.Name = "txtCIF"
        Me.txtCIF.Size = New System.Drawing.Size(133, 21)
        Me.txtCIF.TabIndex = 3
        '
        'lblCIF
        '
        Me.lblCIF.Location = New System.Drawing.Point(331, 27)
        Me.lblCIF.Name = "lblCIF"
        Me.lblCIF.Size = New System.Drawing.Size(35, 13)
        Me.lblCIF.TabIndex = 2
        Me.lblCIF.Text = "C.I.F"
        '
        'cboTipoDocIdentificativo
        '
        cboTipoDocIdentificativo_DesignTimeLayout.LayoutString = resources.GetString("cboTipoDocIdentificativo_DesignTimeLayout.LayoutString")
        Me.cboTipoDocIdentificativo.DesignTimeLayout = cboTipoDocIdentificativo_DesignTimeLayout
        Me.cboTipoDocIdentificativo.DisabledBackColor = System.Drawing.Color.White
        Me.cboTipoDocIdentificativo.DisplayMember = "Text"
        Me.cboTipoDocIdentificativo.Location = New System.Drawing.Point(111, 23)
        Me.cboTipoDocIdentificativo.Name = "cboTipoDocIdentificativo"
        Me.cboTipoDocIdentificativo.SelectedIndex = -1
        Me.cboTipoDocIdentificativo.SelectedItem = Nothing
        Me.cboTipoDocIdentificativo.Size = New System.Drawing.Size(184, 21)
        Me.cboTipoDocIdentificativo.TabIndex = 1
        Me.cboTipoDocIdentificativo.ValueMember = "Value"
        '
        'lblTipoDocumentoIdentificativo
        '
        Me.lblTipoDocumentoIdentificativo.Location = New System.Drawing.Point(9, 27)
        Me.lblTipoDocumentoIdentificativo.Name = "lblTipoDocumentoIdentificativo"
        Me.lblTipoDocumentoIdentificativo.Size = New System.Drawing.Size(99, 13)
        Me.lblTipoDocumentoIdentificativo.TabIndex = 0
        Me.lblTipoDocumentoIdentificativo.Text = "Tipo Doc. Ident."
        '
        'txtRazonSocial
        '
        Me.txtRazonSocial.DisabledBackColor = System.Drawing.Color.White
        Me.txtRazonSocial.Location = New System.Drawing.Point(110, 50)
        Me.txtRazonSocial.Name = "txtRazonSocial"
        Me.txtRazonSocial.Size = New System.Drawing.Size(603, 21)
        Me.txtRazonSocial.TabIndex = 6
        '
        'lblRazonSocial
        '
        Me.lblRazonSocial.Location = New System.Drawing.Point(9, 54)
        Me.lblRazonSocial.Name = "lblRazonSocial"
        Me.lblRazonSocial.Size = New System.Drawing.Size(80, 13)
        Me.lblRazonSocial.TabIndex = 5
        Me.lblRazonSocial.Text = "Razón Social"
        '
        'chkCensadoAEAT
        '
        Me.chkCensadoAEAT.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCensadoAEAT.Location = New System.Drawing.Point(609, 20)
        Me.chkCensadoAEAT.Name = "chkCensadoAEAT"
        Me.chkCensadoAEAT.Size = New System.Drawing.Size(104, 23)
        Me.chkCensadoAEAT.TabIndex = 4
        Me.chkCensadoAEAT.Text = "Censado AEAT"
        '
        'FraFechas
        '
        Me.FraFechas.Controls.Add(Me.chkFechaDistintaFactura)
        Me.FraFechas.Controls.Add(Me.cbxFechaOperacion)
        Me.FraFechas.Controls.Add(Me.lblFechaOperacion)
        Me.FraFechas.Controls.Add(Me.cbxFechaParaDeclaracion)
        Me.FraFechas.Controls.Add(Me.lblFechaParaDeclaracion)
        Me.FraFechas.Controls.Add(Me.cbxFechaExpedicion)
        Me.FraFechas.Controls.Add(Me.lblFechaExpedicion)
        Me.FraFechas.Controls.Add(Me.cbxFechaRegContable)
        Me.FraFechas.Controls.Add(Me.lblFechaRegContable)
        Me.FraFechas.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraFechas.Location = New System.Drawing.Point(0, 183)
        Me.FraFechas.Name = "FraFechas"
        Me.FraFechas.Size = New System.Drawing.Size(727, 106)
        Me.FraFechas.TabIndex = 3
        Me.FraFechas.TabStop = False
        Me.FraFechas.Text = "Fechas"
        '
        'chkFechaDistintaFactura
        '
        Me.chkFechaDistintaFactura.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFechaDistintaFactura.Location = New System.Drawing.Point(331, 74)
        Me.chkFechaDistintaFactura.Name = "chkFechaDistintaFactura"
        Me.chkFechaDistintaFactura.Size = New System.Drawing.Size(165, 23)
        Me.chkFechaDistintaFactura.TabIndex = 8
        Me.chkFechaDistintaFactura.Text = "Fecha distinta de Factura"
        '
        'cbxFechaOperacion
        '
        Me.cbxFechaOperacion.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaOperacion.Location = New System.Drawing.Point(165, 49)
        Me.cbxFechaOperacion.Name = "cbxFechaOperacion"
        Me.cbxFechaOperacion.Size = New System.Drawing.Size(136, 21)
        Me.cbxFechaOperacion.TabIndex = 3
        '
        'lblFechaOperacion
        '
        Me.lblFechaOperacion.Location = New System.Drawing.Point(22, 53)
        Me.lblFechaOperacion.Name = "lblFechaOperacion"
        Me.lblFechaOperacion.Size = New System.Drawing.Size(102, 13)
        Me.lblFechaOperacion.TabIndex = 2
        Me.lblFechaOperacion.Text = "Fecha Operación"
        '
        'cbxFechaParaDeclaracion
        '
        Me.cbxFechaParaDeclaracion.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaParaDeclaracion.Location = New System.Drawing.Point(165, 76)
        Me.cbxFechaParaDeclaracion.Name = "cbxFechaParaDeclaracion"
        Me.cbxFechaParaDeclaracion.Size = New System.Drawing.Size(136, 21)
        Me.cbxFechaParaDeclaracion.TabIndex = 5
        '
        'lblFechaParaDeclaracion
        '
        Me.lblFechaParaDeclaracion.Location = New System.Drawing.Point(22, 80)
        Me.lblFechaParaDeclaracion.Name = "lblFechaParaDeclaracion"
        Me.lblFechaParaDeclaracion.Size = New System.Drawing.Size(141, 13)
        Me.lblFechaParaDeclaracion.TabIndex = 4
        Me.lblFechaParaDeclaracion.Text = "Fecha para Declaración"
        '
        'cbxFechaExpedicion
        '
        Me.cbxFechaExpedicion.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaExpedicion.Enabled = False
        Me.cbxFechaExpedicion.Location = New System.Drawing.Point(165, 20)
        Me.cbxFechaExpedicion.Name = "cbxFechaExpedicion"
        Me.cbxFechaExpedicion.ReadOnly = True
        Me.cbxFechaExpedicion.Size = New System.Drawing.Size(136, 21)
        Me.cbxFechaExpedicion.TabIndex = 1
        '
        'lblFechaExpedicion
        '
        Me.lblFechaExpedicion.Location = New System.Drawing.Point(22, 24)
        Me.lblFechaExpedicion.Name = "lblFechaExpedicion"
        Me.lblFechaExpedicion.Size = New System.Drawing.Size(105, 13)
        Me.lblFechaExpedicion.TabIndex = 0
        Me.lblFechaExpedicion.Text = "Fecha Expedición"
        '
        'cbxFechaRegContable
        '
        Me.cbxFechaRegContable.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaRegContable.Location = New System.Drawing.Point(479, 20)
        Me.cbxFechaRegContable.Name = "cbxFechaRegContable"
        Me.cbxFechaRegContable.Size = New System.Drawing.Size(136, 21)
        Me.cbxFechaRegContable.TabIndex = 7
        '
        'lblFechaRegContable
        '
        Me.lblFechaRegContable.Location = New System.Drawing.Point(331, 24)
        Me.lblFechaRegContable.Name = "lblFechaRegContable"
        Me.lblFechaRegContable.Size = New System.Drawing.Size(125, 13)
        Me.lblFechaRegContable.TabIndex = 6
        Me.lblFechaRegContable.Text = "Fecha Reg. Contable"
        '
        'FraClasificacion
        '
        Me.FraClasificacion.Controls.Add(Me.chkDevolucionIvaViajeros)
        Me.FraClasificacion.Controls.Add(Me.cboEntidadSucedida)
        Me.FraClasificacion.Controls.Add(Me.lblEntidadSucedida)
        Me.FraClasificacion.Controls.Add(Me.chkEmitidaPorTercerosDN)
        Me.FraClasificacion.Controls.Add(Me.chkCupon)
        Me.FraClasificacion.Controls.Add(Me.AdvIDFacturaRectificada)
        Me.FraClasificacion.Controls.Add(Me.lblFacturaRectificada)
        Me.FraClasificacion.Controls.Add(Me.chkSustitutiva)
        Me.FraClasificacion.Controls.Add(Me.chkEmitidaPorTerceros)
        Me.FraClasificacion.Controls.Add(Me.cboRegimenEspecial2)
        Me.FraClasificacion.Controls.Add(Me.cboRegimenEspecial1)
        Me.FraClasificacion.Controls.Add(Me.cboRegimenEspecial)
        Me.FraClasificacion.Controls.Add(Me.lblRegimenEspecial2)
        Me.FraClasificacion.Controls.Add(Me.lblRegimenEspecial1)
        Me.FraClasificacion.Controls.Add(Me.lblRegimenEspecial)
        Me.FraClasificacion.Controls.Add(Me.cboTipoFactura)
        Me.FraClasificacion.Controls.Add(Me.lblTipoFactura)
        Me.FraClasificacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraClasificacion.Location = New System.Drawing.Point(0, 289)
        Me.FraClasificacion.Name = "FraClasificacion"
        Me.FraClasificacion.Size = New System.Drawing.Size(727, 252)
        Me.FraClasificacion.TabIndex = 4
        Me.FraClasificacion.TabStop = False
        Me.FraClasificacion.Text = "Clasificación Factura"
        '
        'cboEntidadSucedida
        '
        cboEntidadSucedida_DesignTimeLayout.LayoutString = resources.GetString("cboEntidadSucedida_DesignTimeLayout.LayoutString")
        Me.cboEntidadSucedida.DesignTimeLayout = cboEntidadSucedida_DesignTimeLayout
        Me.cboEntidadSucedida.DisabledBackColor = System.Drawing.Color.White
        Me.cboEntidadSucedida.DisplayMember = "NombreEntidad"
        Me.cboEntidadSucedida.Location = New System.Drawing.Point(244, 162)
        Me.cboEntidadSucedida.Name = "cboEntidadSucedida"
        Me.cboEntidadSucedida.SelectedIndex = -1
        Me.cboEntidadSucedida.SelectedItem = Nothing
        Me.cboEntidadSucedida.Size = New System.Drawing.Size(469, 21)
        Me.cboEntidadSucedida.TabIndex = 12
        Me.cboEntidadSucedida.ValueMember = "NifEntidad"
        '
        'lblEntidadSucedida
        '
        Me.lblEntidadSucedida.Location = New System.Drawing.Point(22, 166)
        Me.lblEntidadSucedida.Name = "lblEntidadSucedida"
        Me.lblEntidadSucedida.Size = New System.Drawing.Size(105, 13)
        Me.lblEntidadSucedida.TabIndex = 11
        Me.lblEntidadSucedida.Text = "Entidad Sucedida"
        '
        'chkEmitidaPorTercerosDN
        '
        Me.chkEmitidaPorTercerosDN.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkEmitidaPorTercerosDN.Location = New System.Drawing.Point(193, 193)
        Me.chkEmitidaPorTercerosDN.Name = "chkEmitidaPorTercerosDN"
        Me.chkEmitidaPorTercerosDN.Size = New System.Drawing.Size(373, 23)
        Me.chkEmitidaPorTercerosDN.TabIndex = 14
        Me.chkEmitidaPorTercerosDN.Text = "Emitida por Terceros de acuerdo a Disposiciones Normativas"
        '
        'chkCupon
        '
        Me.chkCupon.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCupon.Location = New System.Drawing.Point(590, 192)
        Me.chkCupon.Name = "chkCupon"
        Me.chkCupon.Size = New System.Drawing.Size(125, 23)
        Me.chkCupon.TabIndex = 15
        Me.chkCupon.Text = "Cupón"
        '
        'AdvIDFacturaRectificada
        '
        Me.AdvIDFacturaRectificada.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDFacturaRectificada.DisplayField = "NFactura"
        Me.AdvIDFacturaRectificada.Location = New System.Drawing.Point(244, 51)
        Me.AdvIDFacturaRectificada.Name = "AdvIDFacturaRectificada"
        Me.AdvIDFacturaRectificada.PrimaryDataFields = "IDFacturaRectificada"
        Me.AdvIDFacturaRectificada.SecondaryDataFields = "IDFactura"
        Me.AdvIDFacturaRectificada.Size = New System.Drawing.Size(212, 23)
        Me.AdvIDFacturaRectificada.TabIndex = 3
        '
        'lblFacturaRectificada
        '
        Me.lblFacturaRectificada.Location = New System.Drawing.Point(22, 56)
        Me.lblFacturaRectificada.Name = "lblFacturaRectificada"
        Me.lblFacturaRectificada.Size = New System.Drawing.Size(114, 13)
        Me.lblFacturaRectificada.TabIndex = 2
        Me.lblFacturaRectificada.Text = "Factura Rectificada"
        '
        'chkSustitutiva
        '
        Me.chkSustitutiva.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSustitutiva.Location = New System.Drawing.Point(595, 50)
        Me.chkSustitutiva.Name = "chkSustitutiva"
        Me.chkSustitutiva.Size = New System.Drawing.Size(117, 23)
        Me.chkSustitutiva.TabIndex = 4
        Me.chkSustitutiva.Text = "Sustitutiva"
        '
        'chkEmitidaPorTerceros
        '
        Me.chkEmitidaPorTerceros.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkEmitidaPorTerceros.Location = New System.Drawing.Point(25, 192)
        Me.chkEmitidaPorTerceros.Name = "chkEmitidaPorTerceros"
        Me.chkEmitidaPorTerceros.Size = New System.Drawing.Size(156, 23)
        Me.chkEmitidaPorTerceros.TabIndex = 13
        Me.chkEmitidaPorTerceros.Text = "Emitida por Terceros"
        '
        'cboRegimenEspecial2
        '
        cboRegimenEspecial2_DesignTimeLayout.LayoutString = resources.GetString("cboRegimenEspecial2_DesignTimeLayout.LayoutString")
        Me.cboRegimenEspecial2.DesignTimeLayout = cboRegimenEspecial2_DesignTimeLayout
        Me.cboRegimenEspecial2.DisabledBackColor = System.Drawing.Color.White
        Me.cboRegimenEspecial2.DisplayMember = "DescCodigo"
        Me.cboRegimenEspecial2.Location = New System.Drawing.Point(244, 135)
        Me.cboRegimenEspecial2.Name = "cboRegimenEspecial2"
        Me.cboRegimenEspecial2.SelectedIndex = -1
        Me.cboRegimenEspecial2.SelectedItem = Nothing
        Me.cboRegimenEspecial2.Size = New System.Drawing.Size(469, 21)
        Me.cboRegimenEspecial2.TabIndex = 10
        Me.cboRegimenEspecial2.ValueMember = "IDCodigo"
        '
        'cboRegimenEspecial1
        '
        cboRegimenEspecial1_DesignTimeLayout.LayoutString = resources.GetString("cboRegimenEspecial1_DesignTimeLayout.LayoutString")
        Me.cboRegimenEspecial1.DesignTimeLayout = cboRegimenEspecial1_DesignTimeLayout
        Me.cboRegimenEspecial1.DisabledBackColor = System.Drawing.Color.White
        Me.cboRegimenEspecial1.DisplayMember = "DescCodigo"
        Me.cboRegimenEspecial1.Location = New System.Drawing.Point(244, 107)
        Me.cboRegimenEspecial1.Name = "cboRegimenEspecial1"
        Me.cboRegimenEspecial1.SelectedIndex = -1
        Me.cboRegimenEspecial1.SelectedItem = Nothing
        Me.cboRegimenEspecial1.Size = New System.Drawing.Size(469, 21)
        Me.cboRegimenEspecial1.TabIndex = 8
        Me.cboRegimenEspecial1.ValueMember = "IDCodigo"
        '
        'cboRegimenEspecial
        '
        cboRegimenEspecial_DesignTimeLayout.LayoutString = resources.GetString("cboRegimenEspecial_DesignTimeLayout.LayoutString")
        Me.cboRegimenEspecial.DesignTimeLayout = cboRegimenEspecial_DesignTimeLayout
        Me.cboRegimenEspecial.DisabledBackColor = System.Drawing.Color.White
        Me.cboRegimenEspecial.DisplayMember = "DescCodigo"
        Me.cboRegimenEspecial.Location = New System.Drawing.Point(244, 78)
        Me.cboRegimenEspecial.Name = "cboRegimenEspecial"
        Me.cboRegimenEspecial.SelectedIndex = -1
        Me.cboRegimenEspecial.SelectedItem = Nothing
        Me.cboRegimenEspecial.Size = New System.Drawing.Size(469, 21)
        Me.cboRegimenEspecial.TabIndex = 6
        Me.cboRegimenEspecial.ValueMember = "IDCodigo"
        '
        'lblRegimenEspecial2
        '
        Me.lblRegimenEspecial2.Location = New System.Drawing.Point(22, 140)
        Me.lblRegimenEspecial2.Name = "lblRegimenEspecial2"
        Me.lblRegimenEspecial2.Size = New System.Drawing.Size(210, 13)
        Me.lblRegimenEspecial2.TabIndex = 9
        Me.lblRegimenEspecial2.Text = "Clave Régimen Especial Adicional 2"
        '
        'lblRegimenEspecial1
        '
        Me.lblRegimenEspecial1.Location = New System.Drawing.Point(22, 111)
        Me.lblRegimenEspecial1.Name = "lblRegimenEspecial1"
        Me.lblRegimenEspecial1.Size = New System.Drawing.Size(210, 13)
        Me.lblRegimenEspecial1.TabIndex = 7
        Me.lblRegimenEspecial1.Text = "Clave Régimen Especial Adicional 1"
        '
        'lblRegimenEspecial
        '
        Me.lblRegimenEspecial.Location = New System.Drawing.Point(22, 82)
        Me.lblRegimenEspecial.Name = "lblRegimenEspecial"
        Me.lblRegimenEspecial.Size = New System.Drawing.Size(144, 13)
        Me.lblRegimenEspecial.TabIndex = 5
        Me.lblRegimenEspecial.Text = "Clave Régimen Especial"
        '
        'cboTipoFactura
        '
        cboTipoFactura_DesignTimeLayout.LayoutString = resources.GetString("cboTipoFactura_DesignTimeLayout.LayoutString")
        Me.cboTipoFactura.DesignTimeLayout = cboTipoFactura_DesignTimeLayout
        Me.cboTipoFactura.DisabledBackColor = System.Drawing.Color.White
        Me.cboTipoFactura.DisplayMember = "DescCodigo"
        Me.cboTipoFactura.Location = New System.Drawing.Point(244, 26)
        Me.cboTipoFactura.Name = "cboTipoFactura"
        Me.cboTipoFactura.SelectedIndex = -1
        Me.cboTipoFactura.SelectedItem = Nothing
        Me.cboTipoFactura.Size = New System.Drawing.Size(469, 21)
        Me.cboTipoFactura.TabIndex = 1
        Me.cboTipoFactura.ValueMember = "IDCodigo"
        '
        'lblTipoFactura
        '
        Me.lblTipoFactura.Location = New System.Drawing.Point(22, 31)
        Me.lblTipoFactura.Name = "lblTipoFactura"
        Me.lblTipoFactura.Size = New System.Drawing.Size(113, 13)
        Me.lblTipoFactura.TabIndex = 0
        Me.lblTipoFactura.Text = "Clave Tipo Factura"
        '
        'FraEstados
        '
        Me.FraEstados.Controls.Add(Me.cboEstadoUltOperacion)
        Me.FraEstados.Controls.Add(Me.lblEstadoUltOperacion)
        Me.FraEstados.Controls.Add(Me.cboTipoUltOperacion)
        Me.FraEstados.Controls.Add(Me.lblTipoUltOperacion)
        Me.FraEstados.Controls.Add(Me.chkEnviarSII)
        Me.FraEstados.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraEstados.Location = New System.Drawing.Point(0, 51)
        Me.FraEstados.Name = "FraEstados"
        Me.FraEstados.Size = New System.Drawing.Size(727, 50)
        Me.FraEstados.TabIndex = 1
        Me.FraEstados.TabStop = False
        Me.FraEstados.Text = "Estado de la Factura en SII"
        '
        'cboEstadoUltOperacion
        '
        cboEstadoUltOperacion_DesignTimeLayout.LayoutString = resources.GetString("cboEstadoUltOperacion_DesignTimeLayout.LayoutString")
        Me.cboEstadoUltOperacion.DesignTimeLayout = cboEstadoUltOperacion_DesignTimeLayout
        Me.cboEstadoUltOperacion.DisabledBackColor = System.Drawing.Color.White
        Me.cboEstadoUltOperacion.DisplayMember = "DescCodigo"
        Me.cboEstadoUltOperacion.Enabled = False
        Me.cboEstadoUltOperacion.Location = New System.Drawing.Point(280, 17)
        Me.cboEstadoUltOperacion.Name = "cboEstadoUltOperacion"
        Me.cboEstadoUltOperacion.SelectedIndex = -1
        Me.cboEstadoUltOperacion.SelectedItem = Nothing
        Me.cboEstadoUltOperacion.Size = New System.Drawing.Size(118, 21)
        Me.cboEstadoUltOperacion.TabIndex = 3
        Me.cboEstadoUltOperacion.ValueMember = "IDCodigo"
        '
        'lblEstadoUltOperacion
        '
        Me.lblEstadoUltOperacion.Location = New System.Drawing.Point(233, 21)
        Me.lblEstadoUltOperacion.Name = "lblEstadoUltOperacion"
        Me.lblEstadoUltOperacion.Size = New System.Drawing.Size(45, 13)
        Me.lblEstadoUltOperacion.TabIndex = 2
        Me.lblEstadoUltOperacion.Text = "Estado"
        '
        'cboTipoUltOperacion
        '
        cboTipoUltOperacion_DesignTimeLayout.LayoutString = resources.GetString("cboTipoUltOperacion_DesignTimeLayout.LayoutString")
        Me.cboTipoUltOperacion.DesignTimeLayout = cboTipoUltOperacion_DesignTimeLayout
        Me.cboTipoUltOperacion.DisabledBackColor = System.Drawing.Color.White
        Me.cboTipoUltOperacion.DisplayMember = "DescCodigo"
        Me.cboTipoUltOperacion.Enabled = False
        Me.cboTipoUltOperacion.Location = New System.Drawing.Point(109, 17)
        Me.cboTipoUltOperacion.Name = "cboTipoUltOperacion"
        Me.cboTipoUltOperacion.SelectedIndex = -1
        Me.cboTipoUltOperacion.SelectedItem = Nothing
        Me.cboTipoUltOperacion.Size = New System.Drawing.Size(118, 21)
        Me.cboTipoUltOperacion.TabIndex = 1
        Me.cboTipoUltOperacion.ValueMember = "IDCodigo"
        '
        'lblTipoUltOperacion
        '
        Me.lblTipoUltOperacion.Location = New System.Drawing.Point(12, 21)
        Me.lblTipoUltOperacion.Name = "lblTipoUltOperacion"
        Me.lblTipoUltOperacion.Size = New System.Drawing.Size(93, 13)
        Me.lblTipoUltOperacion.TabIndex = 0
        Me.lblTipoUltOperacion.Text = "Tipo Operación"
        '
        'FraVisor
        '
        Me.FraVisor.Controls.Add(Me.cmdVisor)
        Me.FraVisor.Controls.Add(Me.rbtBaja)
        Me.FraVisor.Controls.Add(Me.rbtModificacion)
        Me.FraVisor.Controls.Add(Me.rbtAlta)
        Me.FraVisor.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraVisor.Location = New System.Drawing.Point(0, 541)
        Me.FraVisor.Name = "FraVisor"
        Me.FraVisor.Size = New System.Drawing.Size(727, 45)
        Me.FraVisor.TabIndex = 5
        Me.FraVisor.TabStop = False
        Me.FraVisor.Text = "Visualización Previa de los datos"
        '
        'cmdVisor
        '
        Me.cmdVisor.Icon = CType(resources.GetObject("cmdVisor.Icon"), System.Drawing.Icon)
        Me.cmdVisor.Location = New System.Drawing.Point(676, 14)
        Me.cmdVisor.Name = "cmdVisor"
        Me.cmdVisor.Size = New System.Drawing.Size(37, 28)
        Me.cmdVisor.TabIndex = 3
        '
        'rbtBaja
        '
        Me.rbtBaja.Location = New System.Drawing.Point(260, 15)
        Me.rbtBaja.Name = "rbtBaja"
        Me.rbtBaja.Size = New System.Drawing.Size(101, 23)
        Me.rbtBaja.TabIndex = 2
        Me.rbtBaja.Text = "Baja"
        '
        'rbtModificacion
        '
        Me.rbtModificacion.Location = New System.Drawing.Point(112, 15)
        Me.rbtModificacion.Name = "rbtModificacion"
        Me.rbtModificacion.Size = New System.Drawing.Size(101, 23)
        Me.rbtModificacion.TabIndex = 1
        Me.rbtModificacion.Text = "Modificación"
        '
        'rbtAlta
        '
        Me.rbtAlta.Checked = True
        Me.rbtAlta.Location = New System.Drawing.Point(22, 15)
        Me.rbtAlta.Name = "rbtAlta"
        Me.rbtAlta.Size = New System.Drawing.Size(59, 23)
        Me.rbtAlta.TabIndex = 0
        Me.rbtAlta.TabStop = True
        Me.rbtAlta.Text = "Alta"
        '
        'chkDevolucionIvaViajeros
        '
        Me.chkDevolucionIvaViajeros.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDevolucionIvaViajeros.Location = New System.Drawing.Point(25, 221)
        Me.chkDevolucionIvaViajeros.Name = "chkDevolucionIvaViajeros"
        Me.chkDevolucionIvaViajeros.Size = New System.Drawing.Size(166, 23)
        Me.chkDevolucionIvaViajeros.TabIndex = 9
        Me.chkDevolucionIvaViajeros.Text = "Devolución IVA Viajeros"
        '
        'frmModificarDatosSII
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(727, 644)
        Me.Controls.Add(Me.FraClasificacion)
        Me.Controls.Add(Me.FraVisor)
        Me.Controls.Add(Me.FraFechas)
        Me.Controls.Add(Me.FraIdentificacionContraparte)
        Me.Controls.Add(Me.FraEstados)
        Me.Controls.Add(Me.FraDatosGenerales)
        Me.Controls.Add(Me.pnlBottom)
        Me.Name = "frmModificarDatosSII"
        Me.Text = "Modificar Datos SII en Factura"
        Me.pnlBottom.ResumeLayout(False)
        Me.FraDatosGenerales.ResumeLayout(False)
        Me.FraDatosGenerales.PerformLayout()
        CType(Me.cboPeriodo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraIdentificacionContraparte.ResumeLayout(False)
        Me.FraIdentificacionContraparte.PerformLayout()
        CType(Me.cboTipoDocIdentificativo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraFechas.ResumeLayout(False)
        Me.FraFechas.PerformLayout()
        Me.FraClasificacion.ResumeLayout(False)
        Me.FraClasificacion.PerformLayout()
        CType(Me.cboEntidadSucedida, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboRegimenEspecial2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboRegimenEspecial1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboRegimenEspecial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTipoFactura, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraEstados.ResumeLayout(False)
        Me.FraEstados.PerformLayout()
        CType(Me.cboEstadoUltOperacion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTipoUltOperacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraVisor.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents FraDatosGenerales As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblPeriodo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FraIdentificacionContraparte As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FraFechas As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FraClasificacion As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents txtNumFactura As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblNumFactura As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtEjercicio As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtRazonSocial As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblRazonSocial As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboTipoDocIdentificativo As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblTipoDocumentoIdentificativo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtCIF As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblCIF As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboTipoFactura As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblTipoFactura As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboRegimenEspecial2 As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cboRegimenEspecial1 As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cboRegimenEspecial As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblRegimenEspecial2 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblRegimenEspecial1 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblRegimenEspecial As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents chkEnviarSII As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkCensadoAEAT As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkEmitidaPorTerceros As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents lblFechaRegContable As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxFechaParaDeclaracion As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblFechaParaDeclaracion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxFechaExpedicion As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblFechaExpedicion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxFechaRegContable As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents cbxFechaOperacion As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblFechaOperacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FraEstados As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents chkDeclarada As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkContabilizada As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents cboEstadoUltOperacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblEstadoUltOperacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboTipoUltOperacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblTipoUltOperacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents chkFechaDistintaFactura As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents cboPeriodo As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents chkSustitutiva As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents lblFacturaRectificada As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FraVisor As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents cmdVisor As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents rbtBaja As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents rbtModificacion As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents rbtAlta As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents AdvIDFacturaRectificada As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents chkCupon As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkEmitidaPorTercerosDN As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents cboEntidadSucedida As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblEntidadSucedida As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents chkDevolucionIvaViajeros As Cyrinex.Expertis.Engine.UI.CheckBox

End Class
