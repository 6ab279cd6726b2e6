<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSaldoFinalCajaTPV
    Inherits System.Windows.Forms.Form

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSaldoFinalCajaTPV))
        Dim GridFraccion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GrdFormasPago_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.FrmSaldos = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.NtbDiferencia = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.LblDiferencia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.NtbSaldoFinal = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.NtbSaldoInicial = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.LblSaldoFinal = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblSaldoInicial = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TxtCaja = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblFecha = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblCaja = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ClbFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.FraDatosHoras = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.txtVendedor = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.cbxHoraHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.cbxHoraDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblHoraHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblHoraDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblIDVendedor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ImgLstButtons = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.GridFraccion = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.pnlTotal = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.lblTotal = New Cyrinex.Expertis.Engine.UI.Label()
        Me.nbxTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.FraQuebranto = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.pnlFill = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FraFormasPago = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.GrdFormasPago = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.PnlTotalFormasPago = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.LblTotalFP = New Cyrinex.Expertis.Engine.UI.Label()
        Me.NtbTotalFP = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.pnlNumPad = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.BtnClear = New Cyrinex.Expertis.Engine.UI.Button()
        Me.BtnDosPuntos = New Cyrinex.Expertis.Engine.UI.Button()
        Me.BtnComa = New Cyrinex.Expertis.Engine.UI.Button()
        Me.TxtInputData = New System.Windows.Forms.TextBox()
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.btnOK = New Cyrinex.Expertis.Engine.UI.Button()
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
        Me.BtnNum4 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.FrmSaldos.SuspendLayout()
        Me.FraDatosHoras.SuspendLayout()
        CType(Me.GridFraccion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTotal.SuspendLayout()
        Me.FraQuebranto.SuspendLayout()
        Me.pnlFill.SuspendLayout()
        Me.FraFormasPago.SuspendLayout()
        CType(Me.GrdFormasPago, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlTotalFormasPago.SuspendLayout()
        Me.pnlNumPad.SuspendLayout()
        Me.PnlButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrmSaldos
        '
        Me.FrmSaldos.Controls.Add(Me.NtbDiferencia)
        Me.FrmSaldos.Controls.Add(Me.LblDiferencia)
        Me.FrmSaldos.Controls.Add(Me.NtbSaldoFinal)
        Me.FrmSaldos.Controls.Add(Me.NtbSaldoInicial)
        Me.FrmSaldos.Controls.Add(Me.LblSaldoFinal)
        Me.FrmSaldos.Controls.Add(Me.LblSaldoInicial)
        Me.FrmSaldos.Controls.Add(Me.TxtCaja)
        Me.FrmSaldos.Controls.Add(Me.LblFecha)
        Me.FrmSaldos.Controls.Add(Me.LblCaja)
        Me.FrmSaldos.Controls.Add(Me.ClbFecha)
        Me.FrmSaldos.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmSaldos.Location = New System.Drawing.Point(0, 0)
        Me.FrmSaldos.Name = "FrmSaldos"
        Me.FrmSaldos.Size = New System.Drawing.Size(822, 102)
        Me.FrmSaldos.TabIndex = 0
        Me.FrmSaldos.TabStop = False
        Me.FrmSaldos.Text = "Saldos"
        '
        'NtbDiferencia
        '
        Me.NtbDiferencia.DisabledBackColor = System.Drawing.Color.White
        Me.NtbDiferencia.Enabled = False
        Me.NtbDiferencia.Location = New System.Drawing.Point(653, 71)
        Me.NtbDiferencia.Name = "NtbDiferencia"
        Me.NtbDiferencia.Size = New System.Drawing.Size(166, 21)
        Me.NtbDiferencia.TabIndex = 5
        '
        'LblDiferencia
        '
        Me.LblDiferencia.Location = New System.Drawing.Point(573, 75)
        Me.LblDiferencia.Name = "LblDiferencia"
        Me.LblDiferencia.Size = New System.Drawing.Size(65, 13)
        Me.LblDiferencia.TabIndex = 7
        Me.LblDiferencia.Text = "Diferencia"
        '
        'NtbSaldoFinal
        '
        Me.NtbSaldoFinal.AccessibleDescription = "F6"
        Me.NtbSaldoFinal.DisabledBackColor = System.Drawing.Color.White
        Me.NtbSaldoFinal.Location = New System.Drawing.Point(653, 45)
        Me.NtbSaldoFinal.Name = "NtbSaldoFinal"
        Me.NtbSaldoFinal.Size = New System.Drawing.Size(166, 21)
        Me.NtbSaldoFinal.TabIndex = 4
        Me.NtbSaldoFinal.Tag = "117"
        '
        'NtbSaldoInicial
        '
        Me.NtbSaldoInicial.DisabledBackColor = System.Drawing.Color.White
        Me.NtbSaldoInicial.Enabled = False
        Me.NtbSaldoInicial.Location = New System.Drawing.Point(653, 17)
        Me.NtbSaldoInicial.Name = "NtbSaldoInicial"
        Me.NtbSaldoInicial.Size = New System.Drawing.Size(166, 21)
        Me.NtbSaldoInicial.TabIndex = 3
        '
        'LblSaldoFinal
        '
        Me.LblSaldoFinal.Location = New System.Drawing.Point(573, 49)
        Me.LblSaldoFinal.Name = "LblSaldoFinal"
        Me.LblSaldoFinal.Size = New System.Drawing.Size(69, 13)
        Me.LblSaldoFinal.TabIndex = 5
        Me.LblSaldoFinal.Text = "Saldo Final"
        '
        'LblSaldoInicial
        '
        Me.LblSaldoInicial.Location = New System.Drawing.Point(573, 21)
        Me.LblSaldoInicial.Name = "LblSaldoInicial"
        Me.LblSaldoInicial.Size = New System.Drawing.Size(77, 13)
        Me.LblSaldoInicial.TabIndex = 4
        Me.LblSaldoInicial.Text = "Saldo Inicial"
        '
        'TxtCaja
        '
        Me.TxtCaja.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCaja.Enabled = False
        Me.TxtCaja.Location = New System.Drawing.Point(95, 17)
        Me.TxtCaja.Name = "TxtCaja"
        Me.TxtCaja.Size = New System.Drawing.Size(157, 21)
        Me.TxtCaja.TabIndex = 1
        '
        'LblFecha
        '
        Me.LblFecha.Location = New System.Drawing.Point(5, 48)
        Me.LblFecha.Name = "LblFecha"
        Me.LblFecha.Size = New System.Drawing.Size(40, 13)
        Me.LblFecha.TabIndex = 2
        Me.LblFecha.Text = "Fecha"
        '
        'LblCaja
        '
        Me.LblCaja.Location = New System.Drawing.Point(5, 21)
        Me.LblCaja.Name = "LblCaja"
        Me.LblCaja.Size = New System.Drawing.Size(34, 13)
        Me.LblCaja.TabIndex = 1
        Me.LblCaja.Text = "Caja"
        '
        'ClbFecha
        '
        Me.ClbFecha.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFecha.Enabled = False
        Me.ClbFecha.Location = New System.Drawing.Point(95, 45)
        Me.ClbFecha.Name = "ClbFecha"
        Me.ClbFecha.ShowDropDown = False
        Me.ClbFecha.Size = New System.Drawing.Size(157, 21)
        Me.ClbFecha.TabIndex = 2
        '
        'FraDatosHoras
        '
        Me.FraDatosHoras.Controls.Add(Me.txtVendedor)
        Me.FraDatosHoras.Controls.Add(Me.cbxHoraHasta)
        Me.FraDatosHoras.Controls.Add(Me.cbxHoraDesde)
        Me.FraDatosHoras.Controls.Add(Me.lblHoraHasta)
        Me.FraDatosHoras.Controls.Add(Me.lblHoraDesde)
        Me.FraDatosHoras.Controls.Add(Me.lblIDVendedor)
        Me.FraDatosHoras.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraDatosHoras.Location = New System.Drawing.Point(0, 102)
        Me.FraDatosHoras.Name = "FraDatosHoras"
        Me.FraDatosHoras.Size = New System.Drawing.Size(822, 49)
        Me.FraDatosHoras.TabIndex = 1
        Me.FraDatosHoras.TabStop = False
        '
        'txtVendedor
        '
        Me.txtVendedor.DisabledBackColor = System.Drawing.Color.White
        Me.txtVendedor.Enabled = False
        Me.txtVendedor.Location = New System.Drawing.Point(95, 18)
        Me.txtVendedor.Name = "txtVendedor"
        Me.txtVendedor.Size = New System.Drawing.Size(157, 21)
        Me.txtVendedor.TabIndex = 11
        '
        'cbxHoraHasta
        '
        Me.cbxHoraHasta.AccessibleDescription = "F7"
        Me.cbxHoraHasta.CustomFormat = "HH:mm"
        Me.cbxHoraHasta.DateFormat = Janus.Windows.CalendarCombo.DateFormat.None
        Me.cbxHoraHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxHoraHasta.EditStyle = Janus.Windows.CalendarCombo.EditStyle.DropDownList
        Me.cbxHoraHasta.Location = New System.Drawing.Point(772, 18)
        Me.cbxHoraHasta.Name = "cbxHoraHasta"
        Me.cbxHoraHasta.ShowDropDown = False
        Me.cbxHoraHasta.Size = New System.Drawing.Size(48, 21)
        Me.cbxHoraHasta.TabIndex = 2
        Me.cbxHoraHasta.Tag = "118"
        '
        'cbxHoraDesde
        '
        Me.cbxHoraDesde.CustomFormat = "HH:mm"
        Me.cbxHoraDesde.DateFormat = Janus.Windows.CalendarCombo.DateFormat.None
        Me.cbxHoraDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxHoraDesde.EditStyle = Janus.Windows.CalendarCombo.EditStyle.DropDownList
        Me.cbxHoraDesde.Enabled = False
        Me.cbxHoraDesde.Location = New System.Drawing.Point(653, 18)
        Me.cbxHoraDesde.Name = "cbxHoraDesde"
        Me.cbxHoraDesde.ShowDropDown = False
        Me.cbxHoraDesde.Size = New System.Drawing.Size(48, 21)
        Me.cbxHoraDesde.TabIndex = 1
        '
        'lblHoraHasta
        '
        Me.lblHoraHasta.Location = New System.Drawing.Point(706, 22)
        Me.lblHoraHasta.Name = "lblHoraHasta"
        Me.lblHoraHasta.Size = New System.Drawing.Size(70, 13)
        Me.lblHoraHasta.TabIndex = 10
        Me.lblHoraHasta.Text = "Hora Hasta"
        '
        'lblHoraDesde
        '
        Me.lblHoraDesde.Location = New System.Drawing.Point(573, 22)
        Me.lblHoraDesde.Name = "lblHoraDesde"
        Me.lblHoraDesde.Size = New System.Drawing.Size(74, 13)
        Me.lblHoraDesde.TabIndex = 8
        Me.lblHoraDesde.Text = "Hora Desde"
        '
        'lblIDVendedor
        '
        Me.lblIDVendedor.Location = New System.Drawing.Point(7, 22)
        Me.lblIDVendedor.Name = "lblIDVendedor"
        Me.lblIDVendedor.Size = New System.Drawing.Size(62, 13)
        Me.lblIDVendedor.TabIndex = 5
        Me.lblIDVendedor.Text = "Vendedor"
        '
        'ImgLstButtons
        '
        Me.ImgLstButtons.ImageStream = CType(resources.GetObject("ImgLstButtons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgLstButtons.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgLstButtons.Images.SetKeyName(0, "find_again.ico")
        Me.ImgLstButtons.Images.SetKeyName(1, "check2.ico")
        '
        'BtnCancelar
        '
        Me.BtnCancelar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
        Me.BtnCancelar.ImageIndex = 1
        Me.BtnCancelar.ImageList = Me.ImgList
        Me.BtnCancelar.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Far
        Me.BtnCancelar.Location = New System.Drawing.Point(118, 3)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(100, 55)
        Me.BtnCancelar.TabIndex = 10
        Me.BtnCancelar.Tag = "123"
        Me.BtnCancelar.Text = "Cancelar"
        Me.BtnCancelar.ToolTipText = "F12"
        Me.BtnCancelar.UseThemes = True
        Me.BtnCancelar.VisualStyle = Janus.Windows.UI.VisualStyle.TabletPC
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "")
        Me.ImgList.Images.SetKeyName(1, "")
        '
        'BtnAceptar
        '
        Me.BtnAceptar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
        Me.BtnAceptar.ImageIndex = 0
        Me.BtnAceptar.ImageList = Me.ImgList
        Me.BtnAceptar.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Far
        Me.BtnAceptar.Location = New System.Drawing.Point(5, 3)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(105, 55)
        Me.BtnAceptar.TabIndex = 9
        Me.BtnAceptar.Tag = "122"
        Me.BtnAceptar.Text = "Aceptar"
        Me.BtnAceptar.ToolTipText = "F11"
        Me.BtnAceptar.UseThemes = True
        Me.BtnAceptar.VisualStyle = Janus.Windows.UI.VisualStyle.TabletPC
        '
        'GridFraccion
        '
        Me.GridFraccion.AccessibleDescription = "F8"
        Me.GridFraccion.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridFraccion.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridFraccion.AlternatingColors = True
        GridFraccion_DesignTimeLayout.LayoutString = resources.GetString("GridFraccion_DesignTimeLayout.LayoutString")
        Me.GridFraccion.DesignTimeLayout = GridFraccion_DesignTimeLayout
        Me.GridFraccion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridFraccion.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextColumn
        Me.GridFraccion.EntityName = ""
        Me.GridFraccion.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridFraccion.Location = New System.Drawing.Point(3, 17)
        Me.GridFraccion.Name = "GridFraccion"
        Me.GridFraccion.PrimaryDataFields = ""
        Me.GridFraccion.SecondaryDataFields = ""
        Me.GridFraccion.Size = New System.Drawing.Size(277, 293)
        Me.GridFraccion.TabIndex = 0
        Me.GridFraccion.Tag = "119"
        Me.GridFraccion.ViewName = ""
        '
        'pnlTotal
        '
        Me.pnlTotal.Controls.Add(Me.lblTotal)
        Me.pnlTotal.Controls.Add(Me.nbxTotal)
        Me.pnlTotal.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlTotal.Enabled = False
        Me.pnlTotal.Location = New System.Drawing.Point(3, 310)
        Me.pnlTotal.Name = "pnlTotal"
        Me.pnlTotal.Size = New System.Drawing.Size(277, 34)
        Me.pnlTotal.TabIndex = 0
        '
        'lblTotal
        '
        Me.lblTotal.Location = New System.Drawing.Point(150, 9)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(35, 13)
        Me.lblTotal.TabIndex = 6
        Me.lblTotal.Text = "Total"
        '
        'nbxTotal
        '
        Me.nbxTotal.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotal.Location = New System.Drawing.Point(185, 5)
        Me.nbxTotal.Name = "nbxTotal"
        Me.nbxTotal.Size = New System.Drawing.Size(86, 21)
        Me.nbxTotal.TabIndex = 0
        '
        'FraQuebranto
        '
        Me.FraQuebranto.Controls.Add(Me.GridFraccion)
        Me.FraQuebranto.Controls.Add(Me.pnlTotal)
        Me.FraQuebranto.Dock = System.Windows.Forms.DockStyle.Left
        Me.FraQuebranto.Location = New System.Drawing.Point(0, 0)
        Me.FraQuebranto.Name = "FraQuebranto"
        Me.FraQuebranto.Size = New System.Drawing.Size(283, 347)
        Me.FraQuebranto.TabIndex = 0
        Me.FraQuebranto.TabStop = False
        Me.FraQuebranto.Text = "Efectivo"
        '
        'pnlFill
        '
        Me.pnlFill.Controls.Add(Me.FraFormasPago)
        Me.pnlFill.Controls.Add(Me.FraQuebranto)
        Me.pnlFill.Controls.Add(Me.pnlNumPad)
        Me.pnlFill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFill.Location = New System.Drawing.Point(0, 151)
        Me.pnlFill.Name = "pnlFill"
        Me.pnlFill.Size = New System.Drawing.Size(822, 347)
        Me.pnlFill.TabIndex = 11
        '
        'FraFormasPago
        '
        Me.FraFormasPago.Controls.Add(Me.GrdFormasPago)
        Me.FraFormasPago.Controls.Add(Me.PnlTotalFormasPago)
        Me.FraFormasPago.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraFormasPago.Location = New System.Drawing.Point(283, 0)
        Me.FraFormasPago.Name = "FraFormasPago"
        Me.FraFormasPago.Size = New System.Drawing.Size(315, 347)
        Me.FraFormasPago.TabIndex = 2
        Me.FraFormasPago.TabStop = False
        Me.FraFormasPago.Text = "Otras Formas Pago"
        '
        'GrdFormasPago
        '
        Me.GrdFormasPago.AccessibleDescription = "F9"
        Me.GrdFormasPago.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdFormasPago.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdFormasPago.AlternatingColors = True
        GrdFormasPago_DesignTimeLayout.LayoutString = resources.GetString("GrdFormasPago_DesignTimeLayout.LayoutString")
        Me.GrdFormasPago.DesignTimeLayout = GrdFormasPago_DesignTimeLayout
        Me.GrdFormasPago.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdFormasPago.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextColumn
        Me.GrdFormasPago.EntityName = Nothing
        Me.GrdFormasPago.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdFormasPago.Location = New System.Drawing.Point(3, 17)
        Me.GrdFormasPago.Name = "GrdFormasPago"
        Me.GrdFormasPago.PrimaryDataFields = Nothing
        Me.GrdFormasPago.SecondaryDataFields = Nothing
        Me.GrdFormasPago.Size = New System.Drawing.Size(309, 293)
        Me.GrdFormasPago.TabIndex = 0
        Me.GrdFormasPago.Tag = "120"
        Me.GrdFormasPago.ViewName = Nothing
        '
        'PnlTotalFormasPago
        '
        Me.PnlTotalFormasPago.Controls.Add(Me.LblTotalFP)
        Me.PnlTotalFormasPago.Controls.Add(Me.NtbTotalFP)
        Me.PnlTotalFormasPago.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlTotalFormasPago.Enabled = False
        Me.PnlTotalFormasPago.Location = New System.Drawing.Point(3, 310)
        Me.PnlTotalFormasPago.Name = "PnlTotalFormasPago"
        Me.PnlTotalFormasPago.Size = New System.Drawing.Size(309, 34)
        Me.PnlTotalFormasPago.TabIndex = 1
        '
        'LblTotalFP
        '
        Me.LblTotalFP.Location = New System.Drawing.Point(181, 9)
        Me.LblTotalFP.Name = "LblTotalFP"
        Me.LblTotalFP.Size = New System.Drawing.Size(35, 13)
        Me.LblTotalFP.TabIndex = 6
        Me.LblTotalFP.Text = "Total"
        '
        'NtbTotalFP
        '
        Me.NtbTotalFP.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTotalFP.Location = New System.Drawing.Point(216, 5)
        Me.NtbTotalFP.Name = "NtbTotalFP"
        Me.NtbTotalFP.Size = New System.Drawing.Size(86, 21)
        Me.NtbTotalFP.TabIndex = 0
        '
        'pnlNumPad
        '
        Me.pnlNumPad.Controls.Add(Me.BtnClear)
        Me.pnlNumPad.Controls.Add(Me.BtnDosPuntos)
        Me.pnlNumPad.Controls.Add(Me.BtnComa)
        Me.pnlNumPad.Controls.Add(Me.TxtInputData)
        Me.pnlNumPad.Controls.Add(Me.PnlButtons)
        Me.pnlNumPad.Controls.Add(Me.btnOK)
        Me.pnlNumPad.Controls.Add(Me.BtnClearE)
        Me.pnlNumPad.Controls.Add(Me.BtnNum1)
        Me.pnlNumPad.Controls.Add(Me.BtnNum9)
        Me.pnlNumPad.Controls.Add(Me.BtnNum0)
        Me.pnlNumPad.Controls.Add(Me.BtnNum8)
        Me.pnlNumPad.Controls.Add(Me.BtnNum7)
        Me.pnlNumPad.Controls.Add(Me.BtnNum3)
        Me.pnlNumPad.Controls.Add(Me.BtnNum2)
        Me.pnlNumPad.Controls.Add(Me.BtnNum6)
        Me.pnlNumPad.Controls.Add(Me.BtnNum5)
        Me.pnlNumPad.Controls.Add(Me.BtnNum4)
        Me.pnlNumPad.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlNumPad.Location = New System.Drawing.Point(598, 0)
        Me.pnlNumPad.Name = "pnlNumPad"
        Me.pnlNumPad.Size = New System.Drawing.Size(224, 347)
        Me.pnlNumPad.TabIndex = 1
        '
        'BtnClear
        '
        Me.BtnClear.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClear.Location = New System.Drawing.Point(63, 225)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(47, 55)
        Me.BtnClear.TabIndex = 48
        Me.BtnClear.TabStop = False
        Me.BtnClear.Tag = "C"
        Me.BtnClear.Text = "C"
        Me.BtnClear.UseThemes = True
        Me.BtnClear.VisualStyle = Janus.Windows.UI.VisualStyle.TabletPC
        '
        'BtnDosPuntos
        '
        Me.BtnDosPuntos.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDosPuntos.Location = New System.Drawing.Point(171, 103)
        Me.BtnDosPuntos.Name = "BtnDosPuntos"
        Me.BtnDosPuntos.Size = New System.Drawing.Size(47, 55)
        Me.BtnDosPuntos.TabIndex = 47
        Me.BtnDosPuntos.TabStop = False
        Me.BtnDosPuntos.Tag = ":"
        Me.BtnDosPuntos.Text = ":"
        Me.BtnDosPuntos.UseThemes = True
        Me.BtnDosPuntos.VisualStyle = Janus.Windows.UI.VisualStyle.TabletPC
        '
        'BtnComa
        '
        Me.BtnComa.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnComa.Location = New System.Drawing.Point(171, 42)
        Me.BtnComa.Name = "BtnComa"
        Me.BtnComa.Size = New System.Drawing.Size(47, 55)
        Me.BtnComa.TabIndex = 46
        Me.BtnComa.TabStop = False
        Me.BtnComa.Tag = ","
        Me.BtnComa.Text = ","
        Me.BtnComa.UseThemes = True
        Me.BtnComa.VisualStyle = Janus.Windows.UI.VisualStyle.TabletPC
        '
        'TxtInputData
        '
        Me.TxtInputData.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtInputData.Location = New System.Drawing.Point(5, 6)
        Me.TxtInputData.Name = "TxtInputData"
        Me.TxtInputData.ReadOnly = True
        Me.TxtInputData.Size = New System.Drawing.Size(214, 30)
        Me.TxtInputData.TabIndex = 45
        Me.TxtInputData.TabStop = False
        Me.TxtInputData.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 284)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(224, 63)
        Me.PnlButtons.TabIndex = 16
        '
        'btnOK
        '
        Me.btnOK.AccessibleDescription = ""
        Me.btnOK.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.ImageIndex = 0
        Me.btnOK.ImageList = Me.ImgList
        Me.btnOK.Location = New System.Drawing.Point(171, 225)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(47, 55)
        Me.btnOK.TabIndex = 15
        Me.btnOK.TabStop = False
        Me.btnOK.Tag = "ACEPTAR"
        Me.btnOK.ToolTipText = "F10"
        Me.btnOK.UseThemes = True
        Me.btnOK.VisualStyle = Janus.Windows.UI.VisualStyle.TabletPC
        '
        'BtnClearE
        '
        Me.BtnClearE.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClearE.Location = New System.Drawing.Point(118, 225)
        Me.BtnClearE.Name = "BtnClearE"
        Me.BtnClearE.Size = New System.Drawing.Size(47, 55)
        Me.BtnClearE.TabIndex = 14
        Me.BtnClearE.TabStop = False
        Me.BtnClearE.Tag = "CE"
        Me.BtnClearE.Text = "CE"
        Me.BtnClearE.UseThemes = True
        Me.BtnClearE.VisualStyle = Janus.Windows.UI.VisualStyle.TabletPC
        '
        'BtnNum1
        '
        Me.BtnNum1.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum1.Location = New System.Drawing.Point(5, 164)
        Me.BtnNum1.Name = "BtnNum1"
        Me.BtnNum1.Size = New System.Drawing.Size(47, 55)
        Me.BtnNum1.TabIndex = 8
        Me.BtnNum1.TabStop = False
        Me.BtnNum1.Tag = "1"
        Me.BtnNum1.Text = "1"
        Me.BtnNum1.UseThemes = True
        Me.BtnNum1.VisualStyle = Janus.Windows.UI.VisualStyle.TabletPC
        '
        'BtnNum9
        '
        Me.BtnNum9.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum9.Location = New System.Drawing.Point(118, 42)
        Me.BtnNum9.Name = "BtnNum9"
        Me.BtnNum9.Size = New System.Drawing.Size(47, 55)
        Me.BtnNum9.TabIndex = 2
        Me.BtnNum9.TabStop = False
        Me.BtnNum9.Tag = "9"
        Me.BtnNum9.Text = "9"
        Me.BtnNum9.UseThemes = True
        Me.BtnNum9.VisualStyle = Janus.Windows.UI.VisualStyle.TabletPC
        '
        'BtnNum0
        '
        Me.BtnNum0.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum0.Location = New System.Drawing.Point(5, 225)
        Me.BtnNum0.Name = "BtnNum0"
        Me.BtnNum0.Size = New System.Drawing.Size(47, 55)
        Me.BtnNum0.TabIndex = 12
        Me.BtnNum0.TabStop = False
        Me.BtnNum0.Tag = "0"
        Me.BtnNum0.Text = "0"
        Me.BtnNum0.UseThemes = True
        Me.BtnNum0.VisualStyle = Janus.Windows.UI.VisualStyle.TabletPC
        '
        'BtnNum8
        '
        Me.BtnNum8.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum8.Location = New System.Drawing.Point(63, 42)
        Me.BtnNum8.Name = "BtnNum8"
        Me.BtnNum8.Size = New System.Drawing.Size(47, 55)
        Me.BtnNum8.TabIndex = 1
        Me.BtnNum8.TabStop = False
        Me.BtnNum8.Tag = "8"
        Me.BtnNum8.Text = "8"
        Me.BtnNum8.UseThemes = True
        Me.BtnNum8.VisualStyle = Janus.Windows.UI.VisualStyle.TabletPC
        '
        'BtnNum7
        '
        Me.BtnNum7.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum7.Location = New System.Drawing.Point(5, 42)
        Me.BtnNum7.Name = "BtnNum7"
        Me.BtnNum7.Size = New System.Drawing.Size(47, 55)
        Me.BtnNum7.TabIndex = 0
        Me.BtnNum7.TabStop = False
        Me.BtnNum7.Tag = "7"
        Me.BtnNum7.Text = "7"
        Me.BtnNum7.UseThemes = True
        Me.BtnNum7.VisualStyle = Janus.Windows.UI.VisualStyle.TabletPC
        '
        'BtnNum3
        '
        Me.BtnNum3.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum3.Location = New System.Drawing.Point(118, 164)
        Me.BtnNum3.Name = "BtnNum3"
        Me.BtnNum3.Size = New System.Drawing.Size(47, 55)
        Me.BtnNum3.TabIndex = 10
        Me.BtnNum3.TabStop = False
        Me.BtnNum3.Tag = "3"
        Me.BtnNum3.Text = "3"
        Me.BtnNum3.UseThemes = True
        Me.BtnNum3.VisualStyle = Janus.Windows.UI.VisualStyle.TabletPC
        '
        'BtnNum2
        '
        Me.BtnNum2.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum2.Location = New System.Drawing.Point(63, 164)
        Me.BtnNum2.Name = "BtnNum2"
        Me.BtnNum2.Size = New System.Drawing.Size(47, 55)
        Me.BtnNum2.TabIndex = 9
        Me.BtnNum2.TabStop = False
        Me.BtnNum2.Tag = "2"
        Me.BtnNum2.Text = "2"
        Me.BtnNum2.UseThemes = True
        Me.BtnNum2.VisualStyle = Janus.Windows.UI.VisualStyle.TabletPC
        '
        'BtnNum6
        '
        Me.BtnNum6.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum6.Location = New System.Drawing.Point(118, 103)
        Me.BtnNum6.Name = "BtnNum6"
        Me.BtnNum6.Size = New System.Drawing.Size(47, 55)
        Me.BtnNum6.TabIndex = 6
        Me.BtnNum6.TabStop = False
        Me.BtnNum6.Tag = "6"
        Me.BtnNum6.Text = "6"
        Me.BtnNum6.UseThemes = True
        Me.BtnNum6.VisualStyle = Janus.Windows.UI.VisualStyle.TabletPC
        '
        'BtnNum5
        '
        Me.BtnNum5.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum5.Location = New System.Drawing.Point(63, 103)
        Me.BtnNum5.Name = "BtnNum5"
        Me.BtnNum5.Size = New System.Drawing.Size(47, 55)
        Me.BtnNum5.TabIndex = 5
        Me.BtnNum5.TabStop = False
        Me.BtnNum5.Tag = "5"
        Me.BtnNum5.Text = "5"
        Me.BtnNum5.UseThemes = True
        Me.BtnNum5.VisualStyle = Janus.Windows.UI.VisualStyle.TabletPC
        '
        'BtnNum4
        '
        Me.BtnNum4.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum4.Location = New System.Drawing.Point(5, 103)
        Me.BtnNum4.Name = "BtnNum4"
        Me.BtnNum4.Size = New System.Drawing.Size(47, 55)
        Me.BtnNum4.TabIndex = 4
        Me.BtnNum4.TabStop = False
        Me.BtnNum4.Tag = "4"
        Me.BtnNum4.Text = "4"
        Me.BtnNum4.UseThemes = True
        Me.BtnNum4.VisualStyle = Janus.Windows.UI.VisualStyle.TabletPC
        '
        'frmSaldoFinalCajaTPV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(822, 498)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlFill)
        Me.Controls.Add(Me.FraDatosHoras)
        Me.Controls.Add(Me.FrmSaldos)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmSaldoFinalCajaTPV"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cierre Sesión..."
        Me.FrmSaldos.ResumeLayout(False)
        Me.FrmSaldos.PerformLayout()
        Me.FraDatosHoras.ResumeLayout(False)
        Me.FraDatosHoras.PerformLayout()
        CType(Me.GridFraccion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTotal.ResumeLayout(False)
        Me.pnlTotal.PerformLayout()
        Me.FraQuebranto.ResumeLayout(False)
        Me.pnlFill.ResumeLayout(False)
        Me.FraFormasPago.ResumeLayout(False)
        CType(Me.GrdFormasPago, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlTotalFormasPago.ResumeLayout(False)
        Me.PnlTotalFormasPago.PerformLayout()
        Me.pnlNumPad.ResumeLayout(False)
        Me.pnlNumPad.PerformLayout()
        Me.PnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents NtbDiferencia As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblDiferencia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbSaldoInicial As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblSaldoFinal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblSaldoInicial As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtCaja As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCaja As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFecha As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblHoraHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblHoraDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblIDVendedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlTotal As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents lblTotal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents nbxTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents pnlFill As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlNumPad As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents btnOK As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnClearE As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum1 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum9 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum0 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum8 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum7 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum3 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum2 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum6 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum5 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum4 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents ImgLstButtons As System.Windows.Forms.ImageList
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents TxtInputData As System.Windows.Forms.TextBox
    Friend WithEvents PnlTotalFormasPago As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents LblTotalFP As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbTotalFP As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents FraFormasPago As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents GrdFormasPago As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents FrmSaldos As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents NtbSaldoFinal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents FraDatosHoras As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents cbxHoraHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents cbxHoraDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents GridFraccion As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents FraQuebranto As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents txtVendedor As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents BtnComa As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnDosPuntos As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnClear As Cyrinex.Expertis.Engine.UI.Button

End Class
