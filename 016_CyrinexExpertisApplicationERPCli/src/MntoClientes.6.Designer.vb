Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine.UI
Partial Public Class MntoClientes
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        Dim cboAgrupOT_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiAgrupFactura_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiAgrupAlbaran_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiAgrupPedido_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboAgrupOTObra_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiAgrupFacturaObra_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim FwIAgrupAlbaranObra_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiFormaDePago_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim FwiBancoPropio_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiCondicionDePago_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiDiasDePago_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiIDTipoMoneda_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiIDTipoIVA_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbPermisoFactElec_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxSerieCargos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoClientes))
        Me.frmAgrupaciones.Location = New System.Drawing.Point(3, 0)
        Me.frmAgrupaciones.Name = "frmAgrupaciones"
        Me.frmAgrupaciones.Size = New System.Drawing.Size(222, 189)
        Me.frmAgrupaciones.TabIndex = 4
        Me.frmAgrupaciones.TabStop = False
        Me.frmAgrupaciones.Text = "Agrupaciones"
        Me.TryDataBinding(Me.cboAgrupOT, New System.Windows.Forms.Binding("Value", Me, "AgrupOT", True))
        cboAgrupOT_DesignTimeLayout.LayoutString = resources.GetString("cboAgrupOT_DesignTimeLayout.LayoutString")
        Me.cboAgrupOT.DesignTimeLayout = cboAgrupOT_DesignTimeLayout
        Me.cboAgrupOT.DisabledBackColor = System.Drawing.Color.White
        Me.cboAgrupOT.DisplayMember = "Text"
        Me.cboAgrupOT.Location = New System.Drawing.Point(104, 87)
        Me.cboAgrupOT.Name = "cboAgrupOT"
        Me.cboAgrupOT.SelectedIndex = -1
        Me.cboAgrupOT.SelectedItem = Nothing
        Me.cboAgrupOT.Size = New System.Drawing.Size(113, 21)
        Me.cboAgrupOT.TabIndex = 165
        Me.cboAgrupOT.ValueMember = "Value"
        Me.LblAgrupOT.Location = New System.Drawing.Point(4, 91)
        Me.LblAgrupOT.Name = "LblAgrupOT"
        Me.LblAgrupOT.Size = New System.Drawing.Size(58, 13)
        Me.LblAgrupOT.TabIndex = 164
        Me.LblAgrupOT.Text = "OT por..."
        Me.lblfwiAgrupFactura.Location = New System.Drawing.Point(3, 67)
        Me.lblfwiAgrupFactura.Name = "lblfwiAgrupFactura"
        Me.lblfwiAgrupFactura.Size = New System.Drawing.Size(84, 13)
        Me.lblfwiAgrupFactura.TabIndex = 107
        Me.lblfwiAgrupFactura.Text = "Factura por..."
        Me.TryDataBinding(Me.fwiAgrupFactura, New System.Windows.Forms.Binding("Value", Me, "AgrupFactura", True))
        fwiAgrupFactura_DesignTimeLayout.LayoutString = resources.GetString("fwiAgrupFactura_DesignTimeLayout.LayoutString")
        Me.fwiAgrupFactura.DesignTimeLayout = fwiAgrupFactura_DesignTimeLayout
        Me.fwiAgrupFactura.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAgrupFactura.DisplayMember = "Text"
        Me.fwiAgrupFactura.Location = New System.Drawing.Point(104, 63)
        Me.fwiAgrupFactura.Name = "fwiAgrupFactura"
        Me.fwiAgrupFactura.PrimaryDataFields = "AgrupFactura"
        Me.fwiAgrupFactura.SecondaryDataFields = "Value"
        Me.fwiAgrupFactura.SelectedIndex = -1
        Me.fwiAgrupFactura.SelectedItem = Nothing
        Me.fwiAgrupFactura.Size = New System.Drawing.Size(113, 21)
        Me.fwiAgrupFactura.TabIndex = 162
        Me.fwiAgrupFactura.ValueMember = "Value"
        Me.lblfwiAgrupAlbaran.Location = New System.Drawing.Point(3, 43)
        Me.lblfwiAgrupAlbaran.Name = "lblfwiAgrupAlbaran"
        Me.lblfwiAgrupAlbaran.Size = New System.Drawing.Size(86, 13)
        Me.lblfwiAgrupAlbaran.TabIndex = 108
        Me.lblfwiAgrupAlbaran.Text = "Albarán por..."
        Me.TryDataBinding(Me.fwiAgrupAlbaran, New System.Windows.Forms.Binding("Value", Me, "AgrupAlbaran", True))
        fwiAgrupAlbaran_DesignTimeLayout.LayoutString = resources.GetString("fwiAgrupAlbaran_DesignTimeLayout.LayoutString")
        Me.fwiAgrupAlbaran.DesignTimeLayout = fwiAgrupAlbaran_DesignTimeLayout
        Me.fwiAgrupAlbaran.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAgrupAlbaran.DisplayMember = "Text"
        Me.fwiAgrupAlbaran.Location = New System.Drawing.Point(104, 39)
        Me.fwiAgrupAlbaran.Name = "fwiAgrupAlbaran"
        Me.fwiAgrupAlbaran.PrimaryDataFields = "AgrupAlbaran"
        Me.fwiAgrupAlbaran.SecondaryDataFields = "Value"
        Me.fwiAgrupAlbaran.SelectedIndex = -1
        Me.fwiAgrupAlbaran.SelectedItem = Nothing
        Me.fwiAgrupAlbaran.Size = New System.Drawing.Size(113, 21)
        Me.fwiAgrupAlbaran.TabIndex = 161
        Me.fwiAgrupAlbaran.ValueMember = "Value"
        Me.lblfwiAgrupPedido.Location = New System.Drawing.Point(3, 19)
        Me.lblfwiAgrupPedido.Name = "lblfwiAgrupPedido"
        Me.lblfwiAgrupPedido.Size = New System.Drawing.Size(80, 13)
        Me.lblfwiAgrupPedido.TabIndex = 109
        Me.lblfwiAgrupPedido.Text = "Pedido por..."
        Me.TryDataBinding(Me.fwiAgrupPedido, New System.Windows.Forms.Binding("Value", Me, "AgrupPedido", True))
        fwiAgrupPedido_DesignTimeLayout.LayoutString = resources.GetString("fwiAgrupPedido_DesignTimeLayout.LayoutString")
        Me.fwiAgrupPedido.DesignTimeLayout = fwiAgrupPedido_DesignTimeLayout
        Me.fwiAgrupPedido.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAgrupPedido.DisplayMember = "Text"
        Me.fwiAgrupPedido.Location = New System.Drawing.Point(104, 15)
        Me.fwiAgrupPedido.Name = "fwiAgrupPedido"
        Me.fwiAgrupPedido.PrimaryDataFields = "AgrupPedido"
        Me.fwiAgrupPedido.SecondaryDataFields = "Value"
        Me.fwiAgrupPedido.SelectedIndex = -1
        Me.fwiAgrupPedido.SelectedItem = Nothing
        Me.fwiAgrupPedido.Size = New System.Drawing.Size(113, 21)
        Me.fwiAgrupPedido.TabIndex = 160
        Me.fwiAgrupPedido.ValueMember = "Value"
        Me.PnlAgrup.Controls.Add(Me.cboAgrupOTObra)
        Me.PnlAgrup.Controls.Add(Me.fwiAgrupFacturaObra)
        Me.PnlAgrup.Controls.Add(Me.FwIAgrupAlbaranObra)
        Me.PnlAgrup.Controls.Add(Me.lblfwiAgrupFacturaObra)
        Me.PnlAgrup.Controls.Add(Me.lblFwIAgrupAlbaranObra)
        Me.PnlAgrup.Controls.Add(Me.LblAgrupOTObra)
        Me.PnlAgrup.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlAgrup.Location = New System.Drawing.Point(3, 110)
        Me.PnlAgrup.Name = "PnlAgrup"
        Me.PnlAgrup.Size = New System.Drawing.Size(216, 76)
        Me.PnlAgrup.TabIndex = 163
        Me.TryDataBinding(Me.cboAgrupOTObra, New System.Windows.Forms.Binding("Value", Me, "AgrupOTObra", True))
        cboAgrupOTObra_DesignTimeLayout.LayoutString = resources.GetString("cboAgrupOTObra_DesignTimeLayout.LayoutString")
        Me.cboAgrupOTObra.DesignTimeLayout = cboAgrupOTObra_DesignTimeLayout
        Me.cboAgrupOTObra.DisabledBackColor = System.Drawing.Color.White
        Me.cboAgrupOTObra.DisplayMember = "Text"
        Me.cboAgrupOTObra.Location = New System.Drawing.Point(101, 2)
        Me.cboAgrupOTObra.Name = "cboAgrupOTObra"
        Me.cboAgrupOTObra.SelectedIndex = -1
        Me.cboAgrupOTObra.SelectedItem = Nothing
        Me.cboAgrupOTObra.Size = New System.Drawing.Size(112, 21)
        Me.cboAgrupOTObra.TabIndex = 163
        Me.cboAgrupOTObra.ValueMember = "Value"
        Me.TryDataBinding(Me.fwiAgrupFacturaObra, New System.Windows.Forms.Binding("Value", Me, "AgrupFacturaObra", True))
        fwiAgrupFacturaObra_DesignTimeLayout.LayoutString = resources.GetString("fwiAgrupFacturaObra_DesignTimeLayout.LayoutString")
        Me.fwiAgrupFacturaObra.DesignTimeLayout = fwiAgrupFacturaObra_DesignTimeLayout
        Me.fwiAgrupFacturaObra.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAgrupFacturaObra.DisplayMember = "Text"
        Me.fwiAgrupFacturaObra.Location = New System.Drawing.Point(101, 50)
        Me.fwiAgrupFacturaObra.Name = "fwiAgrupFacturaObra"
        Me.fwiAgrupFacturaObra.PrimaryDataFields = "AgrupFacturaObra"
        Me.fwiAgrupFacturaObra.SecondaryDataFields = "Value"
        Me.fwiAgrupFacturaObra.SelectedIndex = -1
        Me.fwiAgrupFacturaObra.SelectedItem = Nothing
        Me.fwiAgrupFacturaObra.Size = New System.Drawing.Size(112, 21)
        Me.fwiAgrupFacturaObra.TabIndex = 165
        Me.fwiAgrupFacturaObra.ValueMember = "Value"
        Me.TryDataBinding(Me.FwIAgrupAlbaranObra, New System.Windows.Forms.Binding("Value", Me, "AgrupAlbaranObra", True))
        FwIAgrupAlbaranObra_DesignTimeLayout.LayoutString = resources.GetString("FwIAgrupAlbaranObra_DesignTimeLayout.LayoutString")
        Me.FwIAgrupAlbaranObra.DesignTimeLayout = FwIAgrupAlbaranObra_DesignTimeLayout
        Me.FwIAgrupAlbaranObra.DisabledBackColor = System.Drawing.Color.White
        Me.FwIAgrupAlbaranObra.DisplayMember = "Text"
        Me.FwIAgrupAlbaranObra.Location = New System.Drawing.Point(101, 26)
        Me.FwIAgrupAlbaranObra.Name = "FwIAgrupAlbaranObra"
        Me.FwIAgrupAlbaranObra.PrimaryDataFields = "AgrupAlbaranObra"
        Me.FwIAgrupAlbaranObra.SecondaryDataFields = "Value"
        Me.FwIAgrupAlbaranObra.SelectedIndex = -1
        Me.FwIAgrupAlbaranObra.SelectedItem = Nothing
        Me.FwIAgrupAlbaranObra.Size = New System.Drawing.Size(112, 21)
        Me.FwIAgrupAlbaranObra.TabIndex = 164
        Me.FwIAgrupAlbaranObra.ValueMember = "Value"
        Me.lblfwiAgrupFacturaObra.Location = New System.Drawing.Point(1, 54)
        Me.lblfwiAgrupFacturaObra.Name = "lblfwiAgrupFacturaObra"
        Me.lblfwiAgrupFacturaObra.Size = New System.Drawing.Size(98, 13)
        Me.lblfwiAgrupFacturaObra.TabIndex = 0
        Me.lblfwiAgrupFacturaObra.Text = "Fact/Obra por..."
        Me.lblFwIAgrupAlbaranObra.Location = New System.Drawing.Point(1, 30)
        Me.lblFwIAgrupAlbaranObra.Name = "lblFwIAgrupAlbaranObra"
        Me.lblFwIAgrupAlbaranObra.Size = New System.Drawing.Size(93, 13)
        Me.lblFwIAgrupAlbaranObra.TabIndex = 106
        Me.lblFwIAgrupAlbaranObra.Text = "Alb/Obra por..."
        Me.LblAgrupOTObra.Location = New System.Drawing.Point(1, 6)
        Me.LblAgrupOTObra.Name = "LblAgrupOTObra"
        Me.LblAgrupOTObra.Size = New System.Drawing.Size(91, 13)
        Me.LblAgrupOTObra.TabIndex = 112
        Me.LblAgrupOTObra.Text = "OT/Obra por..."
        Me.FrmCondicionesPago.Controls.Add(Me.ChkTipoIVAReducido)
        Me.FrmCondicionesPago.Controls.Add(Me.chkFactoring)
        Me.FrmCondicionesPago.Controls.Add(Me.lblfwiFormaDePago)
        Me.FrmCondicionesPago.Controls.Add(Me.FwiBancoPropio)
        Me.FrmCondicionesPago.Controls.Add(Me.lblcFwiBancoPropio)
        Me.FrmCondicionesPago.Controls.Add(Me.lblFwiBancoPropio)
        Me.FrmCondicionesPago.Controls.Add(Me.fwiCondicionDePago)
        Me.FrmCondicionesPago.Controls.Add(Me.lblcfwiCondicionDePago)
        Me.FrmCondicionesPago.Controls.Add(Me.lblfwiCondicionDePago)
        Me.FrmCondicionesPago.Controls.Add(Me.fwiDiasDePago)
        Me.FrmCondicionesPago.Controls.Add(Me.lblcfwiIDTipoIVA)
        Me.FrmCondicionesPago.Controls.Add(Me.lblFwIDiasRetraso)
        Me.FrmCondicionesPago.Controls.Add(Me.FwIDiasRetraso)
        Me.FrmCondicionesPago.Controls.Add(Me.lblcfwiDiasDePago)
        Me.FrmCondicionesPago.Controls.Add(Me.lblfwiDiasDePago)
        Me.FrmCondicionesPago.Controls.Add(Me.fwiFormaDePago)
        Me.FrmCondicionesPago.Controls.Add(Me.lblcfwiFormaDePago)
        Me.FrmCondicionesPago.Controls.Add(Me.lblfwiIDTipoMoneda)
        Me.FrmCondicionesPago.Controls.Add(Me.fwiIDTipoMoneda)
        Me.FrmCondicionesPago.Controls.Add(Me.lblcfwiIDTipoMoneda)
        Me.FrmCondicionesPago.Controls.Add(Me.lblfwiIDTipoIVA)
        Me.FrmCondicionesPago.Controls.Add(Me.fwiIDTipoIVA)
        Me.FrmCondicionesPago.Controls.Add(Me.fwiTieneRE)
        Me.FrmCondicionesPago.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmCondicionesPago.Location = New System.Drawing.Point(0, 0)
        Me.FrmCondicionesPago.Name = "FrmCondicionesPago"
        Me.FrmCondicionesPago.Size = New System.Drawing.Size(702, 118)
        Me.FrmCondicionesPago.TabIndex = 0
        Me.FrmCondicionesPago.TabStop = False
        Me.FrmCondicionesPago.Text = "Datos Económicos"
        Me.ChkTipoIVAReducido.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.ChkTipoIVAReducido, New System.Windows.Forms.Binding("BindableValue", Me, "IVAReducido", True))
        Me.ChkTipoIVAReducido.Location = New System.Drawing.Point(369, 65)
        Me.ChkTipoIVAReducido.Name = "ChkTipoIVAReducido"
        Me.ChkTipoIVAReducido.Size = New System.Drawing.Size(160, 23)
        Me.ChkTipoIVAReducido.TabIndex = 178
        Me.ChkTipoIVAReducido.Text = "Tipo I.V.A. Reducido"
        Me.chkFactoring.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.chkFactoring, New System.Windows.Forms.Binding("BindableValue", Me, "ClienteFactoring", True))
        Me.chkFactoring.Location = New System.Drawing.Point(590, 85)
        Me.chkFactoring.Name = "chkFactoring"
        Me.chkFactoring.Size = New System.Drawing.Size(93, 23)
        Me.chkFactoring.TabIndex = 148
        Me.chkFactoring.Text = "Factoring"
        Me.lblfwiFormaDePago.Location = New System.Drawing.Point(5, 19)
        Me.lblfwiFormaDePago.Name = "lblfwiFormaDePago"
        Me.lblfwiFormaDePago.Size = New System.Drawing.Size(75, 13)
        Me.lblfwiFormaDePago.TabIndex = 166
        Me.lblfwiFormaDePago.Tag = "IdRec=4397;"
        Me.lblfwiFormaDePago.Text = "Forma Pago"
        Me.TryDataBinding(Me.FwiBancoPropio, New System.Windows.Forms.Binding("Value", Me, "IDBancoPropio", True))
        FwiBancoPropio_DesignTimeLayout.LayoutString = resources.GetString("FwiBancoPropio_DesignTimeLayout.LayoutString")
        Me.FwiBancoPropio.DesignTimeLayout = FwiBancoPropio_DesignTimeLayout
        Me.FwiBancoPropio.DisabledBackColor = System.Drawing.Color.White
        Me.FwiBancoPropio.DisplayMember = "IDBancoPropio"
        Me.FwiBancoPropio.EntityName = "BancoPropio"
        Me.FwiBancoPropio.Location = New System.Drawing.Point(107, 91)
        Me.FwiBancoPropio.MaxLength = 10
        Me.FwiBancoPropio.Name = "FwiBancoPropio"
        Me.FwiBancoPropio.PrimaryDataFields = "IDBancoPropio"
        Me.FwiBancoPropio.SecondaryDataFields = "IDBancoPropio"
        Me.FwiBancoPropio.SelectedIndex = -1
        Me.FwiBancoPropio.SelectedItem = Nothing
        Me.FwiBancoPropio.Size = New System.Drawing.Size(80, 21)
        Me.FwiBancoPropio.TabIndex = 143
        Me.FwiBancoPropio.ValueMember = "IDBancoPropio"
        Me.FwiBancoPropio.ViewName = "tbMaestroBancoPropio"
        Me.TryDataBinding(Me.lblcFwiBancoPropio, New System.Windows.Forms.Binding("Text", Me.FwiBancoPropio, "DescBancoPropio", True))
        Me.lblcFwiBancoPropio.Location = New System.Drawing.Point(192, 91)
        Me.lblcFwiBancoPropio.Name = "lblcFwiBancoPropio"
        Me.lblcFwiBancoPropio.Size = New System.Drawing.Size(148, 21)
        Me.lblcFwiBancoPropio.TabIndex = 177
        Me.lblFwiBancoPropio.Location = New System.Drawing.Point(5, 91)
        Me.lblFwiBancoPropio.Name = "lblFwiBancoPropio"
        Me.lblFwiBancoPropio.Size = New System.Drawing.Size(82, 13)
        Me.lblFwiBancoPropio.TabIndex = 176
        Me.lblFwiBancoPropio.Tag = "IdRec=4613;"
        Me.lblFwiBancoPropio.Text = "Banco Propio"
        Me.TryDataBinding(Me.fwiCondicionDePago, New System.Windows.Forms.Binding("Value", Me, "IDCondicionPago", True))
        fwiCondicionDePago_DesignTimeLayout.LayoutString = resources.GetString("fwiCondicionDePago_DesignTimeLayout.LayoutString")
        Me.fwiCondicionDePago.DesignTimeLayout = fwiCondicionDePago_DesignTimeLayout
        Me.fwiCondicionDePago.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCondicionDePago.DisplayMember = "IDCondicionPago"
        Me.fwiCondicionDePago.EntityName = "CondicionPago"
        Me.fwiCondicionDePago.Location = New System.Drawing.Point(107, 43)
        Me.fwiCondicionDePago.MaxLength = 10
        Me.fwiCondicionDePago.Name = "fwiCondicionDePago"
        Me.fwiCondicionDePago.PrimaryDataFields = "IDCondicionPago"
        Me.fwiCondicionDePago.SecondaryDataFields = "IDCondicionPago"
        Me.fwiCondicionDePago.SelectedIndex = -1
        Me.fwiCondicionDePago.SelectedItem = Nothing
        Me.fwiCondicionDePago.Size = New System.Drawing.Size(80, 21)
        Me.fwiCondicionDePago.TabIndex = 141
        Me.fwiCondicionDePago.ValueMember = "IDCondicionPago"
        Me.fwiCondicionDePago.ViewName = "tbMaestroCondicionPago"
        Me.TryDataBinding(Me.lblcfwiCondicionDePago, New System.Windows.Forms.Binding("Text", Me.fwiCondicionDePago, "DescCondicionPago", True))
        Me.lblcfwiCondicionDePago.Location = New System.Drawing.Point(192, 43)
        Me.lblcfwiCondicionDePago.Name = "lblcfwiCondicionDePago"
        Me.lblcfwiCondicionDePago.Size = New System.Drawing.Size(148, 21)
        Me.lblcfwiCondicionDePago.TabIndex = 175
        Me.lblfwiCondicionDePago.Location = New System.Drawing.Point(5, 43)
        Me.lblfwiCondicionDePago.Name = "lblfwiCondicionDePago"
        Me.lblfwiCondicionDePago.Size = New System.Drawing.Size(95, 13)
        Me.lblfwiCondicionDePago.TabIndex = 174
        Me.lblfwiCondicionDePago.Tag = "IdRec=4396;"
        Me.lblfwiCondicionDePago.Text = "Condición Pago"
        Me.TryDataBinding(Me.fwiDiasDePago, New System.Windows.Forms.Binding("Value", Me, "IDDiaPago", True))
        fwiDiasDePago_DesignTimeLayout.LayoutString = resources.GetString("fwiDiasDePago_DesignTimeLayout.LayoutString")
        Me.fwiDiasDePago.DesignTimeLayout = fwiDiasDePago_DesignTimeLayout
        Me.fwiDiasDePago.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDiasDePago.DisplayMember = "IDDiaPago"
        Me.fwiDiasDePago.EntityName = "DiaPago"
        Me.fwiDiasDePago.Location = New System.Drawing.Point(107, 67)
        Me.fwiDiasDePago.MaxLength = 10
        Me.fwiDiasDePago.Name = "fwiDiasDePago"
        Me.fwiDiasDePago.PrimaryDataFields = "IDDiaPago"
        Me.fwiDiasDePago.SecondaryDataFields = "IDDiaPago"
        Me.fwiDiasDePago.SelectedIndex = -1
        Me.fwiDiasDePago.SelectedItem = Nothing
        Me.fwiDiasDePago.Size = New System.Drawing.Size(80, 21)
        Me.fwiDiasDePago.TabIndex = 142
        Me.fwiDiasDePago.ValueMember = "IDDiaPago"
        Me.fwiDiasDePago.ViewName = "tbMaestroDiaPago"
        Me.TryDataBinding(Me.lblcfwiIDTipoIVA, New System.Windows.Forms.Binding("Text", Me.fwiIDTipoIVA, "DescTipoIva", True))
        Me.lblcfwiIDTipoIVA.Location = New System.Drawing.Point(535, 43)
        Me.lblcfwiIDTipoIVA.Name = "lblcfwiIDTipoIVA"
        Me.lblcfwiIDTipoIVA.Size = New System.Drawing.Size(148, 21)
        Me.lblcfwiIDTipoIVA.TabIndex = 173
        Me.lblFwIDiasRetraso.Location = New System.Drawing.Point(369, 95)
        Me.lblFwIDiasRetraso.Name = "lblFwIDiasRetraso"
        Me.lblFwIDiasRetraso.Size = New System.Drawing.Size(80, 13)
        Me.lblFwIDiasRetraso.TabIndex = 143
        Me.lblFwIDiasRetraso.Text = "Días Retraso"
        Me.TryDataBinding(Me.FwIDiasRetraso, New System.Windows.Forms.Binding("Value", Me, "DiasRetraso", True))
        Me.FwIDiasRetraso.DisabledBackColor = System.Drawing.Color.White
        Me.FwIDiasRetraso.Location = New System.Drawing.Point(452, 91)
        Me.FwIDiasRetraso.MaxLength = 8
        Me.FwIDiasRetraso.Name = "FwIDiasRetraso"
        Me.FwIDiasRetraso.Size = New System.Drawing.Size(77, 21)
        Me.FwIDiasRetraso.TabIndex = 147
        Me.TryDataBinding(Me.lblcfwiDiasDePago, New System.Windows.Forms.Binding("Text", Me.fwiDiasDePago, "DescDiaPago", True))
        Me.lblcfwiDiasDePago.Location = New System.Drawing.Point(192, 67)
        Me.lblcfwiDiasDePago.Name = "lblcfwiDiasDePago"
        Me.lblcfwiDiasDePago.Size = New System.Drawing.Size(148, 21)
        Me.lblcfwiDiasDePago.TabIndex = 169
        Me.lblfwiDiasDePago.Location = New System.Drawing.Point(5, 67)
        Me.lblfwiDiasDePago.Name = "lblfwiDiasDePago"
        Me.lblfwiDiasDePago.Size = New System.Drawing.Size(58, 13)
        Me.lblfwiDiasDePago.TabIndex = 168
        Me.lblfwiDiasDePago.Tag = "IdRec=4681;"
        Me.lblfwiDiasDePago.Text = "Día Pago"
        Me.TryDataBinding(Me.fwiFormaDePago, New System.Windows.Forms.Binding("Value", Me, "IDFormaPago", True))
        fwiFormaDePago_DesignTimeLayout.LayoutString = resources.GetString("fwiFormaDePago_DesignTimeLayout.LayoutString")
        Me.fwiFormaDePago.DesignTimeLayout = fwiFormaDePago_DesignTimeLayout
        Me.fwiFormaDePago.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFormaDePago.DisplayMember = "IDFormaPago"
        Me.fwiFormaDePago.EntityName = "FormaPago"
        Me.fwiFormaDePago.Location = New System.Drawing.Point(107, 19)
        Me.fwiFormaDePago.MaxLength = 10
        Me.fwiFormaDePago.Name = "fwiFormaDePago"
        Me.fwiFormaDePago.PrimaryDataFields = "IDFormaPago"
        Me.fwiFormaDePago.SecondaryDataFields = "IDFormaPago"
        Me.fwiFormaDePago.SelectedIndex = -1
        Me.fwiFormaDePago.SelectedItem = Nothing
        Me.fwiFormaDePago.Size = New System.Drawing.Size(80, 21)
        Me.fwiFormaDePago.TabIndex = 140
        Me.fwiFormaDePago.ValueMember = "IDFormaPago"
        Me.fwiFormaDePago.ViewName = "tbMaestroFormaPago"
        Me.TryDataBinding(Me.lblcfwiFormaDePago, New System.Windows.Forms.Binding("Text", Me.fwiFormaDePago, "DescFormaPago", True))
        Me.lblcfwiFormaDePago.Location = New System.Drawing.Point(192, 19)
        Me.lblcfwiFormaDePago.Name = "lblcfwiFormaDePago"
        Me.lblcfwiFormaDePago.Size = New System.Drawing.Size(148, 21)
        Me.lblcfwiFormaDePago.TabIndex = 167
        Me.lblfwiIDTipoMoneda.Location = New System.Drawing.Point(369, 23)
        Me.lblfwiIDTipoMoneda.Name = "lblfwiIDTipoMoneda"
        Me.lblfwiIDTipoMoneda.Size = New System.Drawing.Size(51, 13)
        Me.lblfwiIDTipoMoneda.TabIndex = 171
        Me.lblfwiIDTipoMoneda.Tag = "IdRec=4398;"
        Me.lblfwiIDTipoMoneda.Text = "Moneda"
        Me.TryDataBinding(Me.fwiIDTipoMoneda, New System.Windows.Forms.Binding("Value", Me, "IDMoneda", True))
        fwiIDTipoMoneda_DesignTimeLayout.LayoutString = resources.GetString("fwiIDTipoMoneda_DesignTimeLayout.LayoutString")
        Me.fwiIDTipoMoneda.DesignTimeLayout = fwiIDTipoMoneda_DesignTimeLayout
        Me.fwiIDTipoMoneda.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIDTipoMoneda.DisplayMember = "IDMoneda"
        Me.fwiIDTipoMoneda.EntityName = "Moneda"
        Me.fwiIDTipoMoneda.Location = New System.Drawing.Point(449, 19)
        Me.fwiIDTipoMoneda.MaxLength = 100
        Me.fwiIDTipoMoneda.Name = "fwiIDTipoMoneda"
        Me.fwiIDTipoMoneda.PrimaryDataFields = "IDMoneda"
        Me.fwiIDTipoMoneda.SecondaryDataFields = "IDMoneda"
        Me.fwiIDTipoMoneda.SelectedIndex = -1
        Me.fwiIDTipoMoneda.SelectedItem = Nothing
        Me.fwiIDTipoMoneda.Size = New System.Drawing.Size(80, 21)
        Me.fwiIDTipoMoneda.TabIndex = 144
        Me.fwiIDTipoMoneda.ValueMember = "IDMoneda"
        Me.fwiIDTipoMoneda.ViewName = "tbMaestroMoneda"
        Me.TryDataBinding(Me.lblcfwiIDTipoMoneda, New System.Windows.Forms.Binding("Text", Me.fwiIDTipoMoneda, "DescMoneda", True))
        Me.lblcfwiIDTipoMoneda.Location = New System.Drawing.Point(535, 19)
        Me.lblcfwiIDTipoMoneda.Name = "lblcfwiIDTipoMoneda"
        Me.lblcfwiIDTipoMoneda.Size = New System.Drawing.Size(148, 21)
        Me.lblcfwiIDTipoMoneda.TabIndex = 153
        Me.lblfwiIDTipoIVA.Location = New System.Drawing.Point(369, 47)
        Me.lblfwiIDTipoIVA.Name = "lblfwiIDTipoIVA"
        Me.lblfwiIDTipoIVA.Size = New System.Drawing.Size(68, 13)
        Me.lblfwiIDTipoIVA.TabIndex = 172
        Me.lblfwiIDTipoIVA.Tag = "IdRec=4586;"
        Me.lblfwiIDTipoIVA.Text = "Tipo I.V.A."
        Me.TryDataBinding(Me.fwiIDTipoIVA, New System.Windows.Forms.Binding("Value", Me, "IDTipoIva", True))
        fwiIDTipoIVA_DesignTimeLayout.LayoutString = resources.GetString("fwiIDTipoIVA_DesignTimeLayout.LayoutString")
        Me.fwiIDTipoIVA.DesignTimeLayout = fwiIDTipoIVA_DesignTimeLayout
        Me.fwiIDTipoIVA.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIDTipoIVA.DisplayMember = "IDTipoIva"
        Me.fwiIDTipoIVA.EntityName = "TipoIva"
        Me.fwiIDTipoIVA.Location = New System.Drawing.Point(449, 43)
        Me.fwiIDTipoIVA.MaxLength = 100
        Me.fwiIDTipoIVA.Name = "fwiIDTipoIVA"
        Me.fwiIDTipoIVA.PrimaryDataFields = "IDTipoIva"
        Me.fwiIDTipoIVA.SecondaryDataFields = "IDTipoIva"
        Me.fwiIDTipoIVA.SelectedIndex = -1
        Me.fwiIDTipoIVA.SelectedItem = Nothing
        Me.fwiIDTipoIVA.Size = New System.Drawing.Size(80, 21)
        Me.fwiIDTipoIVA.TabIndex = 145
        Me.fwiIDTipoIVA.ValueMember = "IDTipoIva"
        Me.fwiIDTipoIVA.ViewName = "tbMaestroTipoIva"
        Me.fwiTieneRE.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.fwiTieneRE, New System.Windows.Forms.Binding("BindableValue", Me, "TieneRE", True))
        Me.fwiTieneRE.Location = New System.Drawing.Point(590, 67)
        Me.fwiTieneRE.Name = "fwiTieneRE"
        Me.fwiTieneRE.Size = New System.Drawing.Size(93, 19)
        Me.fwiTieneRE.TabIndex = 146
        Me.fwiTieneRE.Text = "Tiene R.E."
        Me.UiTabPage2.Controls.Add(Me.pnlFacturacion)
        Me.UiTabPage2.Key = "Facturacion"
        Me.UiTabPage2.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage2.Name = "UiTabPage2"
        Me.UiTabPage2.Size = New System.Drawing.Size(702, 309)
        Me.UiTabPage2.TabStop = True
        Me.UiTabPage2.Text = "Facturación"
        Me.pnlFacturacion.Controls.Add(Me.fraGestorCobro)
        Me.pnlFacturacion.Controls.Add(Me.FrmFactElec)
        Me.pnlFacturacion.Controls.Add(Me.FrmFacturacion)
        Me.pnlFacturacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFacturacion.Location = New System.Drawing.Point(0, 0)
        Me.pnlFacturacion.Name = "pnlFacturacion"
        Me.pnlFacturacion.Size = New System.Drawing.Size(702, 309)
        Me.pnlFacturacion.TabIndex = 3
        Me.fraGestorCobro.Controls.Add(Me.ulDescOperario)
        Me.fraGestorCobro.Controls.Add(Me.lblOperario)
        Me.fraGestorCobro.Controls.Add(Me.advIDOperario)
        Me.fraGestorCobro.Controls.Add(Me.ulDescProveedor)
        Me.fraGestorCobro.Controls.Add(Me.lblProveedor)
        Me.fraGestorCobro.Controls.Add(Me.advIDProveedor)
        Me.fraGestorCobro.Location = New System.Drawing.Point(356, 57)
        Me.fraGestorCobro.Name = "fraGestorCobro"
        Me.fraGestorCobro.Size = New System.Drawing.Size(339, 80)
        Me.fraGestorCobro.TabIndex = 2
        Me.fraGestorCobro.TabStop = False
        Me.fraGestorCobro.Text = "Gestor Cobro"
        Me.TryDataBinding(Me.ulDescOperario, New System.Windows.Forms.Binding("Text", Me.advIDOperario, "DescOperario", True))
        Me.ulDescOperario.Location = New System.Drawing.Point(194, 48)
        Me.ulDescOperario.Name = "ulDescOperario"
        Me.ulDescOperario.Size = New System.Drawing.Size(139, 23)
        Me.ulDescOperario.TabIndex = 5
        Me.lblOperario.Location = New System.Drawing.Point(6, 52)
        Me.lblOperario.Name = "lblOperario"
        Me.lblOperario.Size = New System.Drawing.Size(91, 13)
        Me.lblOperario.TabIndex = 4
        Me.lblOperario.Text = "Gestor Interno"
        Me.TryDataBinding(Me.advIDOperario, New System.Windows.Forms.Binding("Text", Me, "IDOperario", True))
        Me.advIDOperario.DisabledBackColor = System.Drawing.Color.White
        Me.advIDOperario.EntityName = "Operario"
        Me.advIDOperario.Location = New System.Drawing.Point(95, 48)
        Me.advIDOperario.Name = "advIDOperario"
        Me.advIDOperario.PrimaryDataFields = "IDOperario"
        Me.advIDOperario.SecondaryDataFields = "IDOperario"
        Me.advIDOperario.Size = New System.Drawing.Size(95, 23)
        Me.advIDOperario.TabIndex = 3
        Me.TryDataBinding(Me.ulDescProveedor, New System.Windows.Forms.Binding("Text", Me.advIDProveedor, "DescProveedor", True))
        Me.ulDescProveedor.Location = New System.Drawing.Point(194, 22)
        Me.ulDescProveedor.Name = "ulDescProveedor"
        Me.ulDescProveedor.Size = New System.Drawing.Size(139, 23)
        Me.ulDescProveedor.TabIndex = 2
        Me.lblProveedor.Location = New System.Drawing.Point(6, 26)
        Me.lblProveedor.Name = "lblProveedor"
        Me.lblProveedor.Size = New System.Drawing.Size(93, 13)
        Me.lblProveedor.TabIndex = 1
        Me.lblProveedor.Text = "Gestor Externo"
        Me.TryDataBinding(Me.advIDProveedor, New System.Windows.Forms.Binding("Text", Me, "IDProveedor", True))
        Me.advIDProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.advIDProveedor.EntityName = "Proveedor"
        Me.advIDProveedor.Location = New System.Drawing.Point(95, 22)
        Me.advIDProveedor.Name = "advIDProveedor"
        Me.advIDProveedor.PrimaryDataFields = "IDProveedor"
        Me.advIDProveedor.SecondaryDataFields = "IDProveedor"
        Me.advIDProveedor.Size = New System.Drawing.Size(95, 23)
        Me.advIDProveedor.TabIndex = 0
        Me.FrmFactElec.Controls.Add(Me.LblPermisoFactElec)
        Me.FrmFactElec.Controls.Add(Me.CmbPermisoFactElec)
        Me.FrmFactElec.Location = New System.Drawing.Point(356, 3)
        Me.FrmFactElec.Name = "FrmFactElec"
        Me.FrmFactElec.Size = New System.Drawing.Size(339, 51)
        Me.FrmFactElec.TabIndex = 1
        Me.FrmFactElec.TabStop = False
        Me.FrmFactElec.Text = "Datos Fact. Electrónica"
        Me.LblPermisoFactElec.Location = New System.Drawing.Point(7, 24)
        Me.LblPermisoFactElec.Name = "LblPermisoFactElec"
        Me.LblPermisoFactElec.Size = New System.Drawing.Size(121, 13)
        Me.LblPermisoFactElec.TabIndex = 186
        Me.LblPermisoFactElec.Text = "Permisos Fact. Elec."
        Me.CmbPermisoFactElec.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.TryDataBinding(Me.CmbPermisoFactElec, New System.Windows.Forms.Binding("Value", Me, "FacturaElectronica", True))
        CmbPermisoFactElec_DesignTimeLayout.LayoutString = resources.GetString("CmbPermisoFactElec_DesignTimeLayout.LayoutString")
        Me.CmbPermisoFactElec.DesignTimeLayout = CmbPermisoFactElec_DesignTimeLayout
        Me.CmbPermisoFactElec.DisabledBackColor = System.Drawing.Color.White
        Me.CmbPermisoFactElec.DisplayMember = "Text"
        Me.CmbPermisoFactElec.Location = New System.Drawing.Point(134, 20)
        Me.CmbPermisoFactElec.Name = "CmbPermisoFactElec"
        Me.CmbPermisoFactElec.SelectedIndex = -1
        Me.CmbPermisoFactElec.SelectedItem = Nothing
        Me.CmbPermisoFactElec.Size = New System.Drawing.Size(195, 21)
        Me.CmbPermisoFactElec.TabIndex = 0
        Me.CmbPermisoFactElec.ValueMember = "Value"
        Me.FrmFacturacion.Controls.Add(Me.lblFwiSerieCargos)
        Me.FrmFacturacion.Controls.Add(Me.cbxSerieCargos)
        Me.FrmFacturacion.Controls.Add(Me.TextBox1)
        Me.FrmFacturacion.Controls.Add(Me.lblFwiSerieAbonos)
        Me.FrmFacturacion.Controls.Add(Me.Label5)
        Me.FrmFacturacion.Controls.Add(Me.fwiIDTipoAsiento)
        Me.FrmFacturacion.Controls.Add(Me.FwiRetencionIRPF)
        Me.FrmFacturacion.Controls.Add(Me.cbxSerieAbonos)
        Me.FrmFacturacion.Controls.Add(Me.lblfwiIDTipoAsiento)
        Me.FrmFacturacion.Controls.Add(Me.lblfwiTipoFacturacion)
        Me.FrmFacturacion.Controls.Add(Me.fwiTipoFacturacion)
        Me.FrmFacturacion.Controls.Add(Me.lblFwiRetencionIRPF)
        Me.FrmFacturacion.Controls.Add(Me.FwiPeriodoFacturacion)
        Me.FrmFacturacion.Controls.Add(Me.lblFwiPeriodoFacturacion)
        Me.FrmFacturacion.Location = New System.Drawing.Point(3, 3)
        Me.FrmFacturacion.Name = "FrmFacturacion"
        Me.FrmFacturacion.Size = New System.Drawing.Size(347, 188)
        Me.FrmFacturacion.TabIndex = 0
        Me.FrmFacturacion.TabStop = False
        Me.FrmFacturacion.Text = "Facturación"
        Me.lblFwiSerieCargos.Location = New System.Drawing.Point(6, 21)
        Me.lblFwiSerieCargos.Name = "lblFwiSerieCargos"
        Me.lblFwiSerieCargos.Size = New System.Drawing.Size(82, 13)
        Me.lblFwiSerieCargos.TabIndex = 163
        Me.lblFwiSerieCargos.Tag = "IdRec=8345;"
        Me.lblFwiSerieCargos.Text = "Serie Cargos"
        Me.TryDataBinding(Me.cbxSerieCargos, New System.Windows.Forms.Binding("Value", Me, "IDContadorCargo", True))
        cbxSerieCargos_DesignTimeLayout.LayoutString = resources.GetString("cbxSerieCargos_DesignTimeLayout.LayoutString")
        Me.cbxSerieCargos.DesignTimeLayout = cbxSerieCargos_DesignTimeLayout
        Me.cbxSerieCargos.DisabledBackColor = System.Drawing.Color.White
        Me.cbxSerieCargos.DisplayMember = "DescContador"
        Me.cbxSerieCargos.EntityName = "Contador"
        Me.cbxSerieCargos.Location = New System.Drawing.Point(126, 17)
        Me.cbxSerieCargos.MaxLength = 100
        Me.cbxSerieCargos.Name = "cbxSerieCargos"
        Me.cbxSerieCargos.PrimaryDataFields = "IDContadorCargo"
        Me.cbxSerieCargos.SecondaryDataFields = "IDContador"
    End Sub

End Class
