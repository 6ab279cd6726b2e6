Option Strict Off
Option Explicit On

Partial Public Class MntoCentroGestion
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridAlmacen_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEX_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column0.ButtonImage")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoCentroGestion))
        Dim GridUsuarios_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridAlmacenSuminist_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEX_DesignTimeLayout_Reference_1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column1.ButtonImage")
        Dim GrdFormasPagoTPV_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridPCs_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.PnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.advPoblacion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advCodPostal = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblIDCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtIDCentroGestion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblDireccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtDireccion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblCodPostal = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblProvincia = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtProvincia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblIDPais = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblIDPais = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDPais = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblTelefono = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtTelefono = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblFax = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtFax = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblEMail = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtEMail = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TxtDescCentroGestion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ChkSedeCentral = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.pnlLineas = New Cyrinex.Expertis.Engine.UI.Panel
        Me.TabLineas = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPagepicAlmacenes = New Janus.Windows.UI.Tab.UITabPage
        Me.GridAlmacen = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPagePicUsuarios = New Janus.Windows.UI.Tab.UITabPage
        Me.GridUsuarios = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPagepicCompras = New Janus.Windows.UI.Tab.UITabPage
        Me.AdvContFactCompra = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblContadorFC = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvContAlbCompra = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblContadorAC = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvContPedCompra = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.UlblContadorPC = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ULblContadorFC = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblContadorPC = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblContadorAC = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPagepicVentas = New Janus.Windows.UI.Tab.UITabPage
        Me.FrmContadoresVentas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblBancoPropioCaja = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblDescBancoPropio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvBancoPropio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDContadorAvisos = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvContFactVenta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblContFactVenta = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvContAlbVenta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblContadorAV = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvContPedVenta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblContadorPV = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ULblIDContadorAvisos = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblIDContadorAvisos = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblContadorPV = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblContadorAV = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblContadorFV = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPagePicEDI = New Janus.Windows.UI.Tab.UITabPage
        Me.LblConsignatario = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblBuzon = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtIDConsignatario = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TxtIDBuzonEDI = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TabPagePicObras = New Janus.Windows.UI.Tab.UITabPage
        Me.ulblIDContadorObraPresup = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulblIDContadorCodTrabajo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulblIDContadorObra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbladvIDObraCalendario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDContadorObraPresup = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDContadorCodTrabajo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDContadorObra = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDObraCalendario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblIDObraCalendario = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblIDContadorObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblIDContadorCodTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblIDContadorObraPresup = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPagePicSolicitInternas = New Janus.Windows.UI.Tab.UITabPage
        Me.GridAlmacenSuminist = New Cyrinex.Expertis.Engine.UI.Grid
        Me.fwiGestionStocks = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.frmPrivCentro = New Cyrinex.Expertis.Engine.UI.Frame
        Me.fwiSolicitOtrosCentros = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.fwiModOtrosCentros = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.fwiValidCantidad = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.frmAccTratSolicit = New Cyrinex.Expertis.Engine.UI.Frame
        Me.fwiCambioEstSolicit = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.fwiPrepararExpediciones = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.fwiLanzarExpediciones = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.fwiLanzarPedCompra = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.fwiLanzarPetOferta = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.TabPagePicTPV = New Janus.Windows.UI.Tab.UITabPage
        Me.FraFormasPago = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdFormasPagoTPV = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FraPCs = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GridPCs = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImgLstPC = New System.Windows.Forms.ImageList(Me.components)
        Me.PnlAdvertencia = New Cyrinex.Expertis.Engine.UI.Panel
        Me.LblAdvertencia = New Cyrinex.Expertis.Engine.UI.Label
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.FraContadores = New Cyrinex.Expertis.Engine.UI.Frame
        Me.BtnQuitarLogo = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnRutaLogo = New Cyrinex.Expertis.Engine.UI.Button
        Me.TxtRutaLogoTicket = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblRutaLogo = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulblGaficoRecurso = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvGraficoRecurso = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblContRecepTransf = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblDescContRecepTransf = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvContRecepTransf = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblContSolTransf = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblDescContSolTransf = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvContSolTransf = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblAdvContadorVale = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulblAdvContadorVale = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvContadorVale = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblContadorTPVVenta = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblContadorTPVVenta = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvContadorTPVVenta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblTarifaPre = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblClientePorDefecto = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblClientePorDefecto = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvClientePorDefecto = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LbliTarifaPre = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTarifaPre = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.TabPagePicBodega = New Janus.Windows.UI.Tab.UITabPage
        Me.TxtSYNOLOR = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblSYNOLOR = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvContBdgOperPlanif = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblContBdgOperPlanif = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblContadorBdgOperPlanif = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvContBdgOper = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblContBdgOper = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblContadorBdgOper = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblNIDPB = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtNIDPB = New Cyrinex.Expertis.Engine.UI.TextBox
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.PnlCabecera.SuspendLayout()
        Me.pnlLineas.SuspendLayout()
        CType(Me.TabLineas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabLineas.SuspendLayout()
        Me.TabPagepicAlmacenes.SuspendLayout()
        CType(Me.GridAlmacen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagePicUsuarios.SuspendLayout()
        CType(Me.GridUsuarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagepicCompras.SuspendLayout()
        Me.TabPagepicVentas.SuspendLayout()
        Me.FrmContadoresVentas.SuspendLayout()
        Me.TabPagePicEDI.SuspendLayout()
        Me.TabPagePicObras.SuspendLayout()
        Me.TabPagePicSolicitInternas.SuspendLayout()
        CType(Me.GridAlmacenSuminist, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmPrivCentro.SuspendLayout()
        Me.frmAccTratSolicit.SuspendLayout()
        Me.TabPagePicTPV.SuspendLayout()
        Me.FraFormasPago.SuspendLayout()
        CType(Me.GrdFormasPagoTPV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraPCs.SuspendLayout()
        CType(Me.GridPCs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlAdvertencia.SuspendLayout()
        Me.FraContadores.SuspendLayout()
        Me.TabPagePicBodega.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(721, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.pnlLineas)
        Me.MainPanel.Controls.Add(Me.PnlCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(784, 542)
        '
        'PnlCabecera
        '
        Me.PnlCabecera.Controls.Add(Me.advPoblacion)
        Me.PnlCabecera.Controls.Add(Me.advCodPostal)
        Me.PnlCabecera.Controls.Add(Me.Label1)
        Me.PnlCabecera.Controls.Add(Me.LblIDCentroGestion)
        Me.PnlCabecera.Controls.Add(Me.TxtIDCentroGestion)
        Me.PnlCabecera.Controls.Add(Me.LblDireccion)
        Me.PnlCabecera.Controls.Add(Me.TxtDireccion)
        Me.PnlCabecera.Controls.Add(Me.LblCodPostal)
        Me.PnlCabecera.Controls.Add(Me.LblProvincia)
        Me.PnlCabecera.Controls.Add(Me.TxtProvincia)
        Me.PnlCabecera.Controls.Add(Me.LblIDPais)
        Me.PnlCabecera.Controls.Add(Me.ULblIDPais)
        Me.PnlCabecera.Controls.Add(Me.AdvIDPais)
        Me.PnlCabecera.Controls.Add(Me.LblTelefono)
        Me.PnlCabecera.Controls.Add(Me.TxtTelefono)
        Me.PnlCabecera.Controls.Add(Me.LblFax)
        Me.PnlCabecera.Controls.Add(Me.TxtFax)
        Me.PnlCabecera.Controls.Add(Me.LblEMail)
        Me.PnlCabecera.Controls.Add(Me.TxtEMail)
        Me.PnlCabecera.Controls.Add(Me.TxtDescCentroGestion)
        Me.PnlCabecera.Controls.Add(Me.ChkSedeCentral)
        Me.PnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PnlCabecera.Name = "PnlCabecera"
        Me.PnlCabecera.Size = New System.Drawing.Size(784, 109)
        Me.PnlCabecera.TabIndex = 0
        '
        'advPoblacion
        '
        Me.TryDataBinding(Me.advPoblacion, New System.Windows.Forms.Binding("Text", Me, "Poblacion", True))
        Me.advPoblacion.DisabledBackColor = System.Drawing.Color.White
        Me.advPoblacion.EntityName = "Poblacion"
        Me.advPoblacion.Location = New System.Drawing.Point(243, 56)
        Me.advPoblacion.Name = "advPoblacion"
        Me.advPoblacion.PrimaryDataFields = "Poblacion"
        Me.advPoblacion.SecondaryDataFields = "DescPoblacion"
        Me.advPoblacion.Size = New System.Drawing.Size(284, 23)
        Me.advPoblacion.TabIndex = 6
        '
        'advCodPostal
        '
        Me.TryDataBinding(Me.advCodPostal, New System.Windows.Forms.Binding("Text", Me, "CodPostal", True))
        Me.advCodPostal.DisabledBackColor = System.Drawing.Color.White
        Me.advCodPostal.EntityName = "Poblacion"
        Me.advCodPostal.Location = New System.Drawing.Point(100, 56)
        Me.advCodPostal.Name = "advCodPostal"
        Me.advCodPostal.PrimaryDataFields = "CodPostal"
        Me.advCodPostal.SecondaryDataFields = "CodPostal"
        Me.advCodPostal.Size = New System.Drawing.Size(66, 23)
        Me.advCodPostal.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(176, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "Población"
        '
        'LblIDCentroGestion
        '
        Me.LblIDCentroGestion.Location = New System.Drawing.Point(5, 11)
        Me.LblIDCentroGestion.Name = "LblIDCentroGestion"
        Me.LblIDCentroGestion.Size = New System.Drawing.Size(93, 13)
        Me.LblIDCentroGestion.TabIndex = 13
        Me.LblIDCentroGestion.Text = "Centro Gestión"
        '
        'TxtIDCentroGestion
        '
        Me.TryDataBinding(Me.TxtIDCentroGestion, New System.Windows.Forms.Binding("Text", Me, "IDCentroGestion", True))
        Me.TxtIDCentroGestion.DisabledBackColor = System.Drawing.Color.White
        Me.TxtIDCentroGestion.Enabled = False
        Me.TxtIDCentroGestion.Location = New System.Drawing.Point(100, 8)
        Me.TxtIDCentroGestion.MaxLength = 10
        Me.TxtIDCentroGestion.Name = "TxtIDCentroGestion"
        Me.TxtIDCentroGestion.Size = New System.Drawing.Size(95, 21)
        Me.TxtIDCentroGestion.TabIndex = 0
        '
        'LblDireccion
        '
        Me.LblDireccion.Location = New System.Drawing.Point(5, 36)
        Me.LblDireccion.Name = "LblDireccion"
        Me.LblDireccion.Size = New System.Drawing.Size(60, 13)
        Me.LblDireccion.TabIndex = 15
        Me.LblDireccion.Text = "Dirección"
        '
        'TxtDireccion
        '
        Me.TryDataBinding(Me.TxtDireccion, New System.Windows.Forms.Binding("Text", Me, "Direccion", True))
        Me.TxtDireccion.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDireccion.Location = New System.Drawing.Point(100, 32)
        Me.TxtDireccion.MaxLength = 100
        Me.TxtDireccion.Name = "TxtDireccion"
        Me.TxtDireccion.Size = New System.Drawing.Size(427, 21)
        Me.TxtDireccion.TabIndex = 3
        '
        'LblCodPostal
        '
        Me.LblCodPostal.Location = New System.Drawing.Point(5, 60)
        Me.LblCodPostal.Name = "LblCodPostal"
        Me.LblCodPostal.Size = New System.Drawing.Size(29, 13)
        Me.LblCodPostal.TabIndex = 18
        Me.LblCodPostal.Text = "C.P."
        '
        'LblProvincia
        '
        Me.LblProvincia.Location = New System.Drawing.Point(533, 62)
        Me.LblProvincia.Name = "LblProvincia"
        Me.LblProvincia.Size = New System.Drawing.Size(59, 13)
        Me.LblProvincia.TabIndex = 22
        Me.LblProvincia.Text = "Provincia"
        '
        'TxtProvincia
        '
        Me.TryDataBinding(Me.TxtProvincia, New System.Windows.Forms.Binding("Text", Me, "Provincia", True))
        Me.TxtProvincia.DisabledBackColor = System.Drawing.Color.White
        Me.TxtProvincia.Location = New System.Drawing.Point(596, 58)
        Me.TxtProvincia.MaxLength = 100
        Me.TxtProvincia.Name = "TxtProvincia"
        Me.TxtProvincia.Size = New System.Drawing.Size(181, 21)
        Me.TxtProvincia.TabIndex = 7
        '
        'LblIDPais
        '
        Me.LblIDPais.Location = New System.Drawing.Point(533, 37)
        Me.LblIDPais.Name = "LblIDPais"
        Me.LblIDPais.Size = New System.Drawing.Size(30, 13)
        Me.LblIDPais.TabIndex = 25
        Me.LblIDPais.Text = "País"
        '
        'ULblIDPais
        '
        Me.TryDataBinding(Me.ULblIDPais, New System.Windows.Forms.Binding("Text", Me.AdvIDPais, "DescPais", True))
        Me.ULblIDPais.Location = New System.Drawing.Point(664, 32)
        Me.ULblIDPais.Name = "ULblIDPais"
        Me.ULblIDPais.Size = New System.Drawing.Size(111, 23)
        Me.ULblIDPais.TabIndex = 26
        Me.ULblIDPais.UseMnemonic = False
        '
        'AdvIDPais
        '
        Me.TryDataBinding(Me.AdvIDPais, New System.Windows.Forms.Binding("Text", Me, "IDPais", True))
        Me.AdvIDPais.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDPais.EntityName = "Pais"
        Me.AdvIDPais.Location = New System.Drawing.Point(596, 32)
        Me.AdvIDPais.MaxLength = 10
        Me.AdvIDPais.Name = "AdvIDPais"
        Me.AdvIDPais.PrimaryDataFields = "IDPais"
        Me.AdvIDPais.SecondaryDataFields = "IDPais"
        Me.AdvIDPais.Size = New System.Drawing.Size(64, 23)
        Me.AdvIDPais.TabIndex = 4
        '
        'LblTelefono
        '
        Me.LblTelefono.Location = New System.Drawing.Point(5, 87)
        Me.LblTelefono.Name = "LblTelefono"
        Me.LblTelefono.Size = New System.Drawing.Size(55, 13)
        Me.LblTelefono.TabIndex = 29
        Me.LblTelefono.Text = "Teléfono"
        '
        'TxtTelefono
        '
        Me.TryDataBinding(Me.TxtTelefono, New System.Windows.Forms.Binding("Text", Me, "Telefono", True))
        Me.TxtTelefono.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTelefono.Location = New System.Drawing.Point(100, 83)
        Me.TxtTelefono.MaxLength = 25
        Me.TxtTelefono.Name = "TxtTelefono"
        Me.TxtTelefono.Size = New System.Drawing.Size(107, 21)
        Me.TxtTelefono.TabIndex = 8
        '
        'LblFax
        '
        Me.LblFax.Location = New System.Drawing.Point(239, 87)
        Me.LblFax.Name = "LblFax"
        Me.LblFax.Size = New System.Drawing.Size(26, 13)
        Me.LblFax.TabIndex = 30
        Me.LblFax.Text = "Fax"
        '
        'TxtFax
        '
        Me.TryDataBinding(Me.TxtFax, New System.Windows.Forms.Binding("Text", Me, "Fax", True))
        Me.TxtFax.DisabledBackColor = System.Drawing.Color.White
        Me.TxtFax.Location = New System.Drawing.Point(274, 83)
        Me.TxtFax.MaxLength = 25
        Me.TxtFax.Name = "TxtFax"
        Me.TxtFax.Size = New System.Drawing.Size(107, 21)
        Me.TxtFax.TabIndex = 9
        '
        'LblEMail
        '
        Me.LblEMail.Location = New System.Drawing.Point(398, 87)
        Me.LblEMail.Name = "LblEMail"
        Me.LblEMail.Size = New System.Drawing.Size(41, 13)
        Me.LblEMail.TabIndex = 32
        Me.LblEMail.Text = "e-Mail"
        '
        'TxtEMail
        '
        Me.TryDataBinding(Me.TxtEMail, New System.Windows.Forms.Binding("Text", Me, "Email", True))
        Me.TxtEMail.DisabledBackColor = System.Drawing.Color.White
        Me.TxtEMail.Location = New System.Drawing.Point(445, 83)
        Me.TxtEMail.MaxLength = 100
        Me.TxtEMail.Name = "TxtEMail"
        Me.TxtEMail.Size = New System.Drawing.Size(332, 21)
        Me.TxtEMail.TabIndex = 10
        '
        'TxtDescCentroGestion
        '
        Me.TryDataBinding(Me.TxtDescCentroGestion, New System.Windows.Forms.Binding("Text", Me, "DescCentroGestion", True))
        Me.TxtDescCentroGestion.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescCentroGestion.Location = New System.Drawing.Point(198, 8)
        Me.TxtDescCentroGestion.MaxLength = 300
        Me.TxtDescCentroGestion.Name = "TxtDescCentroGestion"
        Me.TxtDescCentroGestion.Size = New System.Drawing.Size(470, 21)
        Me.TxtDescCentroGestion.TabIndex = 1
        '
        'ChkSedeCentral
        '
        Me.TryDataBinding(Me.ChkSedeCentral, New System.Windows.Forms.Binding("BindableValue", Me, "SedeCentral", True))
        Me.ChkSedeCentral.Location = New System.Drawing.Point(676, 8)
        Me.ChkSedeCentral.Name = "ChkSedeCentral"
        Me.ChkSedeCentral.Size = New System.Drawing.Size(99, 19)
        Me.ChkSedeCentral.TabIndex = 2
        Me.ChkSedeCentral.Text = "Sede Central"
        '
        'pnlLineas
        '
        Me.pnlLineas.Controls.Add(Me.TabLineas)
        Me.pnlLineas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlLineas.Location = New System.Drawing.Point(0, 109)
        Me.pnlLineas.Name = "pnlLineas"
        Me.pnlLineas.Size = New System.Drawing.Size(784, 433)
        Me.pnlLineas.TabIndex = 14
        '
        'TabLineas
        '
        Me.TabLineas.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabLineas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabLineas.Location = New System.Drawing.Point(0, 0)
        Me.TabLineas.Name = "TabLineas"
        Me.TabLineas.Size = New System.Drawing.Size(784, 433)
        Me.TabLineas.TabIndex = 12
        Me.TabLineas.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPagepicAlmacenes, Me.TabPagePicUsuarios, Me.TabPagepicCompras, Me.TabPagepicVentas, Me.TabPagePicEDI, Me.TabPagePicObras, Me.TabPagePicSolicitInternas, Me.TabPagePicTPV, Me.TabPagePicBodega})
        Me.TabLineas.Text = "EDI"
        Me.TabLineas.UseThemes = True
        '
        'TabPagepicAlmacenes
        '
        Me.TabPagepicAlmacenes.Controls.Add(Me.GridAlmacen)
        Me.TabPagepicAlmacenes.Key = "Almacenes"
        Me.TabPagepicAlmacenes.Location = New System.Drawing.Point(1, 21)
        Me.TabPagepicAlmacenes.Name = "TabPagepicAlmacenes"
        Me.TabPagepicAlmacenes.Size = New System.Drawing.Size(782, 411)
        Me.TabPagepicAlmacenes.TabStop = True
        Me.TabPagepicAlmacenes.Text = "Almacenes"
        '
        'GridAlmacen
        '
        Me.GridAlmacen.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        GridEX_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridAlmacen_DesignTimeLayout_Reference_0.Instance"), Object)
        GridAlmacen_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridEX_DesignTimeLayout_Reference_0})
        GridAlmacen_DesignTimeLayout.LayoutString = resources.GetString("GridAlmacen_DesignTimeLayout.LayoutString")
        Me.GridAlmacen.DesignTimeLayout = GridAlmacen_DesignTimeLayout
        Me.GridAlmacen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridAlmacen.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridAlmacen.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridAlmacen.EntityName = ""
        Me.GridAlmacen.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridAlmacen.Location = New System.Drawing.Point(0, 0)
        Me.GridAlmacen.Name = "GridAlmacen"
        Me.GridAlmacen.PrimaryDataFields = ""
        Me.GridAlmacen.RequeryManually = True
        Me.GridAlmacen.SecondaryDataFields = ""
        Me.GridAlmacen.Size = New System.Drawing.Size(782, 411)
        Me.GridAlmacen.TabIndex = 12
        Me.GridAlmacen.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridAlmacen.ViewName = "vFrmMntoAlmacen"
        '
        'TabPagePicUsuarios
        '
        Me.TabPagePicUsuarios.Controls.Add(Me.GridUsuarios)
        Me.TabPagePicUsuarios.Key = "Usuarios"
        Me.TabPagePicUsuarios.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicUsuarios.Name = "TabPagePicUsuarios"
        Me.TabPagePicUsuarios.Size = New System.Drawing.Size(782, 411)
        Me.TabPagePicUsuarios.TabStop = True
        Me.TabPagePicUsuarios.Text = "Usuarios"
        Me.TabPagePicUsuarios.Visible = False
        '
        'GridUsuarios
        '
        GridUsuarios_DesignTimeLayout.LayoutString = resources.GetString("GridUsuarios_DesignTimeLayout.LayoutString")
        Me.GridUsuarios.DesignTimeLayout = GridUsuarios_DesignTimeLayout
        Me.GridUsuarios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridUsuarios.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridUsuarios.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridUsuarios.EntityName = "UsuarioCentroGestion"
        Me.GridUsuarios.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridUsuarios.Location = New System.Drawing.Point(0, 0)
        Me.GridUsuarios.Name = "GridUsuarios"
        Me.GridUsuarios.PrimaryDataFields = "IDCentroGestion"
        Me.GridUsuarios.SecondaryDataFields = "IDCentroGestion"
        Me.GridUsuarios.Size = New System.Drawing.Size(782, 411)
        Me.GridUsuarios.TabIndex = 35
        Me.GridUsuarios.Tag = "IdRec=4390:4390:7047:4519;"
        Me.GridUsuarios.ViewName = "tbUsuarioCentroGestion"
        '
        'TabPagepicCompras
        '
        Me.TabPagepicCompras.Controls.Add(Me.AdvContFactCompra)
        Me.TabPagepicCompras.Controls.Add(Me.AdvContAlbCompra)
        Me.TabPagepicCompras.Controls.Add(Me.ULblContadorAC)
        Me.TabPagepicCompras.Controls.Add(Me.AdvContPedCompra)
        Me.TabPagepicCompras.Controls.Add(Me.UlblContadorPC)
        Me.TabPagepicCompras.Controls.Add(Me.ULblContadorFC)
        Me.TabPagepicCompras.Controls.Add(Me.LblContadorPC)
        Me.TabPagepicCompras.Controls.Add(Me.LblContadorAC)
        Me.TabPagepicCompras.Controls.Add(Me.LblContadorFC)
        Me.TabPagepicCompras.Key = "Compras"
        Me.TabPagepicCompras.Location = New System.Drawing.Point(1, 21)
        Me.TabPagepicCompras.Name = "TabPagepicCompras"
        Me.TabPagepicCompras.Size = New System.Drawing.Size(782, 411)
        Me.TabPagepicCompras.TabStop = True
        Me.TabPagepicCompras.Text = "Compras"
        Me.TabPagepicCompras.Visible = False
        '
        'AdvContFactCompra
        '
        Me.TryDataBinding(Me.AdvContFactCompra, New System.Windows.Forms.Binding("Text", Me, "IdContadorFacturaCompra", True))
        Me.AdvContFactCompra.DisabledBackColor = System.Drawing.Color.White
        Me.AdvContFactCompra.EntityName = "Contador"
        Me.AdvContFactCompra.Location = New System.Drawing.Point(208, 92)
        Me.AdvContFactCompra.Name = "AdvContFactCompra"
        Me.AdvContFactCompra.PrimaryDataFields = "IdContadorFacturaCompra"
        Me.AdvContFactCompra.SecondaryDataFields = "IDContador"
        Me.AdvContFactCompra.Size = New System.Drawing.Size(104, 23)
        Me.AdvContFactCompra.TabIndex = 2
        Me.AdvContFactCompra.ViewName = "AdvEntidadContador"
        '
        'LblContadorFC
        '
        Me.LblContadorFC.Location = New System.Drawing.Point(45, 97)
        Me.LblContadorFC.Name = "LblContadorFC"
        Me.LblContadorFC.Size = New System.Drawing.Size(155, 13)
        Me.LblContadorFC.TabIndex = 39
        Me.LblContadorFC.Text = "Contador Factura Compra"
        '
        'AdvContAlbCompra
        '
        Me.TryDataBinding(Me.AdvContAlbCompra, New System.Windows.Forms.Binding("Text", Me, "IdContadorAlbaranCompra", True))
        Me.AdvContAlbCompra.DisabledBackColor = System.Drawing.Color.White
        Me.AdvContAlbCompra.EntityName = "Contador"
        Me.AdvContAlbCompra.Location = New System.Drawing.Point(208, 66)
        Me.AdvContAlbCompra.Name = "AdvContAlbCompra"
        Me.AdvContAlbCompra.PrimaryDataFields = "IdContadorAlbaranCompra"
        Me.AdvContAlbCompra.SecondaryDataFields = "IDContador"
        Me.AdvContAlbCompra.Size = New System.Drawing.Size(104, 23)
        Me.AdvContAlbCompra.TabIndex = 1
        Me.AdvContAlbCompra.ViewName = "AdvEntidadContador"
        '
        'ULblContadorAC
        '
        Me.TryDataBinding(Me.ULblContadorAC, New System.Windows.Forms.Binding("Text", Me.AdvContAlbCompra, "DescContador", True))
        Me.ULblContadorAC.Location = New System.Drawing.Point(320, 66)
        Me.ULblContadorAC.Name = "ULblContadorAC"
        Me.ULblContadorAC.Size = New System.Drawing.Size(264, 23)
        Me.ULblContadorAC.TabIndex = 45
        Me.ULblContadorAC.UseMnemonic = False
        '
        'AdvContPedCompra
        '
        Me.TryDataBinding(Me.AdvContPedCompra, New System.Windows.Forms.Binding("Text", Me, "IdContadorPedidoCompra", True))
        Me.AdvContPedCompra.DisabledBackColor = System.Drawing.Color.White
        Me.AdvContPedCompra.EntityName = "Contador"
        Me.AdvContPedCompra.Location = New System.Drawing.Point(208, 40)
        Me.AdvContPedCompra.Name = "AdvContPedCompra"
        Me.AdvContPedCompra.PrimaryDataFields = "IdContadorPedidoCompra"
        Me.AdvContPedCompra.SecondaryDataFields = "IDContador"
        Me.AdvContPedCompra.Size = New System.Drawing.Size(104, 23)
        Me.AdvContPedCompra.TabIndex = 0
        Me.AdvContPedCompra.ViewName = "AdvEntidadContador"
        '
        'UlblContadorPC
        '
        Me.TryDataBinding(Me.UlblContadorPC, New System.Windows.Forms.Binding("Text", Me.AdvContPedCompra, "DescContador", True))
        Me.UlblContadorPC.Location = New System.Drawing.Point(320, 40)
        Me.UlblContadorPC.Name = "UlblContadorPC"
        Me.UlblContadorPC.Size = New System.Drawing.Size(264, 23)
        Me.UlblContadorPC.TabIndex = 44
        Me.UlblContadorPC.UseMnemonic = False
        '
        'ULblContadorFC
        '
        Me.TryDataBinding(Me.ULblContadorFC, New System.Windows.Forms.Binding("Text", Me.AdvContFactCompra, "DescContador", True))
        Me.ULblContadorFC.Location = New System.Drawing.Point(320, 92)
        Me.ULblContadorFC.Name = "ULblContadorFC"
        Me.ULblContadorFC.Size = New System.Drawing.Size(264, 23)
        Me.ULblContadorFC.TabIndex = 46
        Me.ULblContadorFC.UseMnemonic = False
        '
        'LblContadorPC
        '
        Me.LblContadorPC.Location = New System.Drawing.Point(45, 45)
        Me.LblContadorPC.Name = "LblContadorPC"
        Me.LblContadorPC.Size = New System.Drawing.Size(152, 13)
        Me.LblContadorPC.TabIndex = 0
        Me.LblContadorPC.Text = "Contador Pedido Compra"
        '
        'LblContadorAC
        '
        Me.LblContadorAC.Location = New System.Drawing.Point(45, 71)
        Me.LblContadorAC.Name = "LblContadorAC"
        Me.LblContadorAC.Size = New System.Drawing.Size(158, 13)
        Me.LblContadorAC.TabIndex = 37
        Me.LblContadorAC.Text = "Contador Albarán Compra"
        '
        'TabPagepicVentas
        '
        Me.TabPagepicVentas.Controls.Add(Me.FrmContadoresVentas)
        Me.TabPagepicVentas.Key = "Ventas"
        Me.TabPagepicVentas.Location = New System.Drawing.Point(1, 21)
        Me.TabPagepicVentas.Name = "TabPagepicVentas"
        Me.TabPagepicVentas.Size = New System.Drawing.Size(782, 411)
        Me.TabPagepicVentas.TabStop = True
        Me.TabPagepicVentas.Text = "Ventas"
        Me.TabPagepicVentas.Visible = False
        '
        'FrmContadoresVentas
        '
        Me.FrmContadoresVentas.Controls.Add(Me.LblBancoPropioCaja)
        Me.FrmContadoresVentas.Controls.Add(Me.ULblDescBancoPropio)
        Me.FrmContadoresVentas.Controls.Add(Me.AdvBancoPropio)
        Me.FrmContadoresVentas.Controls.Add(Me.advIDContadorAvisos)
        Me.FrmContadoresVentas.Controls.Add(Me.AdvContFactVenta)
        Me.FrmContadoresVentas.Controls.Add(Me.ULblContFactVenta)
        Me.FrmContadoresVentas.Controls.Add(Me.AdvContAlbVenta)
        Me.FrmContadoresVentas.Controls.Add(Me.ULblContadorAV)
        Me.FrmContadoresVentas.Controls.Add(Me.AdvContPedVenta)
        Me.FrmContadoresVentas.Controls.Add(Me.ULblContadorPV)
        Me.FrmContadoresVentas.Controls.Add(Me.ULblIDContadorAvisos)
        Me.FrmContadoresVentas.Controls.Add(Me.LblIDContadorAvisos)
        Me.FrmContadoresVentas.Controls.Add(Me.LblContadorPV)
        Me.FrmContadoresVentas.Controls.Add(Me.LblContadorAV)
        Me.FrmContadoresVentas.Controls.Add(Me.LblContadorFV)
        Me.FrmContadoresVentas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmContadoresVentas.Location = New System.Drawing.Point(0, 0)
        Me.FrmContadoresVentas.Name = "FrmContadoresVentas"
        Me.FrmContadoresVentas.Size = New System.Drawing.Size(782, 411)
        Me.FrmContadoresVentas.TabIndex = 41
        Me.FrmContadoresVentas.TabStop = False
        Me.FrmContadoresVentas.Text = "Contadores del Centro de Gestión (Ventas)"
        '
        'LblBancoPropioCaja
        '
        Me.LblBancoPropioCaja.Location = New System.Drawing.Point(45, 149)
        Me.LblBancoPropioCaja.Name = "LblBancoPropioCaja"
        Me.LblBancoPropioCaja.Size = New System.Drawing.Size(113, 13)
        Me.LblBancoPropioCaja.TabIndex = 77
        Me.LblBancoPropioCaja.Text = "Banco Propio Caja"
        '
        'ULblDescBancoPropio
        '
        Me.TryDataBinding(Me.ULblDescBancoPropio, New System.Windows.Forms.Binding("Text", Me.AdvBancoPropio, "DescBancoPropio", True))
        Me.ULblDescBancoPropio.Location = New System.Drawing.Point(268, 144)
        Me.ULblDescBancoPropio.Name = "ULblDescBancoPropio"
        Me.ULblDescBancoPropio.Size = New System.Drawing.Size(233, 23)
        Me.ULblDescBancoPropio.TabIndex = 78
        Me.ULblDescBancoPropio.UseMnemonic = False
        '
        'AdvBancoPropio
        '
        Me.TryDataBinding(Me.AdvBancoPropio, New System.Windows.Forms.Binding("Text", Me, "IDBancoPropio", True))
        Me.AdvBancoPropio.DisabledBackColor = System.Drawing.Color.White
        Me.AdvBancoPropio.EntityName = "BancoPropio"
        Me.AdvBancoPropio.Location = New System.Drawing.Point(160, 144)
        Me.AdvBancoPropio.MaxLength = 10
        Me.AdvBancoPropio.Name = "AdvBancoPropio"
        Me.AdvBancoPropio.PrimaryDataFields = "IDBancoPropio"
        Me.AdvBancoPropio.SecondaryDataFields = "IDBancoPropio"
        Me.AdvBancoPropio.Size = New System.Drawing.Size(104, 23)
        Me.AdvBancoPropio.TabIndex = 76
        '
        'advIDContadorAvisos
        '
        Me.TryDataBinding(Me.advIDContadorAvisos, New System.Windows.Forms.Binding("Text", Me, "IDContadorAvisos", True))
        Me.advIDContadorAvisos.DisabledBackColor = System.Drawing.Color.White
        Me.advIDContadorAvisos.EntityName = "Contador"
        Me.advIDContadorAvisos.Location = New System.Drawing.Point(160, 66)
        Me.advIDContadorAvisos.Name = "advIDContadorAvisos"
        Me.advIDContadorAvisos.PrimaryDataFields = "IDContadorAvisos"
        Me.advIDContadorAvisos.SecondaryDataFields = "IDContador"
        Me.advIDContadorAvisos.Size = New System.Drawing.Size(104, 23)
        Me.advIDContadorAvisos.TabIndex = 72
        Me.advIDContadorAvisos.ViewName = "AdvEntidadContador"
        '
        'AdvContFactVenta
        '
        Me.TryDataBinding(Me.AdvContFactVenta, New System.Windows.Forms.Binding("Text", Me, "IDContadorFacturaVenta", True))
        Me.AdvContFactVenta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvContFactVenta.EntityName = "Contador"
        Me.AdvContFactVenta.Location = New System.Drawing.Point(160, 118)
        Me.AdvContFactVenta.Name = "AdvContFactVenta"
        Me.AdvContFactVenta.PrimaryDataFields = "IDContadorFacturaVenta"
        Me.AdvContFactVenta.SecondaryDataFields = "IDContador"
        Me.AdvContFactVenta.Size = New System.Drawing.Size(104, 23)
        Me.AdvContFactVenta.TabIndex = 3
        Me.AdvContFactVenta.ViewName = "AdvEntidadContador"
        '
        'ULblContFactVenta
        '
        Me.TryDataBinding(Me.ULblContFactVenta, New System.Windows.Forms.Binding("Text", Me.AdvContFactVenta, "DescContador", True))
        Me.ULblContFactVenta.Location = New System.Drawing.Point(268, 120)
        Me.ULblContFactVenta.Name = "ULblContFactVenta"
        Me.ULblContFactVenta.Size = New System.Drawing.Size(233, 21)
        Me.ULblContFactVenta.TabIndex = 70
        Me.ULblContFactVenta.UseMnemonic = False
        '
        'AdvContAlbVenta
        '
        Me.TryDataBinding(Me.AdvContAlbVenta, New System.Windows.Forms.Binding("Text", Me, "IDContadorAlbaranVenta", True))
        Me.AdvContAlbVenta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvContAlbVenta.EntityName = "Contador"
        Me.AdvContAlbVenta.Location = New System.Drawing.Point(160, 92)
        Me.AdvContAlbVenta.Name = "AdvContAlbVenta"
        Me.AdvContAlbVenta.PrimaryDataFields = "IDContadorAlbaranVenta"
        Me.AdvContAlbVenta.SecondaryDataFields = "IDContador"
        Me.AdvContAlbVenta.Size = New System.Drawing.Size(104, 23)
        Me.AdvContAlbVenta.TabIndex = 2
        Me.AdvContAlbVenta.ViewName = "AdvEntidadContador"
        '
        'ULblContadorAV
        '
        Me.TryDataBinding(Me.ULblContadorAV, New System.Windows.Forms.Binding("Text", Me.AdvContAlbVenta, "DescContador", True))
        Me.ULblContadorAV.Location = New System.Drawing.Point(268, 94)
        Me.ULblContadorAV.Name = "ULblContadorAV"
        Me.ULblContadorAV.Size = New System.Drawing.Size(233, 21)
        Me.ULblContadorAV.TabIndex = 69
        Me.ULblContadorAV.UseMnemonic = False
        '
        'AdvContPedVenta
        '
        Me.TryDataBinding(Me.AdvContPedVenta, New System.Windows.Forms.Binding("Text", Me, "IDContadorPedidoVenta", True))
        Me.AdvContPedVenta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvContPedVenta.EntityName = "Contador"
        Me.AdvContPedVenta.Location = New System.Drawing.Point(160, 40)
        Me.AdvContPedVenta.Name = "AdvContPedVenta"
        Me.AdvContPedVenta.PrimaryDataFields = "IdContadorPedidoVenta"
        Me.AdvContPedVenta.SecondaryDataFields = "IDContador"
        Me.AdvContPedVenta.Size = New System.Drawing.Size(104, 23)
        Me.AdvContPedVenta.TabIndex = 0
        Me.AdvContPedVenta.ViewName = "AdvEntidadContador"
        '
        'ULblContadorPV
        '
        Me.TryDataBinding(Me.ULblContadorPV, New System.Windows.Forms.Binding("Text", Me.AdvContPedVenta, "DescContador", True))
        Me.ULblContadorPV.Location = New System.Drawing.Point(268, 42)
        Me.ULblContadorPV.Name = "ULblContadorPV"
        Me.ULblContadorPV.Size = New System.Drawing.Size(233, 21)
        Me.ULblContadorPV.TabIndex = 65
        Me.ULblContadorPV.UseMnemonic = False
        '
        'ULblIDContadorAvisos
        '
        Me.TryDataBinding(Me.ULblIDContadorAvisos, New System.Windows.Forms.Binding("Text", Me.advIDContadorAvisos, "DescContador", True))
        Me.ULblIDContadorAvisos.Location = New System.Drawing.Point(268, 68)
        Me.ULblIDContadorAvisos.Name = "ULblIDContadorAvisos"
        Me.ULblIDContadorAvisos.Size = New System.Drawing.Size(233, 21)
        Me.ULblIDContadorAvisos.TabIndex = 57
        Me.ULblIDContadorAvisos.UseMnemonic = False
        '
        'LblIDContadorAvisos
        '
        Me.LblIDContadorAvisos.Location = New System.Drawing.Point(45, 71)
        Me.LblIDContadorAvisos.Name = "LblIDContadorAvisos"
        Me.LblIDContadorAvisos.Size = New System.Drawing.Size(93, 13)
        Me.LblIDContadorAvisos.TabIndex = 56
        Me.LblIDContadorAvisos.Text = "Avisos Retorno"
        '
        'LblContadorPV
        '
        Me.LblContadorPV.Location = New System.Drawing.Point(45, 45)
        Me.LblContadorPV.Name = "LblContadorPV"
        Me.LblContadorPV.Size = New System.Drawing.Size(81, 13)
        Me.LblContadorPV.TabIndex = 41
        Me.LblContadorPV.Text = "Pedido Venta"
        '
        'LblContadorAV
        '
        Me.LblContadorAV.Location = New System.Drawing.Point(45, 97)
        Me.LblContadorAV.Name = "LblContadorAV"
        Me.LblContadorAV.Size = New System.Drawing.Size(87, 13)
        Me.LblContadorAV.TabIndex = 48
        Me.LblContadorAV.Text = "Albarán Venta"
        '
        'LblContadorFV
        '
        Me.LblContadorFV.Location = New System.Drawing.Point(45, 123)
        Me.LblContadorFV.Name = "LblContadorFV"
        Me.LblContadorFV.Size = New System.Drawing.Size(84, 13)
        Me.LblContadorFV.TabIndex = 50
        Me.LblContadorFV.Text = "Factura Venta"
        '
        'TabPagePicEDI
        '
        Me.TabPagePicEDI.Controls.Add(Me.LblConsignatario)
        Me.TabPagePicEDI.Controls.Add(Me.LblBuzon)
        Me.TabPagePicEDI.Controls.Add(Me.TxtIDConsignatario)
        Me.TabPagePicEDI.Controls.Add(Me.TxtIDBuzonEDI)
        Me.TabPagePicEDI.Key = "EDI"
        Me.TabPagePicEDI.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicEDI.Name = "TabPagePicEDI"
        Me.TabPagePicEDI.Size = New System.Drawing.Size(782, 411)
        Me.TabPagePicEDI.TabStop = True
        Me.TabPagePicEDI.Text = "EDI"
        Me.TabPagePicEDI.Visible = False
        '
        'LblConsignatario
        '
        Me.LblConsignatario.Location = New System.Drawing.Point(45, 45)
        Me.LblConsignatario.Name = "LblConsignatario"
        Me.LblConsignatario.Size = New System.Drawing.Size(86, 13)
        Me.LblConsignatario.TabIndex = 40
        Me.LblConsignatario.Text = "Consignatario"
        '
        'LblBuzon
        '
        Me.LblBuzon.Location = New System.Drawing.Point(45, 69)
        Me.LblBuzon.Name = "LblBuzon"
        Me.LblBuzon.Size = New System.Drawing.Size(42, 13)
        Me.LblBuzon.TabIndex = 41
        Me.LblBuzon.Text = "Buzón"
        '
        'TxtIDConsignatario
        '
        Me.TryDataBinding(Me.TxtIDConsignatario, New System.Windows.Forms.Binding("Text", Me, "IDConsignatario", True))
        Me.TxtIDConsignatario.DisabledBackColor = System.Drawing.Color.White
        Me.TxtIDConsignatario.Location = New System.Drawing.Point(133, 43)
        Me.TxtIDConsignatario.MaxLength = 17
        Me.TxtIDConsignatario.Name = "TxtIDConsignatario"
        Me.TxtIDConsignatario.Size = New System.Drawing.Size(133, 21)
        Me.TxtIDConsignatario.TabIndex = 13
        '
        'TxtIDBuzonEDI
        '
        Me.TryDataBinding(Me.TxtIDBuzonEDI, New System.Windows.Forms.Binding("Text", Me, "IDBuzonEDI", True))
        Me.TxtIDBuzonEDI.DisabledBackColor = System.Drawing.Color.White
        Me.TxtIDBuzonEDI.Location = New System.Drawing.Point(133, 67)
        Me.TxtIDBuzonEDI.MaxLength = 36
        Me.TxtIDBuzonEDI.Name = "TxtIDBuzonEDI"
        Me.TxtIDBuzonEDI.Size = New System.Drawing.Size(133, 21)
        Me.TxtIDBuzonEDI.TabIndex = 14
        '
        'TabPagePicObras
        '
        Me.TabPagePicObras.Controls.Add(Me.ulblIDContadorObraPresup)
        Me.TabPagePicObras.Controls.Add(Me.ulblIDContadorCodTrabajo)
        Me.TabPagePicObras.Controls.Add(Me.ulblIDContadorObra)
        Me.TabPagePicObras.Controls.Add(Me.ulbladvIDObraCalendario)
        Me.TabPagePicObras.Controls.Add(Me.advIDContadorObraPresup)
        Me.TabPagePicObras.Controls.Add(Me.advIDContadorCodTrabajo)
        Me.TabPagePicObras.Controls.Add(Me.advIDContadorObra)
        Me.TabPagePicObras.Controls.Add(Me.advIDObraCalendario)
        Me.TabPagePicObras.Controls.Add(Me.LblIDObraCalendario)
        Me.TabPagePicObras.Controls.Add(Me.LblIDContadorObra)
        Me.TabPagePicObras.Controls.Add(Me.LblIDContadorCodTrabajo)
        Me.TabPagePicObras.Controls.Add(Me.LblIDContadorObraPresup)
        Me.TabPagePicObras.Key = "Obras"
        Me.TabPagePicObras.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicObras.Name = "TabPagePicObras"
        Me.TabPagePicObras.Size = New System.Drawing.Size(782, 411)
        Me.TabPagePicObras.TabStop = True
        Me.TabPagePicObras.Text = "Obras"
        Me.TabPagePicObras.Visible = False
        '
        'ulblIDContadorObraPresup
        '
        Me.TryDataBinding(Me.ulblIDContadorObraPresup, New System.Windows.Forms.Binding("Text", Me.advIDContadorObraPresup, "DescContador", True))
        Me.ulblIDContadorObraPresup.Location = New System.Drawing.Point(293, 118)
        Me.ulblIDContadorObraPresup.Name = "ulblIDContadorObraPresup"
        Me.ulblIDContadorObraPresup.Size = New System.Drawing.Size(256, 23)
        Me.ulblIDContadorObraPresup.TabIndex = 11
        Me.ulblIDContadorObraPresup.UseMnemonic = False
        '
        'ulblIDContadorCodTrabajo
        '
        Me.TryDataBinding(Me.ulblIDContadorCodTrabajo, New System.Windows.Forms.Binding("Text", Me.advIDContadorCodTrabajo, "DescContador", True))
        Me.ulblIDContadorCodTrabajo.Location = New System.Drawing.Point(293, 92)
        Me.ulblIDContadorCodTrabajo.Name = "ulblIDContadorCodTrabajo"
        Me.ulblIDContadorCodTrabajo.Size = New System.Drawing.Size(256, 23)
        Me.ulblIDContadorCodTrabajo.TabIndex = 10
        Me.ulblIDContadorCodTrabajo.UseMnemonic = False
        '
        'ulblIDContadorObra
        '
        Me.TryDataBinding(Me.ulblIDContadorObra, New System.Windows.Forms.Binding("Text", Me.advIDContadorObra, "DescContador", True))
        Me.ulblIDContadorObra.Location = New System.Drawing.Point(293, 66)
        Me.ulblIDContadorObra.Name = "ulblIDContadorObra"
        Me.ulblIDContadorObra.Size = New System.Drawing.Size(256, 23)
        Me.ulblIDContadorObra.TabIndex = 9
        Me.ulblIDContadorObra.UseMnemonic = False
        '
        'ulbladvIDObraCalendario
        '
        Me.TryDataBinding(Me.ulbladvIDObraCalendario, New System.Windows.Forms.Binding("Text", Me.advIDObraCalendario, "DescObra", True))
        Me.ulbladvIDObraCalendario.Location = New System.Drawing.Point(293, 40)
        Me.ulbladvIDObraCalendario.Name = "ulbladvIDObraCalendario"
        Me.ulbladvIDObraCalendario.Size = New System.Drawing.Size(256, 23)
        Me.ulbladvIDObraCalendario.TabIndex = 8
        Me.ulbladvIDObraCalendario.UseMnemonic = False
        '
        'advIDContadorObraPresup
        '
        Me.TryDataBinding(Me.advIDContadorObraPresup, New System.Windows.Forms.Binding("Text", Me, "IDContadorObraPresup", True))
        Me.advIDContadorObraPresup.DisabledBackColor = System.Drawing.Color.White
        Me.advIDContadorObraPresup.EntityName = "Contador"
        Me.advIDContadorObraPresup.Location = New System.Drawing.Point(187, 118)
        Me.advIDContadorObraPresup.Name = "advIDContadorObraPresup"
        Me.advIDContadorObraPresup.PrimaryDataFields = "IDContadorObraPresup"
        Me.advIDContadorObraPresup.SecondaryDataFields = "IDContador"
        Me.advIDContadorObraPresup.Size = New System.Drawing.Size(102, 23)
        Me.advIDContadorObraPresup.TabIndex = 7
        Me.advIDContadorObraPresup.ViewName = "AdvEntidadContador"
        '
        'advIDContadorCodTrabajo
        '
        Me.TryDataBinding(Me.advIDContadorCodTrabajo, New System.Windows.Forms.Binding("Text", Me, "IDContadorCodTrabajo", True))
        Me.advIDContadorCodTrabajo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDContadorCodTrabajo.EntityName = "Contador"
        Me.advIDContadorCodTrabajo.Location = New System.Drawing.Point(187, 92)
        Me.advIDContadorCodTrabajo.Name = "advIDContadorCodTrabajo"
        Me.advIDContadorCodTrabajo.PrimaryDataFields = "IDContadorCodTrabajo"
        Me.advIDContadorCodTrabajo.SecondaryDataFields = "IDContador"
        Me.advIDContadorCodTrabajo.Size = New System.Drawing.Size(102, 23)
        Me.advIDContadorCodTrabajo.TabIndex = 5
        Me.advIDContadorCodTrabajo.ViewName = "AdvEntidadContador"
        '
        'advIDContadorObra
        '
        Me.TryDataBinding(Me.advIDContadorObra, New System.Windows.Forms.Binding("Text", Me, "IDContadorObra", True))
        Me.advIDContadorObra.DisabledBackColor = System.Drawing.Color.White
        Me.advIDContadorObra.EntityName = "Contador"
        Me.advIDContadorObra.Location = New System.Drawing.Point(187, 66)
        Me.advIDContadorObra.Name = "advIDContadorObra"
        Me.advIDContadorObra.PrimaryDataFields = "IDContadorObra"
        Me.advIDContadorObra.SecondaryDataFields = "IDContador"
        Me.advIDContadorObra.Size = New System.Drawing.Size(102, 23)
        Me.advIDContadorObra.TabIndex = 3
        Me.advIDContadorObra.ViewName = "AdvEntidadContador"
        '
        'advIDObraCalendario
        '
        Me.TryDataBinding(Me.advIDObraCalendario, New System.Windows.Forms.Binding("Value", Me, "IDObraCalendario", True))
        Me.advIDObraCalendario.DisabledBackColor = System.Drawing.Color.White
        Me.advIDObraCalendario.DisplayField = "NObra"
        Me.advIDObraCalendario.EntityName = "ObraCabecera"
        Me.advIDObraCalendario.Location = New System.Drawing.Point(187, 40)
        Me.advIDObraCalendario.Name = "advIDObraCalendario"
        Me.advIDObraCalendario.PrimaryDataFields = "IDObraCalendario"
        Me.advIDObraCalendario.SecondaryDataFields = "IDObra"
        Me.advIDObraCalendario.Size = New System.Drawing.Size(102, 23)
        Me.advIDObraCalendario.TabIndex = 1
        '
        'LblIDObraCalendario
        '
        Me.LblIDObraCalendario.Location = New System.Drawing.Point(45, 45)
        Me.LblIDObraCalendario.Name = "LblIDObraCalendario"
        Me.LblIDObraCalendario.Size = New System.Drawing.Size(135, 13)
        Me.LblIDObraCalendario.TabIndex = 0
        Me.LblIDObraCalendario.Text = "Calendario Obra Pred."
        '
        'LblIDContadorObra
        '
        Me.LblIDContadorObra.Location = New System.Drawing.Point(45, 69)
        Me.LblIDContadorObra.Name = "LblIDContadorObra"
        Me.LblIDContadorObra.Size = New System.Drawing.Size(92, 13)
        Me.LblIDContadorObra.TabIndex = 2
        Me.LblIDContadorObra.Text = "Contador Obra"
        '
        'LblIDContadorCodTrabajo
        '
        Me.LblIDContadorCodTrabajo.Location = New System.Drawing.Point(45, 93)
        Me.LblIDContadorCodTrabajo.Name = "LblIDContadorCodTrabajo"
        Me.LblIDContadorCodTrabajo.Size = New System.Drawing.Size(127, 13)
        Me.LblIDContadorCodTrabajo.TabIndex = 4
        Me.LblIDContadorCodTrabajo.Text = "Contador O. Servicio"
        '
        'LblIDContadorObraPresup
        '
        Me.LblIDContadorObraPresup.Location = New System.Drawing.Point(45, 119)
        Me.LblIDContadorObraPresup.Name = "LblIDContadorObraPresup"
        Me.LblIDContadorObraPresup.Size = New System.Drawing.Size(139, 13)
        Me.LblIDContadorObraPresup.TabIndex = 6
        Me.LblIDContadorObraPresup.Text = "Contador Obra Presup."
        '
        'TabPagePicSolicitInternas
        '
        Me.TabPagePicSolicitInternas.Controls.Add(Me.GridAlmacenSuminist)
        Me.TabPagePicSolicitInternas.Controls.Add(Me.fwiGestionStocks)
        Me.TabPagePicSolicitInternas.Controls.Add(Me.frmPrivCentro)
        Me.TabPagePicSolicitInternas.Controls.Add(Me.frmAccTratSolicit)
        Me.TabPagePicSolicitInternas.Key = "Solicitudes"
        Me.TabPagePicSolicitInternas.Location = New System.Drawing.Point(1, 22)
        Me.TabPagePicSolicitInternas.Name = "TabPagePicSolicitInternas"
        Me.TabPagePicSolicitInternas.Size = New System.Drawing.Size(694, 292)
        Me.TabPagePicSolicitInternas.TabStop = True
        Me.TabPagePicSolicitInternas.TabVisible = False
        Me.TabPagePicSolicitInternas.Text = "Solicitudes Internas"
        Me.TabPagePicSolicitInternas.Visible = False
        '
        'GridAlmacenSuminist
        '
        GridEX_DesignTimeLayout_Reference_1.Instance = CType(resources.GetObject("GridAlmacenSuminist_DesignTimeLayout_Reference_0.Instance"), Object)
        GridAlmacenSuminist_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridEX_DesignTimeLayout_Reference_1})
        GridAlmacenSuminist_DesignTimeLayout.LayoutString = resources.GetString("GridAlmacenSuminist_DesignTimeLayout.LayoutString")
        Me.GridAlmacenSuminist.DesignTimeLayout = GridAlmacenSuminist_DesignTimeLayout
        Me.GridAlmacenSuminist.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridAlmacenSuminist.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridAlmacenSuminist.EntityName = "CentroGestAlmSuminist"
        Me.GridAlmacenSuminist.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridAlmacenSuminist.Location = New System.Drawing.Point(363, 40)
        Me.GridAlmacenSuminist.Name = "GridAlmacenSuminist"
        Me.GridAlmacenSuminist.PrimaryDataFields = "IDCentroGestion"
        Me.GridAlmacenSuminist.SecondaryDataFields = "IDCentroGestion"
        Me.GridAlmacenSuminist.Size = New System.Drawing.Size(294, 184)
        Me.GridAlmacenSuminist.TabIndex = 34
        Me.GridAlmacenSuminist.Tag = "IdRec=4390:4390:7047:4519;"
        Me.GridAlmacenSuminist.ViewName = "vCtlMntoCentrosGestionAlmacenesSuminist"
        '
        'fwiGestionStocks
        '
        Me.TryDataBinding(Me.fwiGestionStocks, New System.Windows.Forms.Binding("BindableValue", Me, "GestionStock", True))
        Me.fwiGestionStocks.Location = New System.Drawing.Point(20, 36)
        Me.fwiGestionStocks.Name = "fwiGestionStocks"
        Me.fwiGestionStocks.Size = New System.Drawing.Size(245, 33)
        Me.fwiGestionStocks.TabIndex = 23
        Me.fwiGestionStocks.Text = "Gestión Stocks"
        '
        'frmPrivCentro
        '
        Me.frmPrivCentro.Controls.Add(Me.fwiSolicitOtrosCentros)
        Me.frmPrivCentro.Controls.Add(Me.fwiModOtrosCentros)
        Me.frmPrivCentro.Controls.Add(Me.fwiValidCantidad)
        Me.frmPrivCentro.Location = New System.Drawing.Point(12, 70)
        Me.frmPrivCentro.Name = "frmPrivCentro"
        Me.frmPrivCentro.Size = New System.Drawing.Size(150, 154)
        Me.frmPrivCentro.TabIndex = 24
        Me.frmPrivCentro.TabStop = False
        Me.frmPrivCentro.Text = "Privilegios Centro"
        '
        'fwiSolicitOtrosCentros
        '
        Me.TryDataBinding(Me.fwiSolicitOtrosCentros, New System.Windows.Forms.Binding("BindableValue", Me, "SolicitOtroCentro", True))
        Me.fwiSolicitOtrosCentros.Location = New System.Drawing.Point(8, 24)
        Me.fwiSolicitOtrosCentros.Name = "fwiSolicitOtrosCentros"
        Me.fwiSolicitOtrosCentros.Size = New System.Drawing.Size(127, 33)
        Me.fwiSolicitOtrosCentros.TabIndex = 25
        Me.fwiSolicitOtrosCentros.Text = "Solicitudes Otros Centros"
        '
        'fwiModOtrosCentros
        '
        Me.TryDataBinding(Me.fwiModOtrosCentros, New System.Windows.Forms.Binding("BindableValue", Me, "ModificarSolicit", True))
        Me.fwiModOtrosCentros.Location = New System.Drawing.Point(8, 64)
        Me.fwiModOtrosCentros.Name = "fwiModOtrosCentros"
        Me.fwiModOtrosCentros.Size = New System.Drawing.Size(127, 33)
        Me.fwiModOtrosCentros.TabIndex = 26
        Me.fwiModOtrosCentros.Text = "Modificación/Baja Otros Centros"
        '
        'fwiValidCantidad
        '
        Me.TryDataBinding(Me.fwiValidCantidad, New System.Windows.Forms.Binding("BindableValue", Me, "ValidCantidad", True))
        Me.fwiValidCantidad.Location = New System.Drawing.Point(8, 104)
        Me.fwiValidCantidad.Name = "fwiValidCantidad"
        Me.fwiValidCantidad.Size = New System.Drawing.Size(127, 33)
        Me.fwiValidCantidad.TabIndex = 27
        Me.fwiValidCantidad.Text = "Sin Validaciones de Cantidad"
        '
        'frmAccTratSolicit
        '
        Me.frmAccTratSolicit.Controls.Add(Me.fwiCambioEstSolicit)
        Me.frmAccTratSolicit.Controls.Add(Me.fwiPrepararExpediciones)
        Me.frmAccTratSolicit.Controls.Add(Me.fwiLanzarExpediciones)
        Me.frmAccTratSolicit.Controls.Add(Me.fwiLanzarPedCompra)
        Me.frmAccTratSolicit.Controls.Add(Me.fwiLanzarPetOferta)
        Me.frmAccTratSolicit.Location = New System.Drawing.Point(167, 70)
        Me.frmAccTratSolicit.Name = "frmAccTratSolicit"
        Me.frmAccTratSolicit.Size = New System.Drawing.Size(190, 154)
        Me.frmAccTratSolicit.TabIndex = 28
        Me.frmAccTratSolicit.TabStop = False
        Me.frmAccTratSolicit.Text = "Acciones Tratamiento Solicitudes"
        '
        'fwiCambioEstSolicit
        '
        Me.TryDataBinding(Me.fwiCambioEstSolicit, New System.Windows.Forms.Binding("BindableValue", Me, "CambiarEstado", True))
        Me.fwiCambioEstSolicit.Location = New System.Drawing.Point(8, 128)
        Me.fwiCambioEstSolicit.Name = "fwiCambioEstSolicit"
        Me.fwiCambioEstSolicit.Size = New System.Drawing.Size(169, 19)
        Me.fwiCambioEstSolicit.TabIndex = 33
        Me.fwiCambioEstSolicit.Text = "Cambio Estado Solicitudes"
        '
        'fwiPrepararExpediciones
        '
        Me.TryDataBinding(Me.fwiPrepararExpediciones, New System.Windows.Forms.Binding("BindableValue", Me, "PrepararExpedicion", True))
        Me.fwiPrepararExpediciones.Location = New System.Drawing.Point(8, 32)
        Me.fwiPrepararExpediciones.Name = "fwiPrepararExpediciones"
        Me.fwiPrepararExpediciones.Size = New System.Drawing.Size(169, 19)
        Me.fwiPrepararExpediciones.TabIndex = 29
        Me.fwiPrepararExpediciones.Text = "Preparar Expediciones"
        '
        'fwiLanzarExpediciones
        '
        Me.TryDataBinding(Me.fwiLanzarExpediciones, New System.Windows.Forms.Binding("BindableValue", Me, "LanzarExpedicion", True))
        Me.fwiLanzarExpediciones.Location = New System.Drawing.Point(8, 56)
        Me.fwiLanzarExpediciones.Name = "fwiLanzarExpediciones"
        Me.fwiLanzarExpediciones.Size = New System.Drawing.Size(169, 19)
        Me.fwiLanzarExpediciones.TabIndex = 30
        Me.fwiLanzarExpediciones.Text = "Lanzar Expediciones"
        '
        'fwiLanzarPedCompra
        '
        Me.TryDataBinding(Me.fwiLanzarPedCompra, New System.Windows.Forms.Binding("BindableValue", Me, "LanzarPedidoCompra", True))
        Me.fwiLanzarPedCompra.Location = New System.Drawing.Point(8, 80)
        Me.fwiLanzarPedCompra.Name = "fwiLanzarPedCompra"
        Me.fwiLanzarPedCompra.Size = New System.Drawing.Size(169, 19)
        Me.fwiLanzarPedCompra.TabIndex = 31
        Me.fwiLanzarPedCompra.Text = "Lanzar Pedido de Compra"
        '
        'fwiLanzarPetOferta
        '
        Me.TryDataBinding(Me.fwiLanzarPetOferta, New System.Windows.Forms.Binding("BindableValue", Me, "LanzarOfertaCompra", True))
        Me.fwiLanzarPetOferta.Location = New System.Drawing.Point(8, 104)
        Me.fwiLanzarPetOferta.Name = "fwiLanzarPetOferta"
        Me.fwiLanzarPetOferta.Size = New System.Drawing.Size(169, 19)
        Me.fwiLanzarPetOferta.TabIndex = 32
        Me.fwiLanzarPetOferta.Text = "Lanzar Petición Oferta"
        '
        'TabPagePicTPV
        '
        Me.TabPagePicTPV.Controls.Add(Me.FraFormasPago)
        Me.TabPagePicTPV.Controls.Add(Me.FraPCs)
        Me.TabPagePicTPV.Controls.Add(Me.Splitter1)
        Me.TabPagePicTPV.Controls.Add(Me.FraContadores)
        Me.TabPagePicTPV.Key = "TPV"
        Me.TabPagePicTPV.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicTPV.Name = "TabPagePicTPV"
        Me.TabPagePicTPV.Size = New System.Drawing.Size(782, 411)
        Me.TabPagePicTPV.TabStop = True
        Me.TabPagePicTPV.Text = "TPV"
        '
        'FraFormasPago
        '
        Me.FraFormasPago.Controls.Add(Me.GrdFormasPagoTPV)
        Me.FraFormasPago.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraFormasPago.Location = New System.Drawing.Point(292, 0)
        Me.FraFormasPago.Name = "FraFormasPago"
        Me.FraFormasPago.Size = New System.Drawing.Size(490, 196)
        Me.FraFormasPago.TabIndex = 4
        Me.FraFormasPago.TabStop = False
        Me.FraFormasPago.Text = "Configuración  Formas de Pago"
        '
        'GrdFormasPagoTPV
        '
        Me.GrdFormasPagoTPV.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDBancoPropio", "BancoPropio", "IDBancoPropio", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescBancoPropio", "DescBancoPropio"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("CContable", "CContable")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDFormaPago", "FormaPago", "IDFormaPago", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescFormaPago", "DescFormaPago"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Efectivo", "PredContado"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Vale", "PredVale")}))})
        GrdFormasPagoTPV_DesignTimeLayout.LayoutString = resources.GetString("GrdFormasPagoTPV_DesignTimeLayout.LayoutString")
        Me.GrdFormasPagoTPV.DesignTimeLayout = GrdFormasPagoTPV_DesignTimeLayout
        Me.GrdFormasPagoTPV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdFormasPagoTPV.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdFormasPagoTPV.EntityName = "CentroGestionFormaPago"
        Me.GrdFormasPagoTPV.Location = New System.Drawing.Point(3, 17)
        Me.GrdFormasPagoTPV.Name = "GrdFormasPagoTPV"
        Me.GrdFormasPagoTPV.PrimaryDataFields = "IDCentroGestion"
        Me.GrdFormasPagoTPV.SecondaryDataFields = "IDCentroGestion"
        Me.GrdFormasPagoTPV.Size = New System.Drawing.Size(484, 176)
        Me.GrdFormasPagoTPV.TabIndex = 0
        Me.GrdFormasPagoTPV.ViewName = "vFrmCentroGestFP"
        '
        'FraPCs
        '
        Me.FraPCs.Controls.Add(Me.GridPCs)
        Me.FraPCs.Controls.Add(Me.PnlAdvertencia)
        Me.FraPCs.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraPCs.Location = New System.Drawing.Point(292, 196)
        Me.FraPCs.Name = "FraPCs"
        Me.FraPCs.Size = New System.Drawing.Size(490, 215)
        Me.FraPCs.TabIndex = 3
        Me.FraPCs.TabStop = False
        Me.FraPCs.Text = "PCs"
        '
        'GridPCs
        '
        Me.GridPCs.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDContadorTicket", "Contador", "IDContador", "AdvEntidadContador"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDContadorFactura", "Contador", "IDContador", "AdvEntidadContador"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticuloAgrupacion", "Articulo", "IDArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDContadorPedido", "Contador", "IDContador", "advEntidadContador")})
        GridPCs_DesignTimeLayout.LayoutString = resources.GetString("GridPCs_DesignTimeLayout.LayoutString")
        Me.GridPCs.DesignTimeLayout = GridPCs_DesignTimeLayout
        Me.GridPCs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPCs.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridPCs.EntityName = "PCCentroGestion"
        Me.GridPCs.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridPCs.ImageList = Me.ImgLstPC
        Me.GridPCs.Location = New System.Drawing.Point(3, 17)
        Me.GridPCs.Name = "GridPCs"
        Me.GridPCs.PrimaryDataFields = "IDCentroGestion"
        Me.GridPCs.SecondaryDataFields = "IDCentroGestion"
        Me.GridPCs.Size = New System.Drawing.Size(484, 174)
        Me.GridPCs.TabIndex = 0
        Me.GridPCs.ViewName = "tbPCCentroGestion"
        '
        'ImgLstPC
        '
        Me.ImgLstPC.ImageStream = CType(resources.GetObject("ImgLstPC.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgLstPC.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgLstPC.Images.SetKeyName(0, "bookmarks.ico")
        '
        'PnlAdvertencia
        '
        Me.PnlAdvertencia.Controls.Add(Me.LblAdvertencia)
        Me.PnlAdvertencia.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlAdvertencia.Location = New System.Drawing.Point(3, 191)
        Me.PnlAdvertencia.Name = "PnlAdvertencia"
        Me.PnlAdvertencia.Size = New System.Drawing.Size(484, 21)
        Me.PnlAdvertencia.TabIndex = 1
        '
        'LblAdvertencia
        '
        Me.LblAdvertencia.Location = New System.Drawing.Point(2, 3)
        Me.LblAdvertencia.Name = "LblAdvertencia"
        Me.LblAdvertencia.Size = New System.Drawing.Size(312, 13)
        Me.LblAdvertencia.TabIndex = 0
        Me.LblAdvertencia.Text = "*** Debe introducir el Nombre de la Máquina exacta."
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(291, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(1, 411)
        Me.Splitter1.TabIndex = 1
        Me.Splitter1.TabStop = False
        '
        'FraContadores
        '
        Me.FraContadores.Controls.Add(Me.BtnQuitarLogo)
        Me.FraContadores.Controls.Add(Me.BtnRutaLogo)
        Me.FraContadores.Controls.Add(Me.TxtRutaLogoTicket)
        Me.FraContadores.Controls.Add(Me.LblRutaLogo)
        Me.FraContadores.Controls.Add(Me.Label2)
        Me.FraContadores.Controls.Add(Me.ulblGaficoRecurso)
        Me.FraContadores.Controls.Add(Me.AdvGraficoRecurso)
        Me.FraContadores.Controls.Add(Me.LblContRecepTransf)
        Me.FraContadores.Controls.Add(Me.ULblDescContRecepTransf)
        Me.FraContadores.Controls.Add(Me.AdvContRecepTransf)
        Me.FraContadores.Controls.Add(Me.LblContSolTransf)
        Me.FraContadores.Controls.Add(Me.ULblDescContSolTransf)
        Me.FraContadores.Controls.Add(Me.AdvContSolTransf)
        Me.FraContadores.Controls.Add(Me.lblAdvContadorVale)
        Me.FraContadores.Controls.Add(Me.ulblAdvContadorVale)
        Me.FraContadores.Controls.Add(Me.AdvContadorVale)
        Me.FraContadores.Controls.Add(Me.LblContadorTPVVenta)
        Me.FraContadores.Controls.Add(Me.ULblContadorTPVVenta)
        Me.FraContadores.Controls.Add(Me.AdvContadorTPVVenta)
        Me.FraContadores.Controls.Add(Me.LblClientePorDefecto)
        Me.FraContadores.Controls.Add(Me.ULblClientePorDefecto)
        Me.FraContadores.Controls.Add(Me.AdvClientePorDefecto)
        Me.FraContadores.Controls.Add(Me.LbliTarifaPre)
        Me.FraContadores.Controls.Add(Me.LblTarifaPre)
        Me.FraContadores.Controls.Add(Me.fwiTarifaPre)
        Me.FraContadores.Dock = System.Windows.Forms.DockStyle.Left
        Me.FraContadores.Location = New System.Drawing.Point(0, 0)
        Me.FraContadores.Name = "FraContadores"
        Me.FraContadores.Size = New System.Drawing.Size(291, 411)
        Me.FraContadores.TabIndex = 0
        Me.FraContadores.TabStop = False
        Me.FraContadores.Text = "Configuración Contadores"
        '
        'BtnQuitarLogo
        '
        Me.BtnQuitarLogo.Icon = CType(resources.GetObject("BtnQuitarLogo.Icon"), System.Drawing.Icon)
        Me.BtnQuitarLogo.Location = New System.Drawing.Point(251, 380)
        Me.BtnQuitarLogo.Name = "BtnQuitarLogo"
        Me.BtnQuitarLogo.Size = New System.Drawing.Size(27, 23)
        Me.BtnQuitarLogo.TabIndex = 98
        '
        'BtnRutaLogo
        '
        Me.BtnRutaLogo.Icon = CType(resources.GetObject("BtnRutaLogo.Icon"), System.Drawing.Icon)
        Me.BtnRutaLogo.Location = New System.Drawing.Point(223, 380)
        Me.BtnRutaLogo.Name = "BtnRutaLogo"
        Me.BtnRutaLogo.Size = New System.Drawing.Size(27, 23)
        Me.BtnRutaLogo.TabIndex = 96
        '
        'TxtRutaLogoTicket
        '
        Me.TryDataBinding(Me.TxtRutaLogoTicket, New System.Windows.Forms.Binding("Text", Me, "RutaLogoTicket", True))
        Me.TxtRutaLogoTicket.DisabledBackColor = System.Drawing.Color.White
        Me.TxtRutaLogoTicket.Enabled = False
        Me.TxtRutaLogoTicket.Location = New System.Drawing.Point(10, 380)
        Me.TxtRutaLogoTicket.Name = "TxtRutaLogoTicket"
        Me.TxtRutaLogoTicket.Size = New System.Drawing.Size(212, 21)
        Me.TxtRutaLogoTicket.TabIndex = 95
        '
        'LblRutaLogo
        '
        Me.LblRutaLogo.Location = New System.Drawing.Point(10, 364)
        Me.LblRutaLogo.Name = "LblRutaLogo"
        Me.LblRutaLogo.Size = New System.Drawing.Size(139, 13)
        Me.LblRutaLogo.TabIndex = 97
        Me.LblRutaLogo.Text = "Ruta Logo Ticket OPOS"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 307)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(122, 13)
        Me.Label2.TabIndex = 95
        Me.Label2.Text = "Gráfico de Recursos"
        '
        'ulblGaficoRecurso
        '
        Me.TryDataBinding(Me.ulblGaficoRecurso, New System.Windows.Forms.Binding("Text", Me.AdvGraficoRecurso, "DescGrafico", True))
        Me.ulblGaficoRecurso.Location = New System.Drawing.Point(105, 326)
        Me.ulblGaficoRecurso.Name = "ulblGaficoRecurso"
        Me.ulblGaficoRecurso.Size = New System.Drawing.Size(173, 21)
        Me.ulblGaficoRecurso.TabIndex = 96
        Me.ulblGaficoRecurso.UseMnemonic = False
        '
        'AdvGraficoRecurso
        '
        Me.TryDataBinding(Me.AdvGraficoRecurso, New System.Windows.Forms.Binding("Value", Me, "IDGrafico", True))
        Me.AdvGraficoRecurso.DisabledBackColor = System.Drawing.Color.White
        Me.AdvGraficoRecurso.EntityName = "TPVGraficoRecurso"
        Me.AdvGraficoRecurso.Location = New System.Drawing.Point(10, 324)
        Me.AdvGraficoRecurso.MaxLength = 10
        Me.AdvGraficoRecurso.Name = "AdvGraficoRecurso"
        Me.AdvGraficoRecurso.PrimaryDataFields = "IDGrafico"
        Me.AdvGraficoRecurso.SecondaryDataFields = "IDGrafico"
        Me.AdvGraficoRecurso.Size = New System.Drawing.Size(91, 23)
        Me.AdvGraficoRecurso.TabIndex = 94
        '
        'LblContRecepTransf
        '
        Me.LblContRecepTransf.Location = New System.Drawing.Point(10, 256)
        Me.LblContRecepTransf.Name = "LblContRecepTransf"
        Me.LblContRecepTransf.Size = New System.Drawing.Size(159, 13)
        Me.LblContRecepTransf.TabIndex = 92
        Me.LblContRecepTransf.Text = "Recepciones Transferencia"
        '
        'ULblDescContRecepTransf
        '
        Me.TryDataBinding(Me.ULblDescContRecepTransf, New System.Windows.Forms.Binding("Text", Me.AdvContRecepTransf, "DescContador", True))
        Me.ULblDescContRecepTransf.Location = New System.Drawing.Point(105, 275)
        Me.ULblDescContRecepTransf.Name = "ULblDescContRecepTransf"
        Me.ULblDescContRecepTransf.Size = New System.Drawing.Size(173, 21)
        Me.ULblDescContRecepTransf.TabIndex = 93
        Me.ULblDescContRecepTransf.UseMnemonic = False
        '
        'AdvContRecepTransf
        '
        Me.TryDataBinding(Me.AdvContRecepTransf, New System.Windows.Forms.Binding("Value", Me, "IDContadorRecepcionTransf", True))
        Me.AdvContRecepTransf.DisabledBackColor = System.Drawing.Color.White
        Me.AdvContRecepTransf.EntityName = "Contador"
        Me.AdvContRecepTransf.Location = New System.Drawing.Point(10, 273)
        Me.AdvContRecepTransf.MaxLength = 10
        Me.AdvContRecepTransf.Name = "AdvContRecepTransf"
        Me.AdvContRecepTransf.PrimaryDataFields = "IdContadorRecepcionTransf"
        Me.AdvContRecepTransf.SecondaryDataFields = "IDContador"
        Me.AdvContRecepTransf.Size = New System.Drawing.Size(91, 23)
        Me.AdvContRecepTransf.TabIndex = 91
        Me.AdvContRecepTransf.ViewName = "AdvEntidadContador"
        '
        'LblContSolTransf
        '
        Me.LblContSolTransf.Location = New System.Drawing.Point(10, 210)
        Me.LblContSolTransf.Name = "LblContSolTransf"
        Me.LblContSolTransf.Size = New System.Drawing.Size(149, 13)
        Me.LblContSolTransf.TabIndex = 89
        Me.LblContSolTransf.Text = "Solicitudes Transferencia"
        '
        'ULblDescContSolTransf
        '
        Me.TryDataBinding(Me.ULblDescContSolTransf, New System.Windows.Forms.Binding("Text", Me.AdvContSolTransf, "DescContador", True))
        Me.ULblDescContSolTransf.Location = New System.Drawing.Point(105, 229)
        Me.ULblDescContSolTransf.Name = "ULblDescContSolTransf"
        Me.ULblDescContSolTransf.Size = New System.Drawing.Size(173, 21)
        Me.ULblDescContSolTransf.TabIndex = 90
        Me.ULblDescContSolTransf.UseMnemonic = False
        '
        'AdvContSolTransf
        '
        Me.TryDataBinding(Me.AdvContSolTransf, New System.Windows.Forms.Binding("Value", Me, "IDContadorSolicitudTransf", True))
        Me.AdvContSolTransf.DisabledBackColor = System.Drawing.Color.White
        Me.AdvContSolTransf.EntityName = "Contador"
        Me.AdvContSolTransf.Location = New System.Drawing.Point(10, 227)
        Me.AdvContSolTransf.MaxLength = 10
        Me.AdvContSolTransf.Name = "AdvContSolTransf"
        Me.AdvContSolTransf.PrimaryDataFields = "IdContadorSolicitudTransf"
        Me.AdvContSolTransf.SecondaryDataFields = "IDContador"
        Me.AdvContSolTransf.Size = New System.Drawing.Size(91, 23)
        Me.AdvContSolTransf.TabIndex = 88
        Me.AdvContSolTransf.ViewName = "AdvEntidadContador"
        '
        'lblAdvContadorVale
        '
        Me.lblAdvContadorVale.Location = New System.Drawing.Point(10, 68)
        Me.lblAdvContadorVale.Name = "lblAdvContadorVale"
        Me.lblAdvContadorVale.Size = New System.Drawing.Size(102, 13)
        Me.lblAdvContadorVale.TabIndex = 86
        Me.lblAdvContadorVale.Text = "Vale por Defecto"
        '
        'ulblAdvContadorVale
        '
        Me.TryDataBinding(Me.ulblAdvContadorVale, New System.Windows.Forms.Binding("Text", Me.AdvContadorVale, "DescContador", True))
        Me.ulblAdvContadorVale.Location = New System.Drawing.Point(105, 87)
        Me.ulblAdvContadorVale.Name = "ulblAdvContadorVale"
        Me.ulblAdvContadorVale.Size = New System.Drawing.Size(173, 21)
        Me.ulblAdvContadorVale.TabIndex = 87
        Me.ulblAdvContadorVale.UseMnemonic = False
        '
        'AdvContadorVale
        '
        Me.TryDataBinding(Me.AdvContadorVale, New System.Windows.Forms.Binding("Text", Me, "IDContadorVale", True))
        Me.AdvContadorVale.DisabledBackColor = System.Drawing.Color.White
        Me.AdvContadorVale.EntityName = "Contador"
        Me.AdvContadorVale.Location = New System.Drawing.Point(10, 85)
        Me.AdvContadorVale.MaxLength = 10
        Me.AdvContadorVale.Name = "AdvContadorVale"
        Me.AdvContadorVale.PrimaryDataFields = "IDContadorVale"
        Me.AdvContadorVale.SecondaryDataFields = "IDContador"
        Me.AdvContadorVale.Size = New System.Drawing.Size(91, 23)
        Me.AdvContadorVale.TabIndex = 1
        Me.AdvContadorVale.ViewName = "AdvEntidadContador"
        '
        'LblContadorTPVVenta
        '
        Me.LblContadorTPVVenta.Location = New System.Drawing.Point(10, 23)
        Me.LblContadorTPVVenta.Name = "LblContadorTPVVenta"
        Me.LblContadorTPVVenta.Size = New System.Drawing.Size(90, 13)
        Me.LblContadorTPVVenta.TabIndex = 83
        Me.LblContadorTPVVenta.Text = "Albaranes TPV"
        '
        'ULblContadorTPVVenta
        '
        Me.TryDataBinding(Me.ULblContadorTPVVenta, New System.Windows.Forms.Binding("Text", Me.AdvContadorTPVVenta, "DescContador", True))
        Me.ULblContadorTPVVenta.Location = New System.Drawing.Point(105, 42)
        Me.ULblContadorTPVVenta.Name = "ULblContadorTPVVenta"
        Me.ULblContadorTPVVenta.Size = New System.Drawing.Size(173, 21)
        Me.ULblContadorTPVVenta.TabIndex = 84
        Me.ULblContadorTPVVenta.UseMnemonic = False
        '
        'AdvContadorTPVVenta
        '
        Me.TryDataBinding(Me.AdvContadorTPVVenta, New System.Windows.Forms.Binding("Text", Me, "IDContadorAlbaranVentaTPV", True))
        Me.AdvContadorTPVVenta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvContadorTPVVenta.EntityName = "Contador"
        Me.AdvContadorTPVVenta.Location = New System.Drawing.Point(10, 40)
        Me.AdvContadorTPVVenta.MaxLength = 10
        Me.AdvContadorTPVVenta.Name = "AdvContadorTPVVenta"
        Me.AdvContadorTPVVenta.PrimaryDataFields = "IDContadorAlbaranVentaTPV"
        Me.AdvContadorTPVVenta.SecondaryDataFields = "IDContador"
        Me.AdvContadorTPVVenta.Size = New System.Drawing.Size(91, 23)
        Me.AdvContadorTPVVenta.TabIndex = 0
        Me.AdvContadorTPVVenta.ViewName = "AdvEntidadContador"
        '
        'LblTarifaPre
        '
        Me.TryDataBinding(Me.LblTarifaPre, New System.Windows.Forms.Binding("Text", Me.fwiTarifaPre, "DescTarifa", True))
        Me.LblTarifaPre.Location = New System.Drawing.Point(105, 183)
        Me.LblTarifaPre.Name = "LblTarifaPre"
        Me.LblTarifaPre.Size = New System.Drawing.Size(173, 21)
        Me.LblTarifaPre.TabIndex = 81
        '
        'LblClientePorDefecto
        '
        Me.LblClientePorDefecto.Location = New System.Drawing.Point(10, 117)
        Me.LblClientePorDefecto.Name = "LblClientePorDefecto"
        Me.LblClientePorDefecto.Size = New System.Drawing.Size(116, 13)
        Me.LblClientePorDefecto.TabIndex = 78
        Me.LblClientePorDefecto.Text = "Cliente por defecto"
        '
        'ULblClientePorDefecto
        '
        Me.TryDataBinding(Me.ULblClientePorDefecto, New System.Windows.Forms.Binding("Text", Me.AdvClientePorDefecto, "DescCliente", True))
        Me.ULblClientePorDefecto.Location = New System.Drawing.Point(105, 135)
        Me.ULblClientePorDefecto.Name = "ULblClientePorDefecto"
        Me.ULblClientePorDefecto.Size = New System.Drawing.Size(173, 21)
        Me.ULblClientePorDefecto.TabIndex = 79
        Me.ULblClientePorDefecto.UseMnemonic = False
        '
        'AdvClientePorDefecto
        '
        Me.TryDataBinding(Me.AdvClientePorDefecto, New System.Windows.Forms.Binding("Text", Me, "IDCliente", True))
        Me.AdvClientePorDefecto.DisabledBackColor = System.Drawing.Color.White
        Me.AdvClientePorDefecto.EntityName = "Cliente"
        Me.AdvClientePorDefecto.Location = New System.Drawing.Point(10, 134)
        Me.AdvClientePorDefecto.MaxLength = 25
        Me.AdvClientePorDefecto.Name = "AdvClientePorDefecto"
        Me.AdvClientePorDefecto.PrimaryDataFields = "IdCliente"
        Me.AdvClientePorDefecto.SecondaryDataFields = "IDCliente"
        Me.AdvClientePorDefecto.Size = New System.Drawing.Size(91, 23)
        Me.AdvClientePorDefecto.TabIndex = 2
        '
        'LbliTarifaPre
        '
        Me.LbliTarifaPre.Location = New System.Drawing.Point(10, 164)
        Me.LbliTarifaPre.Name = "LbliTarifaPre"
        Me.LbliTarifaPre.Size = New System.Drawing.Size(134, 13)
        Me.LbliTarifaPre.TabIndex = 80
        Me.LbliTarifaPre.Text = "Tarifa Predeterminada"
        '
        'fwiTarifaPre
        '
        Me.TryDataBinding(Me.fwiTarifaPre, New System.Windows.Forms.Binding("Text", Me, "IDTarifa", True))
        Me.fwiTarifaPre.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTarifaPre.EntityName = "Tarifa"
        Me.fwiTarifaPre.Location = New System.Drawing.Point(10, 181)
        Me.fwiTarifaPre.MaxLength = 10
        Me.fwiTarifaPre.Name = "fwiTarifaPre"
        Me.fwiTarifaPre.PrimaryDataFields = "IdTarifa"
        Me.fwiTarifaPre.SecondaryDataFields = "IDTarifa"
        Me.fwiTarifaPre.Size = New System.Drawing.Size(91, 23)
        Me.fwiTarifaPre.TabIndex = 3
        Me.fwiTarifaPre.ViewName = "tbMaestroTarifa"
        '
        'TabPagePicBodega
        '
        Me.TabPagePicBodega.Controls.Add(Me.TxtNIDPB)
        Me.TabPagePicBodega.Controls.Add(Me.LblNIDPB)
        Me.TabPagePicBodega.Controls.Add(Me.TxtSYNOLOR)
        Me.TabPagePicBodega.Controls.Add(Me.LblSYNOLOR)
        Me.TabPagePicBodega.Controls.Add(Me.AdvContBdgOperPlanif)
        Me.TabPagePicBodega.Controls.Add(Me.ULblContBdgOperPlanif)
        Me.TabPagePicBodega.Controls.Add(Me.LblContadorBdgOperPlanif)
        Me.TabPagePicBodega.Controls.Add(Me.AdvContBdgOper)
        Me.TabPagePicBodega.Controls.Add(Me.ULblContBdgOper)
        Me.TabPagePicBodega.Controls.Add(Me.LblContadorBdgOper)
        Me.TabPagePicBodega.Key = "Bodega"
        Me.TabPagePicBodega.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicBodega.Name = "TabPagePicBodega"
        Me.TabPagePicBodega.Size = New System.Drawing.Size(782, 411)
        Me.TabPagePicBodega.TabStop = True
        Me.TabPagePicBodega.Text = "Bodega"
        '
        'TxtSYNOLOR
        '
        Me.TryDataBinding(Me.TxtSYNOLOR, New System.Windows.Forms.Binding("Text", Me, "IDCAE", True))
        Me.TxtSYNOLOR.DisabledBackColor = System.Drawing.Color.White
        Me.TxtSYNOLOR.Location = New System.Drawing.Point(238, 132)
        Me.TxtSYNOLOR.Name = "TxtSYNOLOR"
        Me.TxtSYNOLOR.Size = New System.Drawing.Size(341, 21)
        Me.TxtSYNOLOR.TabIndex = 78
        '
        'LblSYNOLOR
        '
        Me.LblSYNOLOR.Location = New System.Drawing.Point(134, 136)
        Me.LblSYNOLOR.Name = "LblSYNOLOR"
        Me.LblSYNOLOR.Size = New System.Drawing.Size(43, 13)
        Me.LblSYNOLOR.TabIndex = 77
        Me.LblSYNOLOR.Text = "C.A.E."
        '
        'AdvContBdgOperPlanif
        '
        Me.TryDataBinding(Me.AdvContBdgOperPlanif, New System.Windows.Forms.Binding("Text", Me, "IDContadorBdgOperacionPlan", True))
        Me.AdvContBdgOperPlanif.DisabledBackColor = System.Drawing.Color.White
        Me.AdvContBdgOperPlanif.EntityName = "Contador"
        Me.AdvContBdgOperPlanif.Location = New System.Drawing.Point(238, 60)
        Me.AdvContBdgOperPlanif.Name = "AdvContBdgOperPlanif"
        Me.AdvContBdgOperPlanif.PrimaryDataFields = "IDContadorBdgOperacionPlan"
        Me.AdvContBdgOperPlanif.SecondaryDataFields = "IDContador"
        Me.AdvContBdgOperPlanif.Size = New System.Drawing.Size(104, 23)
        Me.AdvContBdgOperPlanif.TabIndex = 0
        Me.AdvContBdgOperPlanif.ViewName = "AdvEntidadContador"
        '
        'ULblContBdgOperPlanif
        '
        Me.TryDataBinding(Me.ULblContBdgOperPlanif, New System.Windows.Forms.Binding("Text", Me.AdvContBdgOperPlanif, "DescContador", True))
        Me.ULblContBdgOperPlanif.Location = New System.Drawing.Point(346, 62)
        Me.ULblContBdgOperPlanif.Name = "ULblContBdgOperPlanif"
        Me.ULblContBdgOperPlanif.Size = New System.Drawing.Size(233, 21)
        Me.ULblContBdgOperPlanif.TabIndex = 76
        Me.ULblContBdgOperPlanif.UseMnemonic = False
        '
        'LblContadorBdgOperPlanif
        '
        Me.LblContadorBdgOperPlanif.Location = New System.Drawing.Point(134, 65)
        Me.LblContadorBdgOperPlanif.Name = "LblContadorBdgOperPlanif"
        Me.LblContadorBdgOperPlanif.Size = New System.Drawing.Size(98, 13)
        Me.LblContadorBdgOperPlanif.TabIndex = 75
        Me.LblContadorBdgOperPlanif.Text = "Op. Planificadas"
        '
        'AdvContBdgOper
        '
        Me.TryDataBinding(Me.AdvContBdgOper, New System.Windows.Forms.Binding("Text", Me, "IDContadorBdgOperacion", True))
        Me.AdvContBdgOper.DisabledBackColor = System.Drawing.Color.White
        Me.AdvContBdgOper.EntityName = "Contador"
        Me.AdvContBdgOper.Location = New System.Drawing.Point(238, 98)
        Me.AdvContBdgOper.Name = "AdvContBdgOper"
        Me.AdvContBdgOper.PrimaryDataFields = "IDContadorBdgOperacion"
        Me.AdvContBdgOper.SecondaryDataFields = "IDContador"
        Me.AdvContBdgOper.Size = New System.Drawing.Size(104, 23)
        Me.AdvContBdgOper.TabIndex = 1
        Me.AdvContBdgOper.ViewName = "AdvEntidadContador"
        '
        'ULblContBdgOper
        '
        Me.TryDataBinding(Me.ULblContBdgOper, New System.Windows.Forms.Binding("Text", Me.AdvContBdgOper, "DescContador", True))
        Me.ULblContBdgOper.Location = New System.Drawing.Point(346, 100)
        Me.ULblContBdgOper.Name = "ULblContBdgOper"
        Me.ULblContBdgOper.Size = New System.Drawing.Size(233, 21)
        Me.ULblContBdgOper.TabIndex = 73
        Me.ULblContBdgOper.UseMnemonic = False
        '
        'LblContadorBdgOper
        '
        Me.LblContadorBdgOper.Location = New System.Drawing.Point(134, 103)
        Me.LblContadorBdgOper.Name = "LblContadorBdgOper"
        Me.LblContadorBdgOper.Size = New System.Drawing.Size(69, 13)
        Me.LblContadorBdgOper.TabIndex = 72
        Me.LblContadorBdgOper.Text = "Op. Reales"
        '
        'LblNIDPB
        '
        Me.LblNIDPB.Location = New System.Drawing.Point(133, 164)
        Me.LblNIDPB.Name = "LblNIDPB"
        Me.LblNIDPB.Size = New System.Drawing.Size(62, 13)
        Me.LblNIDPB.TabIndex = 79
        Me.LblNIDPB.Text = "N.I.D.P.B."
        '
        'TxtNIDPB
        '
        Me.TryDataBinding(Me.TxtNIDPB, New System.Windows.Forms.Binding("Text", Me, "NIDPB", True))
        Me.TxtNIDPB.DisabledBackColor = System.Drawing.Color.White
        Me.TxtNIDPB.Location = New System.Drawing.Point(238, 160)
        Me.TxtNIDPB.Name = "TxtNIDPB"
        Me.TxtNIDPB.Size = New System.Drawing.Size(341, 21)
        Me.TxtNIDPB.TabIndex = 80
        '
        'MntoCentroGestion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(792, 615)
        Me.EntityName = "CentroGestion"
        Me.Name = "MntoCentroGestion"
        Me.NavigationFields = "IDCentroGestion"
        Me.ShowIcon = False
        Me.ViewName = "frmMntoCentroGestion"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.PnlCabecera.ResumeLayout(False)
        Me.PnlCabecera.PerformLayout()
        Me.pnlLineas.ResumeLayout(False)
        CType(Me.TabLineas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabLineas.ResumeLayout(False)
        Me.TabPagepicAlmacenes.ResumeLayout(False)
        CType(Me.GridAlmacen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePicUsuarios.ResumeLayout(False)
        CType(Me.GridUsuarios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagepicCompras.ResumeLayout(False)
        Me.TabPagepicCompras.PerformLayout()
        Me.TabPagepicVentas.ResumeLayout(False)
        Me.FrmContadoresVentas.ResumeLayout(False)
        Me.FrmContadoresVentas.PerformLayout()
        Me.TabPagePicEDI.ResumeLayout(False)
        Me.TabPagePicEDI.PerformLayout()
        Me.TabPagePicObras.ResumeLayout(False)
        Me.TabPagePicObras.PerformLayout()
        Me.TabPagePicSolicitInternas.ResumeLayout(False)
        CType(Me.GridAlmacenSuminist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmPrivCentro.ResumeLayout(False)
        Me.frmAccTratSolicit.ResumeLayout(False)
        Me.TabPagePicTPV.ResumeLayout(False)
        Me.FraFormasPago.ResumeLayout(False)
        CType(Me.GrdFormasPagoTPV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraPCs.ResumeLayout(False)
        CType(Me.GridPCs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlAdvertencia.ResumeLayout(False)
        Me.PnlAdvertencia.PerformLayout()
        Me.FraContadores.ResumeLayout(False)
        Me.FraContadores.PerformLayout()
        Me.TabPagePicBodega.ResumeLayout(False)
        Me.TabPagePicBodega.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
