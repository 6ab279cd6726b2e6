Partial Public Class MntoAlbaranVenta
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoAlbaranVenta))
        Dim FwiEmpresaNotaTransporte_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim FwiEmpresaDAA_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbCentroGestion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbCentroCoste_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        '
        'TxtUsuarioAnexo
        '
        Me.TxtUsuarioAnexo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtUsuarioAnexo.Enabled = False
        Me.TxtUsuarioAnexo.Location = New System.Drawing.Point(262, 18)
        Me.TxtUsuarioAnexo.Name = "TxtUsuarioAnexo"
        Me.TxtUsuarioAnexo.Size = New System.Drawing.Size(223, 21)
        Me.TxtUsuarioAnexo.TabIndex = 44
        '
        'lblUsuarioAnexo
        '
        Me.lblUsuarioAnexo.Location = New System.Drawing.Point(208, 22)
        Me.lblUsuarioAnexo.Name = "lblUsuarioAnexo"
        Me.lblUsuarioAnexo.Size = New System.Drawing.Size(50, 13)
        Me.lblUsuarioAnexo.TabIndex = 43
        Me.lblUsuarioAnexo.Tag = ""
        Me.lblUsuarioAnexo.Text = "Usuario"
        Me.lblUsuarioAnexo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtNAnexo
        '
        Me.TryDataBinding(Me.TxtNAnexo, New System.Windows.Forms.Binding("Text", Me, "NAnexo", True))
        Me.TxtNAnexo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtNAnexo.Enabled = False
        Me.TxtNAnexo.Location = New System.Drawing.Point(88, 18)
        Me.TxtNAnexo.Name = "TxtNAnexo"
        Me.TxtNAnexo.Size = New System.Drawing.Size(110, 21)
        Me.TxtNAnexo.TabIndex = 42
        '
        'LblNAexo
        '
        Me.LblNAexo.Location = New System.Drawing.Point(16, 22)
        Me.LblNAexo.Name = "LblNAexo"
        Me.LblNAexo.Size = New System.Drawing.Size(61, 13)
        Me.LblNAexo.TabIndex = 2
        Me.LblNAexo.Tag = ""
        Me.LblNAexo.Text = "Nº Anexo"
        Me.LblNAexo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmNotaTransporte
        '
        Me.FrmNotaTransporte.Controls.Add(Me.FwiEmpresaNotaTransporte)
        Me.FrmNotaTransporte.Controls.Add(Me.lblEmpresaNotaTransporte)
        Me.FrmNotaTransporte.Controls.Add(Me.lblNotaTransportista)
        Me.FrmNotaTransporte.Controls.Add(Me.txtNotaTransportista)
        Me.FrmNotaTransporte.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmNotaTransporte.Enabled = False
        Me.FrmNotaTransporte.Location = New System.Drawing.Point(0, 226)
        Me.FrmNotaTransporte.Name = "FrmNotaTransporte"
        Me.FrmNotaTransporte.Size = New System.Drawing.Size(496, 73)
        Me.FrmNotaTransporte.TabIndex = 114
        Me.FrmNotaTransporte.TabStop = False
        Me.FrmNotaTransporte.Tag = ""
        Me.FrmNotaTransporte.Text = "Nota de Transporte"
        '
        'FwiEmpresaNotaTransporte
        '
        Me.TryDataBinding(Me.FwiEmpresaNotaTransporte, New System.Windows.Forms.Binding("Value", Me, "NotaTransportistaBaseDatos", True))
        FwiEmpresaNotaTransporte_DesignTimeLayout.LayoutString = resources.GetString("FwiEmpresaNotaTransporte_DesignTimeLayout.LayoutString")
        Me.FwiEmpresaNotaTransporte.DesignTimeLayout = FwiEmpresaNotaTransporte_DesignTimeLayout
        Me.FwiEmpresaNotaTransporte.DisabledBackColor = System.Drawing.Color.White
        Me.FwiEmpresaNotaTransporte.DisplayMember = "BaseDatos"
        Me.FwiEmpresaNotaTransporte.Enabled = False
        Me.FwiEmpresaNotaTransporte.Location = New System.Drawing.Point(124, 45)
        Me.FwiEmpresaNotaTransporte.MaxLength = 200
        Me.FwiEmpresaNotaTransporte.Name = "FwiEmpresaNotaTransporte"
        Me.FwiEmpresaNotaTransporte.SelectedIndex = -1
        Me.FwiEmpresaNotaTransporte.SelectedItem = Nothing
        Me.FwiEmpresaNotaTransporte.Size = New System.Drawing.Size(366, 21)
        Me.FwiEmpresaNotaTransporte.TabIndex = 33
        Me.FwiEmpresaNotaTransporte.ValueMember = "IDBaseDatos"
        '
        'lblEmpresaNotaTransporte
        '
        Me.lblEmpresaNotaTransporte.Location = New System.Drawing.Point(11, 49)
        Me.lblEmpresaNotaTransporte.Name = "lblEmpresaNotaTransporte"
        Me.lblEmpresaNotaTransporte.Size = New System.Drawing.Size(57, 13)
        Me.lblEmpresaNotaTransporte.TabIndex = 32
        Me.lblEmpresaNotaTransporte.Tag = ""
        Me.lblEmpresaNotaTransporte.Text = "Empresa"
        '
        'lblNotaTransportista
        '
        Me.lblNotaTransportista.Location = New System.Drawing.Point(11, 24)
        Me.lblNotaTransportista.Name = "lblNotaTransportista"
        Me.lblNotaTransportista.Size = New System.Drawing.Size(33, 13)
        Me.lblNotaTransportista.TabIndex = 28
        Me.lblNotaTransportista.Tag = ""
        Me.lblNotaTransportista.Text = "Nota"
        '
        'txtNotaTransportista
        '
        Me.TryDataBinding(Me.txtNotaTransportista, New System.Windows.Forms.Binding("Text", Me, "NotaTransportista", True))
        Me.txtNotaTransportista.DisabledBackColor = System.Drawing.Color.White
        Me.txtNotaTransportista.Enabled = False
        Me.txtNotaTransportista.Location = New System.Drawing.Point(124, 20)
        Me.txtNotaTransportista.Name = "txtNotaTransportista"
        Me.txtNotaTransportista.Size = New System.Drawing.Size(366, 21)
        Me.txtNotaTransportista.TabIndex = 29
        '
        'FrmDAA
        '
        Me.FrmDAA.Controls.Add(Me.FwiEmpresaDAA)
        Me.FrmDAA.Controls.Add(Me.lblEmpresaDAA)
        Me.FrmDAA.Controls.Add(Me.lblARC)
        Me.FrmDAA.Controls.Add(Me.txtARC)
        Me.FrmDAA.Controls.Add(Me.lblDAA)
        Me.FrmDAA.Controls.Add(Me.txtDAA)
        Me.FrmDAA.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmDAA.Enabled = False
        Me.FrmDAA.Location = New System.Drawing.Point(0, 130)
        Me.FrmDAA.Name = "FrmDAA"
        Me.FrmDAA.Size = New System.Drawing.Size(496, 96)
        Me.FrmDAA.TabIndex = 113
        Me.FrmDAA.TabStop = False
        Me.FrmDAA.Tag = ""
        Me.FrmDAA.Text = "D.A.A."
        '
        'FwiEmpresaDAA
        '
        Me.TryDataBinding(Me.FwiEmpresaDAA, New System.Windows.Forms.Binding("Value", Me, "IDDAABaseDatos", True))
        FwiEmpresaDAA_DesignTimeLayout.LayoutString = resources.GetString("FwiEmpresaDAA_DesignTimeLayout.LayoutString")
        Me.FwiEmpresaDAA.DesignTimeLayout = FwiEmpresaDAA_DesignTimeLayout
        Me.FwiEmpresaDAA.DisabledBackColor = System.Drawing.Color.White
        Me.FwiEmpresaDAA.DisplayMember = "BaseDatos"
        Me.FwiEmpresaDAA.Enabled = False
        Me.FwiEmpresaDAA.Location = New System.Drawing.Point(124, 69)
        Me.FwiEmpresaDAA.MaxLength = 200
        Me.FwiEmpresaDAA.Name = "FwiEmpresaDAA"
        Me.FwiEmpresaDAA.SelectedIndex = -1
        Me.FwiEmpresaDAA.SelectedItem = Nothing
        Me.FwiEmpresaDAA.Size = New System.Drawing.Size(366, 21)
        Me.FwiEmpresaDAA.TabIndex = 31
        Me.FwiEmpresaDAA.ValueMember = "IDBaseDatos"
        '
        'lblEmpresaDAA
        '
        Me.lblEmpresaDAA.Location = New System.Drawing.Point(11, 73)
        Me.lblEmpresaDAA.Name = "lblEmpresaDAA"
        Me.lblEmpresaDAA.Size = New System.Drawing.Size(57, 13)
        Me.lblEmpresaDAA.TabIndex = 30
        Me.lblEmpresaDAA.Tag = ""
        Me.lblEmpresaDAA.Text = "Empresa"
        '
        'lblARC
        '
        Me.lblARC.Location = New System.Drawing.Point(11, 48)
        Me.lblARC.Name = "lblARC"
        Me.lblARC.Size = New System.Drawing.Size(44, 13)
        Me.lblARC.TabIndex = 28
        Me.lblARC.Tag = ""
        Me.lblARC.Text = "A.R.C."
        '
        'txtARC
        '
        Me.TryDataBinding(Me.txtARC, New System.Windows.Forms.Binding("Text", Me, "AadReferenceCode", True))
        Me.txtARC.DisabledBackColor = System.Drawing.Color.White
        Me.txtARC.Enabled = False
        Me.txtARC.Location = New System.Drawing.Point(124, 44)
        Me.txtARC.Name = "txtARC"
        Me.txtARC.Size = New System.Drawing.Size(366, 21)
        Me.txtARC.TabIndex = 29
        '
        'lblDAA
        '
        Me.lblDAA.Location = New System.Drawing.Point(11, 23)
        Me.lblDAA.Name = "lblDAA"
        Me.lblDAA.Size = New System.Drawing.Size(44, 13)
        Me.lblDAA.TabIndex = 26
        Me.lblDAA.Tag = ""
        Me.lblDAA.Text = "D.A.A."
        '
        'txtDAA
        '
        Me.TryDataBinding(Me.txtDAA, New System.Windows.Forms.Binding("Text", Me, "NDaa", True))
        Me.txtDAA.DisabledBackColor = System.Drawing.Color.White
        Me.txtDAA.Enabled = False
        Me.txtDAA.Location = New System.Drawing.Point(124, 19)
        Me.txtDAA.Name = "txtDAA"
        Me.txtDAA.Size = New System.Drawing.Size(366, 21)
        Me.txtDAA.TabIndex = 27
        '
        'FrmAlbComp
        '
        Me.FrmAlbComp.Controls.Add(Me.LblAlbAcomp)
        Me.FrmAlbComp.Controls.Add(Me.TxtAlbAcomp)
        Me.FrmAlbComp.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmAlbComp.Location = New System.Drawing.Point(0, 75)
        Me.FrmAlbComp.Name = "FrmAlbComp"
        Me.FrmAlbComp.Size = New System.Drawing.Size(496, 55)
        Me.FrmAlbComp.TabIndex = 105
        Me.FrmAlbComp.TabStop = False
        Me.FrmAlbComp.Tag = ""
        Me.FrmAlbComp.Text = "Albarán Acompañamiento"
        '
        'LblAlbAcomp
        '
        Me.LblAlbAcomp.Location = New System.Drawing.Point(11, 29)
        Me.LblAlbAcomp.Name = "LblAlbAcomp"
        Me.LblAlbAcomp.Size = New System.Drawing.Size(69, 13)
        Me.LblAlbAcomp.TabIndex = 0
        Me.LblAlbAcomp.Tag = ""
        Me.LblAlbAcomp.Text = "Nº Albarán"
        '
        'TxtAlbAcomp
        '
        Me.TryDataBinding(Me.TxtAlbAcomp, New System.Windows.Forms.Binding("Text", Me, "NAlbAcompa", True))
        Me.TxtAlbAcomp.DisabledBackColor = System.Drawing.Color.White
        Me.TxtAlbAcomp.Location = New System.Drawing.Point(124, 25)
        Me.TxtAlbAcomp.Name = "TxtAlbAcomp"
        Me.TxtAlbAcomp.Size = New System.Drawing.Size(366, 21)
        Me.TxtAlbAcomp.TabIndex = 25
        '
        'FrmCentros
        '
        Me.FrmCentros.Controls.Add(Me.LblCentroGestion)
        Me.FrmCentros.Controls.Add(Me.CmbCentroGestion)
        Me.FrmCentros.Controls.Add(Me.LblCentroCoste)
        Me.FrmCentros.Controls.Add(Me.CmbCentroCoste)
        Me.FrmCentros.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmCentros.Location = New System.Drawing.Point(0, 0)
        Me.FrmCentros.Name = "FrmCentros"
        Me.FrmCentros.Size = New System.Drawing.Size(496, 75)
        Me.FrmCentros.TabIndex = 112
        Me.FrmCentros.TabStop = False
        Me.FrmCentros.Tag = ""
        '
        'LblCentroGestion
        '
        Me.LblCentroGestion.Location = New System.Drawing.Point(11, 23)
        Me.LblCentroGestion.Name = "LblCentroGestion"
        Me.LblCentroGestion.Size = New System.Drawing.Size(93, 13)
        Me.LblCentroGestion.TabIndex = 110
        Me.LblCentroGestion.Text = "Centro Gestión"
        '
        'CmbCentroGestion
        '
        Me.TryDataBinding(Me.CmbCentroGestion, New System.Windows.Forms.Binding("Value", Me, "IDCentroGestion", True))
        CmbCentroGestion_DesignTimeLayout.LayoutString = resources.GetString("CmbCentroGestion_DesignTimeLayout.LayoutString")
        Me.CmbCentroGestion.DesignTimeLayout = CmbCentroGestion_DesignTimeLayout
        Me.CmbCentroGestion.DisabledBackColor = System.Drawing.Color.White
        Me.CmbCentroGestion.DisplayMember = "DescCentroGestion"
        Me.CmbCentroGestion.EntityName = "CentroGestion"
        Me.CmbCentroGestion.Location = New System.Drawing.Point(124, 19)
        Me.CmbCentroGestion.Name = "CmbCentroGestion"
        Me.CmbCentroGestion.PrimaryDataFields = "IDCentroGestion"
        Me.CmbCentroGestion.SecondaryDataFields = "IDCentroGestion"
        Me.CmbCentroGestion.SelectedIndex = -1
        Me.CmbCentroGestion.SelectedItem = Nothing
        Me.CmbCentroGestion.Size = New System.Drawing.Size(366, 21)
        Me.CmbCentroGestion.TabIndex = 0
        Me.CmbCentroGestion.ValueMember = "IDCentroGestion"
        Me.CmbCentroGestion.ViewName = "tbMaestroCentroGestion"
        '
        'LblCentroCoste
        '
        Me.LblCentroCoste.Location = New System.Drawing.Point(11, 48)
        Me.LblCentroCoste.Name = "LblCentroCoste"
        Me.LblCentroCoste.Size = New System.Drawing.Size(83, 13)
        Me.LblCentroCoste.TabIndex = 111
        Me.LblCentroCoste.Text = "Centro Coste"
        '
        'CmbCentroCoste
        '
        Me.TryDataBinding(Me.CmbCentroCoste, New System.Windows.Forms.Binding("Value", Me, "IDCentroCoste", True))
        CmbCentroCoste_DesignTimeLayout.LayoutString = resources.GetString("CmbCentroCoste_DesignTimeLayout.LayoutString")
        Me.CmbCentroCoste.DesignTimeLayout = CmbCentroCoste_DesignTimeLayout
        Me.CmbCentroCoste.DisabledBackColor = System.Drawing.Color.White
        Me.CmbCentroCoste.DisplayMember = "DescCentroCoste"
        Me.CmbCentroCoste.EntityName = "CentroCosteAnalitica"
        Me.CmbCentroCoste.Location = New System.Drawing.Point(124, 44)
        Me.CmbCentroCoste.Name = "CmbCentroCoste"
        Me.CmbCentroCoste.PrimaryDataFields = "IDCentroCoste"
        Me.CmbCentroCoste.SecondaryDataFields = "IDCentroCoste"
        Me.CmbCentroCoste.SelectedIndex = -1
        Me.CmbCentroCoste.SelectedItem = Nothing
        Me.CmbCentroCoste.Size = New System.Drawing.Size(366, 21)
        Me.CmbCentroCoste.TabIndex = 1
        Me.CmbCentroCoste.ValueMember = "IDCentroCoste"
        Me.CmbCentroCoste.ViewName = "tbMaestroCentroCosteAnalitica"
        '
        'TabPagePicVarios
        '
        Me.TabPagePicVarios.Controls.Add(Me.PnlVarios)
        Me.TabPagePicVarios.Key = "Varios"
        Me.TabPagePicVarios.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicVarios.Name = "TabPagePicVarios"
        Me.TabPagePicVarios.Size = New System.Drawing.Size(878, 488)
        Me.TabPagePicVarios.TabStop = True
        Me.TabPagePicVarios.Text = "Varios"
        '
        'PnlVarios
        '
        Me.PnlVarios.Controls.Add(Me.FraGastos)
        Me.PnlVarios.Controls.Add(Me.fraTPV)
        Me.PnlVarios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlVarios.Location = New System.Drawing.Point(0, 0)
        Me.PnlVarios.Name = "PnlVarios"
        Me.PnlVarios.Size = New System.Drawing.Size(878, 488)
        Me.PnlVarios.TabIndex = 56
        '
        'FraGastos
        '
        Me.FraGastos.Controls.Add(Me.AdvFacturaOtros)
        Me.FraGastos.Controls.Add(Me.AdvFacturaDespacho)
        Me.FraGastos.Controls.Add(Me.AdvFacturaPortes)
        Me.FraGastos.Controls.Add(Me.ULblFacturaOtros)
        Me.FraGastos.Controls.Add(Me.UlblFacturaPortes)
        Me.FraGastos.Controls.Add(Me.UlblFacturaDespacho)
        Me.FraGastos.Controls.Add(Me.LblOtros)
        Me.FraGastos.Controls.Add(Me.LblDespacho)
        Me.FraGastos.Controls.Add(Me.LblPortes)
        Me.FraGastos.Location = New System.Drawing.Point(6, 131)
        Me.FraGastos.Name = "FraGastos"
        Me.FraGastos.Size = New System.Drawing.Size(865, 102)
        Me.FraGastos.TabIndex = 2
        Me.FraGastos.TabStop = False
        Me.FraGastos.Tag = ""
        Me.FraGastos.Text = "Gastos"
        '
        'AdvFacturaOtros
        '
        Me.AdvFacturaOtros.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("NFactura", Me.ULblFacturaOtros)})
        Me.TryDataBinding(Me.AdvFacturaOtros, New System.Windows.Forms.Binding("Text", Me, "IDFacturaOtros", True))
        Me.AdvFacturaOtros.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFacturaOtros.EntityName = "FacturaCompraCabecera"
        Me.AdvFacturaOtros.Location = New System.Drawing.Point(88, 73)
        Me.AdvFacturaOtros.Name = "AdvFacturaOtros"
        Me.AdvFacturaOtros.PrimaryDataFields = "IDFacturaOtros"
        Me.AdvFacturaOtros.SecondaryDataFields = "IDFactura"
        Me.AdvFacturaOtros.Size = New System.Drawing.Size(104, 23)
        Me.AdvFacturaOtros.TabIndex = 99
        Me.AdvFacturaOtros.ViewName = "tbFacturaCompraCabecera"
        '
        'ULblFacturaOtros
        '
        Me.TryDataBinding(Me.ULblFacturaOtros, New System.Windows.Forms.Binding("Text", Me, "NFacturaOtros", True))
        Me.ULblFacturaOtros.Location = New System.Drawing.Point(197, 75)
        Me.ULblFacturaOtros.Name = "ULblFacturaOtros"
        Me.ULblFacturaOtros.Size = New System.Drawing.Size(361, 21)
        Me.ULblFacturaOtros.TabIndex = 98
        '
        'AdvFacturaDespacho
        '
        Me.AdvFacturaDespacho.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("NFactura", Me.UlblFacturaDespacho)})
        Me.TryDataBinding(Me.AdvFacturaDespacho, New System.Windows.Forms.Binding("Text", Me, "IDFacturaDespacho", True))
        Me.AdvFacturaDespacho.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFacturaDespacho.EntityName = "FacturaCompraCabecera"
        Me.AdvFacturaDespacho.Location = New System.Drawing.Point(88, 47)
        Me.AdvFacturaDespacho.Name = "AdvFacturaDespacho"
        Me.AdvFacturaDespacho.PrimaryDataFields = "IDFacturaDespacho"
        Me.AdvFacturaDespacho.SecondaryDataFields = "IDFactura"
        Me.AdvFacturaDespacho.Size = New System.Drawing.Size(104, 23)
        Me.AdvFacturaDespacho.TabIndex = 98
        Me.AdvFacturaDespacho.ViewName = "tbFacturaCompraCabecera"
        '
        'UlblFacturaDespacho
        '
        Me.TryDataBinding(Me.UlblFacturaDespacho, New System.Windows.Forms.Binding("Text", Me, "NFacturaDespacho", True))
        Me.UlblFacturaDespacho.Location = New System.Drawing.Point(197, 49)
        Me.UlblFacturaDespacho.Name = "UlblFacturaDespacho"
        Me.UlblFacturaDespacho.Size = New System.Drawing.Size(361, 21)
        Me.UlblFacturaDespacho.TabIndex = 100
        '
        'AdvFacturaPortes
        '
        Me.AdvFacturaPortes.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("NFactura", Me.UlblFacturaPortes)})
        Me.TryDataBinding(Me.AdvFacturaPortes, New System.Windows.Forms.Binding("Text", Me, "IDFacturaPortes", True))
        Me.AdvFacturaPortes.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFacturaPortes.EntityName = "FacturaCompraCabecera"
        Me.AdvFacturaPortes.Location = New System.Drawing.Point(88, 21)
        Me.AdvFacturaPortes.Name = "AdvFacturaPortes"
        Me.AdvFacturaPortes.PrimaryDataFields = "IDFacturaPortes"
        Me.AdvFacturaPortes.SecondaryDataFields = "IDFactura"
        Me.AdvFacturaPortes.Size = New System.Drawing.Size(104, 23)
        Me.AdvFacturaPortes.TabIndex = 97
        Me.AdvFacturaPortes.ViewName = "tbFacturaCompraCabecera"
        '
        'UlblFacturaPortes
        '
        Me.TryDataBinding(Me.UlblFacturaPortes, New System.Windows.Forms.Binding("Text", Me, "NFacturaPortes", True))
        Me.UlblFacturaPortes.Location = New System.Drawing.Point(197, 23)
        Me.UlblFacturaPortes.Name = "UlblFacturaPortes"
        Me.UlblFacturaPortes.Size = New System.Drawing.Size(361, 21)
        Me.UlblFacturaPortes.TabIndex = 99
        '
        'LblOtros
        '
        Me.LblOtros.Location = New System.Drawing.Point(11, 78)
        Me.LblOtros.Name = "LblOtros"
        Me.LblOtros.Size = New System.Drawing.Size(38, 13)
        Me.LblOtros.TabIndex = 96
        Me.LblOtros.Tag = "IdRec=47180;"
        Me.LblOtros.Text = "Otros"
        '
        'LblDespacho
        '
        Me.LblDespacho.Location = New System.Drawing.Point(11, 52)
        Me.LblDespacho.Name = "LblDespacho"
        Me.LblDespacho.Size = New System.Drawing.Size(63, 13)
        Me.LblDespacho.TabIndex = 94
        Me.LblDespacho.Tag = ""
        Me.LblDespacho.Text = "Despacho"
        '
        'LblPortes
        '
        Me.LblPortes.Location = New System.Drawing.Point(11, 26)
        Me.LblPortes.Name = "LblPortes"
        Me.LblPortes.Size = New System.Drawing.Size(43, 13)
        Me.LblPortes.TabIndex = 92
        Me.LblPortes.Tag = "IdRec=9080;"
        Me.LblPortes.Text = "Portes"
        '
        'fraTPV
        '
        Me.fraTPV.Controls.Add(Me.LblVendedor)
        Me.fraTPV.Controls.Add(Me.AdvVendedor)
        Me.fraTPV.Controls.Add(Me.ULblVendedor)
        Me.fraTPV.Location = New System.Drawing.Point(6, 66)
        Me.fraTPV.Name = "fraTPV"
        Me.fraTPV.Size = New System.Drawing.Size(865, 62)
        Me.fraTPV.TabIndex = 1
        Me.fraTPV.TabStop = False
        Me.fraTPV.Text = "TPV"
        '
        'LblVendedor
        '
        Me.LblVendedor.Location = New System.Drawing.Point(16, 28)
        Me.LblVendedor.Name = "LblVendedor"
        Me.LblVendedor.Size = New System.Drawing.Size(61, 13)
        Me.LblVendedor.TabIndex = 111
        Me.LblVendedor.Tag = "IdRec=5970;"
        Me.LblVendedor.Text = "Vendedor"
        '
        'AdvVendedor
        '
        Me.AdvVendedor.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescOperario", Me.ULblVendedor)})
        Me.TryDataBinding(Me.AdvVendedor, New System.Windows.Forms.Binding("Value", Me, "IDVendedor", True))
        Me.AdvVendedor.DisabledBackColor = System.Drawing.Color.White
        Me.AdvVendedor.EntityName = "Operario"
        Me.AdvVendedor.Location = New System.Drawing.Point(88, 23)
        Me.AdvVendedor.Name = "AdvVendedor"
        Me.AdvVendedor.PrimaryDataFields = "IdVendedor"
        Me.AdvVendedor.SecondaryDataFields = "IDOperario"
        Me.AdvVendedor.Size = New System.Drawing.Size(104, 23)
        Me.AdvVendedor.TabIndex = 110
        Me.AdvVendedor.ViewName = "tbMaestroOperario"
        '
        'ULblVendedor
        '
        Me.TryDataBinding(Me.ULblVendedor, New System.Windows.Forms.Binding("Text", Me.AdvVendedor, "DescOperario", True))
        Me.ULblVendedor.Location = New System.Drawing.Point(197, 24)
        Me.ULblVendedor.Name = "ULblVendedor"
        Me.ULblVendedor.Size = New System.Drawing.Size(361, 21)
        Me.ULblVendedor.TabIndex = 112
        '
        'PnlCabecera
        '
        Me.PnlCabecera.Controls.Add(Me.FraCliente)
        Me.PnlCabecera.Controls.Add(Me.FraTipoAlbaran)
        Me.PnlCabecera.Controls.Add(Me.FraAlbaran)
        Me.PnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PnlCabecera.Name = "PnlCabecera"
        Me.PnlCabecera.Size = New System.Drawing.Size(880, 167)
        Me.PnlCabecera.TabIndex = 1
        '
        'FraCliente
        '
        Me.FraCliente.Controls.Add(Me.AdvIDCliente)
        Me.FraCliente.Controls.Add(Me.txtPais)
        Me.FraCliente.Controls.Add(Me.TxtFax)
        Me.FraCliente.Controls.Add(Me.TxtRazonSocial)
        Me.FraCliente.Controls.Add(Me.lblCIF)
        Me.FraCliente.Controls.Add(Me.LblRazonSocial)
        Me.FraCliente.Controls.Add(Me.txtCIF)
        Me.FraCliente.Controls.Add(Me.TxtTelefono)
        Me.FraCliente.Controls.Add(Me.LblFax)
        Me.FraCliente.Controls.Add(Me.lblObra)
        Me.FraCliente.Controls.Add(Me.TxtProvincia)
        Me.FraCliente.Controls.Add(Me.LblProveedorServicios)
        Me.FraCliente.Controls.Add(Me.TxtPoblacion)
        Me.FraCliente.Controls.Add(Me.LblTelefono)
        Me.FraCliente.Controls.Add(Me.TxtCodPostal)
        Me.FraCliente.Controls.Add(Me.AdvProveedorServicios)
        Me.FraCliente.Controls.Add(Me.TxtDireccion)
        Me.FraCliente.Controls.Add(Me.AdvObra)
        Me.FraCliente.Controls.Add(Me.LblCliente)
        Me.FraCliente.Controls.Add(Me.ULblProveedorServicios)
        Me.FraCliente.Controls.Add(Me.LblDireccion)
        Me.FraCliente.Controls.Add(Me.ULblDescCliente)
        Me.FraCliente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraCliente.Location = New System.Drawing.Point(123, 0)
        Me.FraCliente.Name = "FraCliente"
        Me.FraCliente.Size = New System.Drawing.Size(587, 167)
        Me.FraCliente.TabIndex = 1
        Me.FraCliente.TabStop = False
        '
        'AdvIDCliente
        '
        Me.AdvIDCliente.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCliente", Me.ULblDescCliente)})
        Me.TryDataBinding(Me.AdvIDCliente, New System.Windows.Forms.Binding("Text", Me, "IDCliente", True))
        Me.AdvIDCliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDCliente.EntityName = "Cliente"
        Me.AdvIDCliente.Location = New System.Drawing.Point(85, 12)
        Me.AdvIDCliente.Name = "AdvIDCliente"
        Me.AdvIDCliente.PrimaryDataFields = "IDCliente"
        Me.AdvIDCliente.SecondaryDataFields = "IDCliente"
        Me.AdvIDCliente.Size = New System.Drawing.Size(115, 23)
        Me.AdvIDCliente.TabIndex = 162
        Me.AdvIDCliente.ViewName = "tbMaestroCliente"
        '
        'ULblDescCliente
        '
        Me.TryDataBinding(Me.ULblDescCliente, New System.Windows.Forms.Binding("Text", Me.AdvIDCliente, "DescCliente", True))
        Me.ULblDescCliente.Location = New System.Drawing.Point(206, 12)
        Me.ULblDescCliente.Name = "ULblDescCliente"
        Me.ULblDescCliente.Size = New System.Drawing.Size(193, 21)
        Me.ULblDescCliente.TabIndex = 173
        '
        'txtPais
        '
        Me.TryDataBinding(Me.txtPais, New System.Windows.Forms.Binding("Text", Me.AdvIDCliente, "IDPais", True))
        Me.txtPais.DisabledBackColor = System.Drawing.Color.White
        Me.txtPais.Enabled = False
        Me.txtPais.Location = New System.Drawing.Point(447, 86)
        Me.txtPais.Name = "txtPais"
        Me.txtPais.Size = New System.Drawing.Size(134, 21)
        Me.txtPais.TabIndex = 182
        '
        'TxtFax
        '
        Me.TryDataBinding(Me.TxtFax, New System.Windows.Forms.Binding("Text", Me.AdvIDCliente, "Fax", True))
        Me.TxtFax.DisabledBackColor = System.Drawing.Color.White
        Me.TxtFax.Enabled = False
        Me.TxtFax.Location = New System.Drawing.Point(246, 110)
        Me.TxtFax.Name = "TxtFax"
        Me.TxtFax.Size = New System.Drawing.Size(107, 21)
        Me.TxtFax.TabIndex = 14
        '
        'TxtRazonSocial
        '
        Me.TryDataBinding(Me.TxtRazonSocial, New System.Windows.Forms.Binding("Text", Me.AdvIDCliente, "RazonSocial", True))
        Me.TxtRazonSocial.DisabledBackColor = System.Drawing.Color.White
        Me.TxtRazonSocial.Enabled = False
        Me.TxtRazonSocial.Location = New System.Drawing.Point(85, 38)
        Me.TxtRazonSocial.Name = "TxtRazonSocial"
        Me.TxtRazonSocial.Size = New System.Drawing.Size(496, 21)
        Me.TxtRazonSocial.TabIndex = 164
        '
        'lblCIF
        '
        Me.lblCIF.Location = New System.Drawing.Point(405, 17)
        Me.lblCIF.Name = "lblCIF"
        Me.lblCIF.Size = New System.Drawing.Size(72, 13)
        Me.lblCIF.TabIndex = 176
        Me.lblCIF.Tag = ""
        Me.lblCIF.Text = "Documento"
        '
        'LblRazonSocial
        '
        Me.LblRazonSocial.Location = New System.Drawing.Point(6, 41)
        Me.LblRazonSocial.Name = "LblRazonSocial"
        Me.LblRazonSocial.Size = New System.Drawing.Size(80, 13)
        Me.LblRazonSocial.TabIndex = 171
        Me.LblRazonSocial.Tag = "IdRec=4426;"
        Me.LblRazonSocial.Text = "Razón Social"
        Me.LblRazonSocial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCIF
        '
        Me.TryDataBinding(Me.txtCIF, New System.Windows.Forms.Binding("Text", Me.AdvIDCliente, "CifCliente", True))
        Me.txtCIF.DisabledBackColor = System.Drawing.Color.White
        Me.txtCIF.Enabled = False
        Me.txtCIF.Location = New System.Drawing.Point(481, 14)
        Me.txtCIF.Name = "txtCIF"
        Me.txtCIF.Size = New System.Drawing.Size(100, 21)
        Me.txtCIF.TabIndex = 177
        '
        'TxtTelefono
        '
        Me.TryDataBinding(Me.TxtTelefono, New System.Windows.Forms.Binding("Text", Me.AdvIDCliente, "Telefono", True))
        Me.TxtTelefono.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTelefono.Enabled = False
        Me.TxtTelefono.Location = New System.Drawing.Point(85, 110)
        Me.TxtTelefono.Name = "TxtTelefono"
        Me.TxtTelefono.Size = New System.Drawing.Size(107, 21)
        Me.TxtTelefono.TabIndex = 9
        '
        'LblFax
        '
        Me.LblFax.Location = New System.Drawing.Point(214, 113)
        Me.LblFax.Name = "LblFax"
        Me.LblFax.Size = New System.Drawing.Size(26, 13)
        Me.LblFax.TabIndex = 95
        Me.LblFax.Tag = "IdRec=4415;"
        Me.LblFax.Text = "Fax"
        Me.LblFax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblObra
        '
        Me.lblObra.Location = New System.Drawing.Point(385, 115)
        Me.lblObra.Name = "lblObra"
        Me.lblObra.Size = New System.Drawing.Size(57, 13)
        Me.lblObra.TabIndex = 175
        Me.lblObra.Tag = ""
        Me.lblObra.Text = "Proyecto"
        '
        'TxtProvincia
        '
        Me.TryDataBinding(Me.TxtProvincia, New System.Windows.Forms.Binding("Text", Me.AdvIDCliente, "Provincia", True))
        Me.TxtProvincia.DisabledBackColor = System.Drawing.Color.White
        Me.TxtProvincia.Enabled = False
        Me.TxtProvincia.Location = New System.Drawing.Point(304, 86)
        Me.TxtProvincia.Name = "TxtProvincia"
        Me.TxtProvincia.Size = New System.Drawing.Size(139, 21)
        Me.TxtProvincia.TabIndex = 168
        '
        'LblProveedorServicios
        '
        Me.LblProveedorServicios.Location = New System.Drawing.Point(6, 138)
        Me.LblProveedorServicios.Name = "LblProveedorServicios"
        Me.LblProveedorServicios.Size = New System.Drawing.Size(70, 13)
        Me.LblProveedorServicios.TabIndex = 131
        Me.LblProveedorServicios.Text = "Prov. Serv."
        Me.LblProveedorServicios.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblProveedorServicios.Visible = False
        '
        'TxtPoblacion
        '
        Me.TryDataBinding(Me.TxtPoblacion, New System.Windows.Forms.Binding("Text", Me.AdvIDCliente, "Poblacion", True))
        Me.TxtPoblacion.DisabledBackColor = System.Drawing.Color.White
        Me.TxtPoblacion.Enabled = False
        Me.TxtPoblacion.Location = New System.Drawing.Point(85, 86)
        Me.TxtPoblacion.Name = "TxtPoblacion"
        Me.TxtPoblacion.Size = New System.Drawing.Size(216, 21)
        Me.TxtPoblacion.TabIndex = 167
        '
        'LblTelefono
        '
        Me.LblTelefono.Location = New System.Drawing.Point(6, 113)
        Me.LblTelefono.Name = "LblTelefono"
        Me.LblTelefono.Size = New System.Drawing.Size(55, 13)
        Me.LblTelefono.TabIndex = 130
        Me.LblTelefono.Text = "Teléfono"
        Me.LblTelefono.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCodPostal
        '
        Me.TryDataBinding(Me.TxtCodPostal, New System.Windows.Forms.Binding("Text", Me.AdvIDCliente, "CodPostal", True))
        Me.TxtCodPostal.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCodPostal.Enabled = False
        Me.TxtCodPostal.Location = New System.Drawing.Point(518, 62)
        Me.TxtCodPostal.Name = "TxtCodPostal"
        Me.TxtCodPostal.Size = New System.Drawing.Size(63, 21)
        Me.TxtCodPostal.TabIndex = 166
        '
        'AdvProveedorServicios
        '
        Me.AdvProveedorServicios.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescProveedor", Me.ULblProveedorServicios)})
        Me.TryDataBinding(Me.AdvProveedorServicios, New System.Windows.Forms.Binding("Text", Me, "IDProveedorServicio", True))
        Me.AdvProveedorServicios.DisabledBackColor = System.Drawing.Color.White
        Me.AdvProveedorServicios.EntityName = "Proveedor"
        Me.AdvProveedorServicios.Location = New System.Drawing.Point(85, 134)
        Me.AdvProveedorServicios.Name = "AdvProveedorServicios"
        Me.AdvProveedorServicios.PrimaryDataFields = "IDProveedorServicio"
        Me.AdvProveedorServicios.SecondaryDataFields = "IDProveedor"
        Me.AdvProveedorServicios.Size = New System.Drawing.Size(136, 23)
        Me.AdvProveedorServicios.TabIndex = 124
        Me.AdvProveedorServicios.ViewName = "tbMaestroProveedor"
        Me.AdvProveedorServicios.Visible = False
        '
        'ULblProveedorServicios
        '
        Me.TryDataBinding(Me.ULblProveedorServicios, New System.Windows.Forms.Binding("Text", Me.AdvProveedorServicios, "DescProveedor", True))
        Me.ULblProveedorServicios.Location = New System.Drawing.Point(225, 134)
        Me.ULblProveedorServicios.Name = "ULblProveedorServicios"
        Me.ULblProveedorServicios.Size = New System.Drawing.Size(356, 23)
        Me.ULblProveedorServicios.TabIndex = 125
        Me.ULblProveedorServicios.Visible = False
        '
        'TxtDireccion
        '
        Me.TryDataBinding(Me.TxtDireccion, New System.Windows.Forms.Binding("Text", Me.AdvIDCliente, "Direccion", True))
        Me.TxtDireccion.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDireccion.Enabled = False
        Me.TxtDireccion.Location = New System.Drawing.Point(85, 62)
        Me.TxtDireccion.Name = "TxtDireccion"
        Me.TxtDireccion.Size = New System.Drawing.Size(430, 21)
        Me.TxtDireccion.TabIndex = 165
        '
        'AdvObra
        '
        Me.TryDataBinding(Me.AdvObra, New System.Windows.Forms.Binding("Value", Me.AdvIDCliente, "IDObra", True))
        Me.AdvObra.DisabledBackColor = System.Drawing.Color.White
        Me.AdvObra.DisplayField = "NObra"
        Me.AdvObra.Enabled = False
        Me.AdvObra.EntityName = "ObraCabecera"
        Me.AdvObra.Location = New System.Drawing.Point(447, 110)
        Me.AdvObra.Name = "AdvObra"
        Me.AdvObra.PrimaryDataFields = "IDObra"
        Me.AdvObra.SecondaryDataFields = "IDObra"
        Me.AdvObra.Size = New System.Drawing.Size(134, 23)
    End Sub

#End Region

End Class
