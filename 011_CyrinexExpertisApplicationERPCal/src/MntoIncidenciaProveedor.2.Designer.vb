Partial Public Class MntoIncidenciaProveedor
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Código generado por el Diseñador de Windows Forms "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim CmbDemeritoReactividad_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoIncidenciaProveedor))
        Dim CmbTipoIncidencia_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbDemerito_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridAccion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridAccion_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Me.TbcIncidencia = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPagepicDetalle = New Janus.Windows.UI.Tab.UITabPage
        Me.FrmDetalle3 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblFechaCierre = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaCierre = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.ChkCerrada = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.TxtTextoCierre = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblTextoCierre = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmDetalle2 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblQServida = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbQServida = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblQVerificada = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbQVerificada = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblQRechazada = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbQRechazada = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblPorcentajeDef = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbPorcentajeDef = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblPorcenDefectuosas = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmDetalle1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ulbDescOperario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbDescResponsable = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbDescCausa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDCausaRechazo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDResponsable = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cmdTexto = New Cyrinex.Expertis.Engine.UI.Button
        Me.TxtDescIncidencia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblLote = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvLote = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblUbicacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvUbicacion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblLocalizacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblLocalizacion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvLocalizacion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblDescIncidencia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDResponsable = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDCausaRechazo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advNSerie = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.TabPagepicCalidad = New Janus.Windows.UI.Tab.UITabPage
        Me.FrmCalidad2 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.fwiNAccion = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.ChkIncluirDocumentacion = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.LblDemeritoReactividad = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbDemeritoReactividad = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblFechaEntregaDocumentacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaEntregaDocumentacion = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaRealDocumentacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaRealDocumentacion = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.FrmCalidad1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblTipoIncidencia = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbTipoIncidencia = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblDecisionCalidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblDecisionCalidad = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvDecisionCalidad = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblDemerito = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbDemerito = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.TabPagepicCompra = New Janus.Windows.UI.Tab.UITabPage
        Me.FrmCompras1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.AdvFormaEnvio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblFechaAvisoProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaAvisoProveedor = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaRecogida = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaReposicion = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.ClbFechaRecogida = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaReposicion = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFormaEnvio = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaReal = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblFormaEnvio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ClbFechaReal = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiQReponer = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiQReponer = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FrmComentarios = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtDecisionCompras = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TabPagepicGasto = New Janus.Windows.UI.Tab.UITabPage
        Me.FrmGasto2 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblFechaCierreEconomico = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaCierreEconomico = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiTextoRecuperacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTextoRecuperacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FrmGasto1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblSimMoneda = New System.Windows.Forms.TextBox
        Me.LblQPieza = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbQPieza = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblPrecioPieza = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbPrecioPieza = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblQTiempoSeleccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbQTiempoSeleccion = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblQTiempoRecuperacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbQTiempoRecuperacion = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NtbOtrosCostes = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblPrecioRecuperacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbPrecioRecuperacion = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblPrecioSeleccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbPrecioSeleccion = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NtbTotalGasto = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbCosteTransporte = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblOtrosCostes = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblCosteTransporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblTotalGasto = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbTotalPieza = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NtbTotalSeleccion = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NtbTotalRecuperacion = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Line1 = New Janus.Windows.EditControls.UIGroupBox
        Me.Line2 = New Janus.Windows.EditControls.UIGroupBox
        Me.Line4 = New Janus.Windows.EditControls.UIGroupBox
        Me.Line5 = New Janus.Windows.EditControls.UIGroupBox
        Me.Line6 = New Janus.Windows.EditControls.UIGroupBox
        Me.Line3 = New Janus.Windows.EditControls.UIGroupBox
        Me.TabPagepicAccion = New Janus.Windows.UI.Tab.UITabPage
        Me.GridAccion = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabPagepicInfo = New Janus.Windows.UI.Tab.UITabPage
        Me.TxtObservaciones = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblObservaciones = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiCertificado = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblHeader3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblHeader2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblHeader1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.wlfraInfo = New Cyrinex.Expertis.Engine.UI.Frame
        Me.fwiObtenida3 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiObtenida2 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiObtenida1 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiExigida3 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiExigida2 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiExigida1 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiCaracteristica3 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiCaracteristica2 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiCaracteristica1 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiObtenida0 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiExigida0 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiCaracteristica0 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblRow4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblRow1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblRow3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblRow2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiCertificado = New Cyrinex.Expertis.Engine.UI.Label
        Me.picCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FrmCabecera2 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ClbFechaAlbaran = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaAlbaran = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblAlbaran = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvAlbaran = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FrmCabecera1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblIncidencia = New Cyrinex.Expertis.Engine.UI.Label
        Me.CntIncidencia = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.LblFechaIncidencia = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaIncidencia = New Cyrinex.Expertis.Engine.UI.CalendarBox
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.TbcIncidencia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TbcIncidencia.SuspendLayout()
        Me.TabPagepicDetalle.SuspendLayout()
        Me.FrmDetalle3.SuspendLayout()
        Me.FrmDetalle2.SuspendLayout()
        Me.FrmDetalle1.SuspendLayout()
        Me.TabPagepicCalidad.SuspendLayout()
        Me.FrmCalidad2.SuspendLayout()
        CType(Me.CmbDemeritoReactividad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmCalidad1.SuspendLayout()
        CType(Me.CmbTipoIncidencia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbDemerito, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagepicCompra.SuspendLayout()
        Me.FrmCompras1.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.FrmComentarios.SuspendLayout()
        Me.TabPagepicGasto.SuspendLayout()
        Me.FrmGasto2.SuspendLayout()
        Me.FrmGasto1.SuspendLayout()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagepicAccion.SuspendLayout()
        CType(Me.GridAccion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagepicInfo.SuspendLayout()
        Me.wlfraInfo.SuspendLayout()
        Me.picCabecera.SuspendLayout()
        Me.FrmCabecera2.SuspendLayout()
        Me.FrmCabecera1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(696, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TbcIncidencia)
        Me.MainPanel.Controls.Add(Me.picCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(688, 532)
        '
        'TbcIncidencia
        '
        Me.TbcIncidencia.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TbcIncidencia.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbcIncidencia.Location = New System.Drawing.Point(0, 66)
        Me.TbcIncidencia.Name = "TbcIncidencia"
        Me.TbcIncidencia.Size = New System.Drawing.Size(688, 466)
        Me.TbcIncidencia.TabIndex = 0
        Me.TbcIncidencia.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPagepicDetalle, Me.TabPagepicCalidad, Me.TabPagepicCompra, Me.TabPagepicGasto, Me.TabPagepicAccion, Me.TabPagepicInfo})
        Me.TbcIncidencia.Text = "Información Adicional"
        Me.TbcIncidencia.UseThemes = True
        '
        'TabPagepicDetalle
        '
        Me.TabPagepicDetalle.Controls.Add(Me.FrmDetalle3)
        Me.TabPagepicDetalle.Controls.Add(Me.FrmDetalle2)
        Me.TabPagepicDetalle.Controls.Add(Me.FrmDetalle1)
        Me.TabPagepicDetalle.Key = "Detalle"
        Me.TabPagepicDetalle.Location = New System.Drawing.Point(1, 21)
        Me.TabPagepicDetalle.Name = "TabPagepicDetalle"
        Me.TabPagepicDetalle.Size = New System.Drawing.Size(686, 444)
        Me.TabPagepicDetalle.TabStop = True
        Me.TabPagepicDetalle.Text = "Detalle Incidencia"
        '
        'FrmDetalle3
        '
        Me.FrmDetalle3.Controls.Add(Me.LblFechaCierre)
        Me.FrmDetalle3.Controls.Add(Me.ClbFechaCierre)
        Me.FrmDetalle3.Controls.Add(Me.ChkCerrada)
        Me.FrmDetalle3.Controls.Add(Me.TxtTextoCierre)
        Me.FrmDetalle3.Controls.Add(Me.LblTextoCierre)
        Me.FrmDetalle3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrmDetalle3.Location = New System.Drawing.Point(0, 274)
        Me.FrmDetalle3.Name = "FrmDetalle3"
        Me.FrmDetalle3.Size = New System.Drawing.Size(686, 170)
        Me.FrmDetalle3.TabIndex = 2
        Me.FrmDetalle3.TabStop = False
        Me.FrmDetalle3.Text = "Datos Cierre"
        '
        'LblFechaCierre
        '
        Me.LblFechaCierre.Location = New System.Drawing.Point(8, 24)
        Me.LblFechaCierre.Name = "LblFechaCierre"
        Me.LblFechaCierre.Size = New System.Drawing.Size(80, 13)
        Me.LblFechaCierre.TabIndex = 0
        Me.LblFechaCierre.Text = "Fecha Cierre"
        Me.LblFechaCierre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaCierre
        '
        Me.ClbFechaCierre.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaCierre.Location = New System.Drawing.Point(104, 20)
        Me.ClbFechaCierre.Name = "ClbFechaCierre"
        Me.ClbFechaCierre.Size = New System.Drawing.Size(93, 21)
        Me.ClbFechaCierre.TabIndex = 1
        '
        'ChkCerrada
        '
        Me.ChkCerrada.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.ChkCerrada, New System.Windows.Forms.Binding("BindableValue", Me, "Cerrada", True))
        Me.ChkCerrada.Location = New System.Drawing.Point(592, 20)
        Me.ChkCerrada.Name = "ChkCerrada"
        Me.ChkCerrada.Size = New System.Drawing.Size(88, 20)
        Me.ChkCerrada.TabIndex = 2
        Me.ChkCerrada.Text = "Cerrada"
        '
        'TxtTextoCierre
        '
        Me.TryDataBinding(Me.TxtTextoCierre, New System.Windows.Forms.Binding("Text", Me, "TextoCierre", True))
        Me.TxtTextoCierre.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTextoCierre.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TxtTextoCierre.Location = New System.Drawing.Point(3, 48)
        Me.TxtTextoCierre.Multiline = True
        Me.TxtTextoCierre.Name = "TxtTextoCierre"
        Me.TxtTextoCierre.Size = New System.Drawing.Size(680, 119)
        Me.TxtTextoCierre.TabIndex = 4
        '
        'LblTextoCierre
        '
        Me.LblTextoCierre.Location = New System.Drawing.Point(8, 48)
        Me.LblTextoCierre.Name = "LblTextoCierre"
        Me.LblTextoCierre.Size = New System.Drawing.Size(120, 13)
        Me.LblTextoCierre.TabIndex = 3
        Me.LblTextoCierre.Text = "Comentarios Cierre"
        Me.LblTextoCierre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmDetalle2
        '
        Me.FrmDetalle2.Controls.Add(Me.LblQServida)
        Me.FrmDetalle2.Controls.Add(Me.NtbQServida)
        Me.FrmDetalle2.Controls.Add(Me.LblQVerificada)
        Me.FrmDetalle2.Controls.Add(Me.NtbQVerificada)
        Me.FrmDetalle2.Controls.Add(Me.LblQRechazada)
        Me.FrmDetalle2.Controls.Add(Me.NtbQRechazada)
        Me.FrmDetalle2.Controls.Add(Me.LblPorcentajeDef)
        Me.FrmDetalle2.Controls.Add(Me.NtbPorcentajeDef)
        Me.FrmDetalle2.Controls.Add(Me.LblPorcenDefectuosas)
        Me.FrmDetalle2.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmDetalle2.Location = New System.Drawing.Point(0, 160)
        Me.FrmDetalle2.Name = "FrmDetalle2"
        Me.FrmDetalle2.Size = New System.Drawing.Size(686, 70)
        Me.FrmDetalle2.TabIndex = 1
        Me.FrmDetalle2.TabStop = False
        Me.FrmDetalle2.Text = "Datos Piezas"
        '
        'LblQServida
        '
        Me.LblQServida.Location = New System.Drawing.Point(8, 16)
        Me.LblQServida.Name = "LblQServida"
        Me.LblQServida.Size = New System.Drawing.Size(119, 13)
        Me.LblQServida.TabIndex = 0
        Me.LblQServida.Text = "Nº Piezas Recibidas"
        Me.LblQServida.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbQServida
        '
        Me.TryDataBinding(Me.NtbQServida, New System.Windows.Forms.Binding("Value", Me, "QServida", True))
        Me.NtbQServida.DisabledBackColor = System.Drawing.Color.White
        Me.NtbQServida.Location = New System.Drawing.Point(144, 16)
        Me.NtbQServida.Name = "NtbQServida"
        Me.NtbQServida.Size = New System.Drawing.Size(88, 21)
        Me.NtbQServida.TabIndex = 1
        '
        'LblQVerificada
        '
        Me.LblQVerificada.Location = New System.Drawing.Point(8, 40)
        Me.LblQVerificada.Name = "LblQVerificada"
        Me.LblQVerificada.Size = New System.Drawing.Size(127, 13)
        Me.LblQVerificada.TabIndex = 2
        Me.LblQVerificada.Text = "Nº Piezas Verificadas"
        Me.LblQVerificada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbQVerificada
        '
        Me.TryDataBinding(Me.NtbQVerificada, New System.Windows.Forms.Binding("Value", Me, "QVerificada", True))
        Me.NtbQVerificada.DisabledBackColor = System.Drawing.Color.White
        Me.NtbQVerificada.Location = New System.Drawing.Point(144, 40)
        Me.NtbQVerificada.Name = "NtbQVerificada"
        Me.NtbQVerificada.Size = New System.Drawing.Size(88, 21)
        Me.NtbQVerificada.TabIndex = 3
        '
        'LblQRechazada
        '
        Me.LblQRechazada.Location = New System.Drawing.Point(448, 16)
        Me.LblQRechazada.Name = "LblQRechazada"
        Me.LblQRechazada.Size = New System.Drawing.Size(133, 13)
        Me.LblQRechazada.TabIndex = 4
        Me.LblQRechazada.Text = "Nº Piezas Rechazadas"
        Me.LblQRechazada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbQRechazada
        '
        Me.TryDataBinding(Me.NtbQRechazada, New System.Windows.Forms.Binding("Value", Me, "QRechazada", True))
        Me.NtbQRechazada.DisabledBackColor = System.Drawing.Color.White
        Me.NtbQRechazada.Location = New System.Drawing.Point(592, 16)
        Me.NtbQRechazada.Name = "NtbQRechazada"
        Me.NtbQRechazada.Size = New System.Drawing.Size(88, 21)
        Me.NtbQRechazada.TabIndex = 5
        '
        'LblPorcentajeDef
        '
        Me.LblPorcentajeDef.Location = New System.Drawing.Point(504, 40)
        Me.LblPorcentajeDef.Name = "LblPorcentajeDef"
        Me.LblPorcentajeDef.Size = New System.Drawing.Size(77, 13)
        Me.LblPorcentajeDef.TabIndex = 6
        Me.LblPorcentajeDef.Text = "Defectuosas"
        Me.LblPorcentajeDef.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbPorcentajeDef
        '
        Me.NtbPorcentajeDef.DisabledBackColor = System.Drawing.Color.White
        Me.NtbPorcentajeDef.Enabled = False
        Me.NtbPorcentajeDef.Location = New System.Drawing.Point(592, 40)
        Me.NtbPorcentajeDef.Name = "NtbPorcentajeDef"
        Me.NtbPorcentajeDef.Size = New System.Drawing.Size(33, 21)
        Me.NtbPorcentajeDef.TabIndex = 7
        '
        'LblPorcenDefectuosas
        '
        Me.LblPorcenDefectuosas.Location = New System.Drawing.Point(632, 40)
        Me.LblPorcenDefectuosas.Name = "LblPorcenDefectuosas"
        Me.LblPorcenDefectuosas.Size = New System.Drawing.Size(19, 13)
        Me.LblPorcenDefectuosas.TabIndex = 8
        Me.LblPorcenDefectuosas.Text = "%"
        Me.LblPorcenDefectuosas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmDetalle1
        '
        Me.FrmDetalle1.Controls.Add(Me.ulbDescOperario)
        Me.FrmDetalle1.Controls.Add(Me.ulbDescResponsable)
        Me.FrmDetalle1.Controls.Add(Me.ulbDescCausa)
        Me.FrmDetalle1.Controls.Add(Me.advIDCausaRechazo)
        Me.FrmDetalle1.Controls.Add(Me.advIDOperario)
        Me.FrmDetalle1.Controls.Add(Me.advIDResponsable)
        Me.FrmDetalle1.Controls.Add(Me.cmdTexto)
        Me.FrmDetalle1.Controls.Add(Me.TxtDescIncidencia)
        Me.FrmDetalle1.Controls.Add(Me.LblArticulo)
        Me.FrmDetalle1.Controls.Add(Me.ULblArticulo)
        Me.FrmDetalle1.Controls.Add(Me.AdvArticulo)
        Me.FrmDetalle1.Controls.Add(Me.LblLote)
        Me.FrmDetalle1.Controls.Add(Me.AdvLote)
        Me.FrmDetalle1.Controls.Add(Me.LblUbicacion)
        Me.FrmDetalle1.Controls.Add(Me.AdvUbicacion)
        Me.FrmDetalle1.Controls.Add(Me.LblLocalizacion)
        Me.FrmDetalle1.Controls.Add(Me.ULblLocalizacion)
        Me.FrmDetalle1.Controls.Add(Me.AdvLocalizacion)
        Me.FrmDetalle1.Controls.Add(Me.LblDescIncidencia)
        Me.FrmDetalle1.Controls.Add(Me.lblIDResponsable)
        Me.FrmDetalle1.Controls.Add(Me.lblIDOperario)
        Me.FrmDetalle1.Controls.Add(Me.lblIDCausaRechazo)
        Me.FrmDetalle1.Controls.Add(Me.advNSerie)
        Me.FrmDetalle1.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmDetalle1.Location = New System.Drawing.Point(0, 0)
        Me.FrmDetalle1.Name = "FrmDetalle1"
        Me.FrmDetalle1.Size = New System.Drawing.Size(686, 160)
        Me.FrmDetalle1.TabIndex = 0
        Me.FrmDetalle1.TabStop = False
        Me.FrmDetalle1.Text = "Datos Incidencia"
        '
        'ulbDescOperario
        '
        Me.TryDataBinding(Me.ulbDescOperario, New System.Windows.Forms.Binding("Text", Me.advIDOperario, "DescOperario", True))
        Me.ulbDescOperario.Location = New System.Drawing.Point(190, 88)
        Me.ulbDescOperario.Name = "ulbDescOperario"
        Me.ulbDescOperario.Size = New System.Drawing.Size(176, 23)
        Me.ulbDescOperario.TabIndex = 15
        Me.ulbDescOperario.UseMnemonic = False
        '
        'ulbDescResponsable
        '
        Me.TryDataBinding(Me.ulbDescResponsable, New System.Windows.Forms.Binding("Text", Me.advIDResponsable, "DescResponsable", True))
        Me.ulbDescResponsable.Location = New System.Drawing.Point(525, 64)
        Me.ulbDescResponsable.Name = "ulbDescResponsable"
        Me.ulbDescResponsable.Size = New System.Drawing.Size(153, 23)
        Me.ulbDescResponsable.TabIndex = 12
        Me.ulbDescResponsable.UseMnemonic = False
        '
        'ulbDescCausa
        '
        Me.TryDataBinding(Me.ulbDescCausa, New System.Windows.Forms.Binding("Text", Me.advIDCausaRechazo, "DescCausa", True))
        Me.ulbDescCausa.Location = New System.Drawing.Point(525, 88)
        Me.ulbDescCausa.Name = "ulbDescCausa"
        Me.ulbDescCausa.Size = New System.Drawing.Size(153, 23)
        Me.ulbDescCausa.TabIndex = 18
        Me.ulbDescCausa.UseMnemonic = False
        '
        'advIDCausaRechazo
        '
        Me.TryDataBinding(Me.advIDCausaRechazo, New System.Windows.Forms.Binding("Text", Me, "IDCausaRechazo", True))
        Me.advIDCausaRechazo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDCausaRechazo.DisplayField = "IDCausa"
        Me.advIDCausaRechazo.EntityName = "CausaNoCalidad"
        Me.advIDCausaRechazo.Location = New System.Drawing.Point(456, 88)
        Me.advIDCausaRechazo.Name = "advIDCausaRechazo"
        Me.advIDCausaRechazo.PrimaryDataFields = "IDCausaRechazo"
        Me.advIDCausaRechazo.SecondaryDataFields = "IDCausa"
        Me.advIDCausaRechazo.Size = New System.Drawing.Size(64, 23)
        Me.advIDCausaRechazo.TabIndex = 17
        '
        'advIDOperario
        '
        Me.TryDataBinding(Me.advIDOperario, New System.Windows.Forms.Binding("Text", Me, "IDOperario", True))
        Me.advIDOperario.DisabledBackColor = System.Drawing.Color.White
        Me.advIDOperario.DisplayField = "IDOperario"
        Me.advIDOperario.EntityName = "Operario"
        Me.advIDOperario.Location = New System.Drawing.Point(88, 88)
        Me.advIDOperario.Name = "advIDOperario"
        Me.advIDOperario.PrimaryDataFields = "IDOperario"
        Me.advIDOperario.SecondaryDataFields = "IDOperario"
        Me.advIDOperario.Size = New System.Drawing.Size(96, 23)
        Me.advIDOperario.TabIndex = 14
        '
        'advIDResponsable
        '
        Me.TryDataBinding(Me.advIDResponsable, New System.Windows.Forms.Binding("Text", Me, "IDResponsable", True))
        Me.advIDResponsable.DisabledBackColor = System.Drawing.Color.White
        Me.advIDResponsable.DisplayField = "IDResponsable"
        Me.advIDResponsable.EntityName = "Responsable"
        Me.advIDResponsable.Location = New System.Drawing.Point(456, 64)
        Me.advIDResponsable.Name = "advIDResponsable"
        Me.advIDResponsable.PrimaryDataFields = "IDResponsable"
        Me.advIDResponsable.SecondaryDataFields = "IDResponsable"
        Me.advIDResponsable.Size = New System.Drawing.Size(64, 23)
        Me.advIDResponsable.TabIndex = 11
        '
        'cmdTexto
        '
        Me.cmdTexto.Location = New System.Drawing.Point(648, 131)
        Me.cmdTexto.Name = "cmdTexto"
        Me.cmdTexto.Size = New System.Drawing.Size(30, 25)
        Me.cmdTexto.TabIndex = 21
        Me.cmdTexto.Text = "..."
        '
        'TxtDescIncidencia
        '
        Me.TryDataBinding(Me.TxtDescIncidencia, New System.Windows.Forms.Binding("Text", Me, "DescIncidencia", True))
        Me.TxtDescIncidencia.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescIncidencia.Location = New System.Drawing.Point(8, 131)
        Me.TxtDescIncidencia.Name = "TxtDescIncidencia"
        Me.TxtDescIncidencia.Size = New System.Drawing.Size(632, 21)
        Me.TxtDescIncidencia.TabIndex = 20
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(8, 19)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblArticulo.TabIndex = 0
        Me.LblArticulo.Text = "Artículo"
        Me.LblArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ULblArticulo
        '
        Me.TryDataBinding(Me.ULblArticulo, New System.Windows.Forms.Binding("Text", Me.AdvArticulo, "DescArticulo", True))
        Me.ULblArticulo.Location = New System.Drawing.Point(216, 15)
        Me.ULblArticulo.Name = "ULblArticulo"
        Me.ULblArticulo.Size = New System.Drawing.Size(464, 21)
        Me.ULblArticulo.TabIndex = 2
        Me.ULblArticulo.UseMnemonic = False
        '
        'AdvArticulo
        '
        Me.TryDataBinding(Me.AdvArticulo, New System.Windows.Forms.Binding("Text", Me, "IDArticulo", True))
        Me.AdvArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(88, 16)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.PrimaryDataFields = "IDArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(120, 23)
        Me.AdvArticulo.TabIndex = 1
        '
        'LblLote
        '
        Me.LblLote.Location = New System.Drawing.Point(8, 45)
        Me.LblLote.Name = "LblLote"
        Me.LblLote.Size = New System.Drawing.Size(31, 13)
        Me.LblLote.TabIndex = 3
        Me.LblLote.Text = "Lote"
        Me.LblLote.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvLote
        '
        Me.TryDataBinding(Me.AdvLote, New System.Windows.Forms.Binding("Text", Me, "Lote", True))
        Me.AdvLote.DisabledBackColor = System.Drawing.Color.White
        Me.AdvLote.EntityName = "ArticuloAlmacenLote"
        Me.AdvLote.Location = New System.Drawing.Point(88, 40)
        Me.AdvLote.Name = "AdvLote"
        Me.AdvLote.PrimaryDataFields = "Lote"
        Me.AdvLote.SecondaryDataFields = "Lote"
        Me.AdvLote.Size = New System.Drawing.Size(96, 23)
        Me.AdvLote.TabIndex = 4
        '
        'LblUbicacion
        '
        Me.LblUbicacion.Location = New System.Drawing.Point(376, 45)
        Me.LblUbicacion.Name = "LblUbicacion"
        Me.LblUbicacion.Size = New System.Drawing.Size(61, 13)
        Me.LblUbicacion.TabIndex = 5
        Me.LblUbicacion.Text = "Ubicación"
        Me.LblUbicacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvUbicacion
        '
        Me.TryDataBinding(Me.AdvUbicacion, New System.Windows.Forms.Binding("Text", Me, "Ubicacion", True))
        Me.AdvUbicacion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvUbicacion.EntityName = "ArticuloAlmacenLote"
        Me.AdvUbicacion.Location = New System.Drawing.Point(456, 40)
        Me.AdvUbicacion.Name = "AdvUbicacion"
        Me.AdvUbicacion.PrimaryDataFields = "IDArticulo"
        Me.AdvUbicacion.SecondaryDataFields = "IDArticulo"
        Me.AdvUbicacion.Size = New System.Drawing.Size(120, 23)
        Me.AdvUbicacion.TabIndex = 6
        '
        'LblLocalizacion
        '
        Me.LblLocalizacion.Location = New System.Drawing.Point(8, 69)
        Me.LblLocalizacion.Name = "LblLocalizacion"
        Me.LblLocalizacion.Size = New System.Drawing.Size(75, 13)
        Me.LblLocalizacion.TabIndex = 7
        Me.LblLocalizacion.Text = "Localización"
        Me.LblLocalizacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ULblLocalizacion
        '
        Me.TryDataBinding(Me.ULblLocalizacion, New System.Windows.Forms.Binding("Text", Me.AdvLocalizacion, "DescLocalizacion", True))
        Me.ULblLocalizacion.Location = New System.Drawing.Point(190, 66)
        Me.ULblLocalizacion.Name = "ULblLocalizacion"
        Me.ULblLocalizacion.Size = New System.Drawing.Size(176, 21)
        Me.ULblLocalizacion.TabIndex = 9
        Me.ULblLocalizacion.UseMnemonic = False
        '
        'AdvLocalizacion
        '
        Me.TryDataBinding(Me.AdvLocalizacion, New System.Windows.Forms.Binding("Text", Me, "IDLocalizacion", True))
        Me.AdvLocalizacion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvLocalizacion.EntityName = "Localizacion"
        Me.AdvLocalizacion.Location = New System.Drawing.Point(88, 64)
        Me.AdvLocalizacion.Name = "AdvLocalizacion"
        Me.AdvLocalizacion.PrimaryDataFields = "IDLocalizacion"
        Me.AdvLocalizacion.SecondaryDataFields = "IDLocalizacion"
        Me.AdvLocalizacion.Size = New System.Drawing.Size(96, 23)
        Me.AdvLocalizacion.TabIndex = 8
        '
        'LblDescIncidencia
        '
        Me.LblDescIncidencia.Location = New System.Drawing.Point(8, 115)
        Me.LblDescIncidencia.Name = "LblDescIncidencia"
        Me.LblDescIncidencia.Size = New System.Drawing.Size(131, 13)
        Me.LblDescIncidencia.TabIndex = 19
        Me.LblDescIncidencia.Text = "Descripción Problema"
        Me.LblDescIncidencia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblIDResponsable
        '
        Me.lblIDResponsable.Location = New System.Drawing.Point(376, 69)
        Me.lblIDResponsable.Name = "lblIDResponsable"
        Me.lblIDResponsable.Size = New System.Drawing.Size(79, 13)
        Me.lblIDResponsable.TabIndex = 10
        Me.lblIDResponsable.Text = "Responsable"
        '
        'lblIDOperario
        '
        Me.lblIDOperario.Location = New System.Drawing.Point(8, 93)
        Me.lblIDOperario.Name = "lblIDOperario"
        Me.lblIDOperario.Size = New System.Drawing.Size(57, 13)
        Me.lblIDOperario.TabIndex = 13
        Me.lblIDOperario.Text = "Operario"
        '
        'lblIDCausaRechazo
        '
        Me.lblIDCausaRechazo.Location = New System.Drawing.Point(376, 93)
        Me.lblIDCausaRechazo.Name = "lblIDCausaRechazo"
        Me.lblIDCausaRechazo.Size = New System.Drawing.Size(43, 13)
        Me.lblIDCausaRechazo.TabIndex = 16
        Me.lblIDCausaRechazo.Text = "Causa"
        '
        'advNSerie
        '
        Me.TryDataBinding(Me.advNSerie, New System.Windows.Forms.Binding("Text", Me, "Lote", True))
        Me.advNSerie.DisabledBackColor = System.Drawing.Color.White
        Me.advNSerie.EntityName = "ArticuloNSerie"
        Me.advNSerie.Location = New System.Drawing.Point(88, 40)
        Me.advNSerie.Name = "advNSerie"
        Me.advNSerie.PrimaryDataFields = "Lote"
        Me.advNSerie.SecondaryDataFields = "NSerie"
        Me.advNSerie.Size = New System.Drawing.Size(96, 23)
        Me.advNSerie.TabIndex = 33
        '
        'TabPagepicCalidad
        '
        Me.TabPagepicCalidad.Controls.Add(Me.FrmCalidad2)
        Me.TabPagepicCalidad.Controls.Add(Me.FrmCalidad1)
        Me.TabPagepicCalidad.Key = "decisionCalidad"
        Me.TabPagepicCalidad.Location = New System.Drawing.Point(1, 21)
        Me.TabPagepicCalidad.Name = "TabPagepicCalidad"
        Me.TabPagepicCalidad.Size = New System.Drawing.Size(686, 444)
        Me.TabPagepicCalidad.TabStop = True
        Me.TabPagepicCalidad.Text = "Decisión Calidad"
        '
        'FrmCalidad2
        '
        Me.FrmCalidad2.Controls.Add(Me.fwiNAccion)
        Me.FrmCalidad2.Controls.Add(Me.ChkIncluirDocumentacion)
        Me.FrmCalidad2.Controls.Add(Me.LblDemeritoReactividad)
        Me.FrmCalidad2.Controls.Add(Me.CmbDemeritoReactividad)
        Me.FrmCalidad2.Controls.Add(Me.LblFechaEntregaDocumentacion)
        Me.FrmCalidad2.Controls.Add(Me.ClbFechaEntregaDocumentacion)
        Me.FrmCalidad2.Controls.Add(Me.LblFechaRealDocumentacion)
        Me.FrmCalidad2.Controls.Add(Me.ClbFechaRealDocumentacion)
        Me.FrmCalidad2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmCalidad2.Location = New System.Drawing.Point(0, 71)
        Me.FrmCalidad2.Name = "FrmCalidad2"
        Me.FrmCalidad2.Size = New System.Drawing.Size(686, 373)
        Me.FrmCalidad2.TabIndex = 27
        Me.FrmCalidad2.TabStop = False
        Me.FrmCalidad2.Text = "Datos Documentación"
        '
        'fwiNAccion
        '
        Me.TryDataBinding(Me.fwiNAccion, New System.Windows.Forms.Binding("Text", Me, "IDAccionCorrectora", True))
        Me.fwiNAccion.DisabledBackColor = System.Drawing.Color.White
        Me.fwiNAccion.Location = New System.Drawing.Point(264, 224)
        Me.fwiNAccion.Name = "fwiNAccion"
        Me.fwiNAccion.Size = New System.Drawing.Size(121, 23)
        Me.fwiNAccion.TabIndex = 66
        Me.fwiNAccion.Visible = False
        '
        'ChkIncluirDocumentacion
        '
        Me.ChkIncluirDocumentacion.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.ChkIncluirDocumentacion, New System.Windows.Forms.Binding("BindableValue", Me, "IncluirDocumentacion", True))
        Me.ChkIncluirDocumentacion.Location = New System.Drawing.Point(8, 24)
        Me.ChkIncluirDocumentacion.Name = "ChkIncluirDocumentacion"
        Me.ChkIncluirDocumentacion.Size = New System.Drawing.Size(224, 21)
        Me.ChkIncluirDocumentacion.TabIndex = 21
        Me.ChkIncluirDocumentacion.Text = "Incluir Documentación Adicional"
        '
        'LblDemeritoReactividad
        '
        Me.LblDemeritoReactividad.Location = New System.Drawing.Point(432, 24)
        Me.LblDemeritoReactividad.Name = "LblDemeritoReactividad"
        Me.LblDemeritoReactividad.Size = New System.Drawing.Size(136, 13)
        Me.LblDemeritoReactividad.TabIndex = 29
        Me.LblDemeritoReactividad.Text = "Deméritos Reactividad"
        Me.LblDemeritoReactividad.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbDemeritoReactividad
        '
        Me.TryDataBinding(Me.CmbDemeritoReactividad, New System.Windows.Forms.Binding("Value", Me, "IDDemeritoReactividad", True))
        CmbDemeritoReactividad_DesignTimeLayout.LayoutString = resources.GetString("CmbDemeritoReactividad_DesignTimeLayout.LayoutString")
        Me.CmbDemeritoReactividad.DesignTimeLayout = CmbDemeritoReactividad_DesignTimeLayout
        Me.CmbDemeritoReactividad.DisabledBackColor = System.Drawing.Color.White
        Me.CmbDemeritoReactividad.DisplayMember = "IDDemerito"
        Me.CmbDemeritoReactividad.Location = New System.Drawing.Point(576, 24)
        Me.CmbDemeritoReactividad.Name = "CmbDemeritoReactividad"
        Me.CmbDemeritoReactividad.SelectedIndex = -1
        Me.CmbDemeritoReactividad.SelectedItem = Nothing
        Me.CmbDemeritoReactividad.Size = New System.Drawing.Size(104, 21)
        Me.CmbDemeritoReactividad.TabIndex = 22
        '
        'LblFechaEntregaDocumentacion
        '
        Me.LblFechaEntregaDocumentacion.Location = New System.Drawing.Point(8, 80)
        Me.LblFechaEntregaDocumentacion.Name = "LblFechaEntregaDocumentacion"
        Me.LblFechaEntregaDocumentacion.Size = New System.Drawing.Size(180, 13)
        Me.LblFechaEntregaDocumentacion.TabIndex = 30
        Me.LblFechaEntregaDocumentacion.Text = "Fecha Entrega Documentación"
        '
        'ClbFechaEntregaDocumentacion
        '
        Me.TryDataBinding(Me.ClbFechaEntregaDocumentacion, New System.Windows.Forms.Binding("BindableValue", Me, "FechaEntregaDocumentacion", True))
        Me.ClbFechaEntregaDocumentacion.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaEntregaDocumentacion.Location = New System.Drawing.Point(216, 80)
        Me.ClbFechaEntregaDocumentacion.Name = "ClbFechaEntregaDocumentacion"
        Me.ClbFechaEntregaDocumentacion.Size = New System.Drawing.Size(104, 21)
        Me.ClbFechaEntregaDocumentacion.TabIndex = 23
        '
        'LblFechaRealDocumentacion
        '
        Me.LblFechaRealDocumentacion.Location = New System.Drawing.Point(8, 136)
        Me.LblFechaRealDocumentacion.Name = "LblFechaRealDocumentacion"
        Me.LblFechaRealDocumentacion.Size = New System.Drawing.Size(117, 13)
        Me.LblFechaRealDocumentacion.TabIndex = 31
        Me.LblFechaRealDocumentacion.Text = "Fecha Entrega Real"
        '
        'ClbFechaRealDocumentacion
        '
        Me.TryDataBinding(Me.ClbFechaRealDocumentacion, New System.Windows.Forms.Binding("BindableValue", Me, "FechaRealDocumentacion", True))
        Me.ClbFechaRealDocumentacion.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaRealDocumentacion.Location = New System.Drawing.Point(216, 136)
        Me.ClbFechaRealDocumentacion.Name = "ClbFechaRealDocumentacion"
        Me.ClbFechaRealDocumentacion.Size = New System.Drawing.Size(104, 21)
        Me.ClbFechaRealDocumentacion.TabIndex = 24
        '
        'FrmCalidad1
        '
        Me.FrmCalidad1.Controls.Add(Me.LblTipoIncidencia)
        Me.FrmCalidad1.Controls.Add(Me.CmbTipoIncidencia)
        Me.FrmCalidad1.Controls.Add(Me.LblDecisionCalidad)
        Me.FrmCalidad1.Controls.Add(Me.ULblDecisionCalidad)
        Me.FrmCalidad1.Controls.Add(Me.AdvDecisionCalidad)
        Me.FrmCalidad1.Controls.Add(Me.LblDemerito)
        Me.FrmCalidad1.Controls.Add(Me.CmbDemerito)
        Me.FrmCalidad1.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmCalidad1.Location = New System.Drawing.Point(0, 0)
        Me.FrmCalidad1.Name = "FrmCalidad1"
        Me.FrmCalidad1.Size = New System.Drawing.Size(686, 71)
        Me.FrmCalidad1.TabIndex = 23
        Me.FrmCalidad1.TabStop = False
        Me.FrmCalidad1.Text = "Datos Decisión"
        '
        'LblTipoIncidencia
        '
        Me.LblTipoIncidencia.Location = New System.Drawing.Point(8, 40)
        Me.LblTipoIncidencia.Name = "LblTipoIncidencia"
        Me.LblTipoIncidencia.Size = New System.Drawing.Size(31, 13)
        Me.LblTipoIncidencia.TabIndex = 0
        Me.LblTipoIncidencia.Text = "Tipo"
        Me.LblTipoIncidencia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbTipoIncidencia
        '
        Me.TryDataBinding(Me.CmbTipoIncidencia, New System.Windows.Forms.Binding("Value", Me, "TipoIncidencia", True))
        CmbTipoIncidencia_DesignTimeLayout.LayoutString = resources.GetString("CmbTipoIncidencia_DesignTimeLayout.LayoutString")
        Me.CmbTipoIncidencia.DesignTimeLayout = CmbTipoIncidencia_DesignTimeLayout
        Me.CmbTipoIncidencia.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTipoIncidencia.Location = New System.Drawing.Point(120, 41)
        Me.CmbTipoIncidencia.Name = "CmbTipoIncidencia"
        Me.CmbTipoIncidencia.SelectedIndex = -1
        Me.CmbTipoIncidencia.SelectedItem = Nothing
        Me.CmbTipoIncidencia.Size = New System.Drawing.Size(80, 21)
        Me.CmbTipoIncidencia.TabIndex = 19
        '
        'LblDecisionCalidad
        '
        Me.LblDecisionCalidad.Location = New System.Drawing.Point(8, 16)
        Me.LblDecisionCalidad.Name = "LblDecisionCalidad"
        Me.LblDecisionCalidad.Size = New System.Drawing.Size(102, 13)
        Me.LblDecisionCalidad.TabIndex = 26
        Me.LblDecisionCalidad.Text = "Decisión Calidad"
        Me.LblDecisionCalidad.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ULblDecisionCalidad
        '
        Me.TryDataBinding(Me.ULblDecisionCalidad, New System.Windows.Forms.Binding("Text", Me.AdvDecisionCalidad, "DescDecision", True))
        Me.ULblDecisionCalidad.Location = New System.Drawing.Point(208, 13)
        Me.ULblDecisionCalidad.Name = "ULblDecisionCalidad"
        Me.ULblDecisionCalidad.Size = New System.Drawing.Size(432, 21)
        Me.ULblDecisionCalidad.TabIndex = 27
        Me.ULblDecisionCalidad.UseMnemonic = False
        '
        'AdvDecisionCalidad
        '
        Me.TryDataBinding(Me.AdvDecisionCalidad, New System.Windows.Forms.Binding("Text", Me, "IDDecision", True))
        Me.AdvDecisionCalidad.DisabledBackColor = System.Drawing.Color.White
        Me.AdvDecisionCalidad.EntityName = "DecisionCalidad"
        Me.AdvDecisionCalidad.Location = New System.Drawing.Point(120, 13)
        Me.AdvDecisionCalidad.Name = "AdvDecisionCalidad"
        Me.AdvDecisionCalidad.PrimaryDataFields = "IDDecision"
        Me.AdvDecisionCalidad.SecondaryDataFields = "IDDecision"
        Me.AdvDecisionCalidad.Size = New System.Drawing.Size(80, 23)
        Me.AdvDecisionCalidad.TabIndex = 18
        '
        'LblDemerito
        '
        Me.LblDemerito.Location = New System.Drawing.Point(472, 41)
        Me.LblDemerito.Name = "LblDemerito"
        Me.LblDemerito.Size = New System.Drawing.Size(66, 13)
        Me.LblDemerito.TabIndex = 28
        Me.LblDemerito.Text = "Deméritos"
        Me.LblDemerito.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbDemerito
        '
        Me.TryDataBinding(Me.CmbDemerito, New System.Windows.Forms.Binding("Value", Me, "IDDemerito", True))
        CmbDemerito_DesignTimeLayout.LayoutString = resources.GetString("CmbDemerito_DesignTimeLayout.LayoutString")
        Me.CmbDemerito.DesignTimeLayout = CmbDemerito_DesignTimeLayout
        Me.CmbDemerito.DisabledBackColor = System.Drawing.Color.White
        Me.CmbDemerito.DisplayMember = "IDDemerito"
        Me.CmbDemerito.Location = New System.Drawing.Point(544, 41)
        Me.CmbDemerito.Name = "CmbDemerito"
        Me.CmbDemerito.SelectedIndex = -1
        Me.CmbDemerito.SelectedItem = Nothing
        Me.CmbDemerito.Size = New System.Drawing.Size(96, 21)
        Me.CmbDemerito.TabIndex = 20
        '
        'TabPagepicCompra
        '
        Me.TabPagepicCompra.Controls.Add(Me.FrmCompras1)
        Me.TabPagepicCompra.Key = "decisionCompra"
        Me.TabPagepicCompra.Location = New System.Drawing.Point(1, 21)
        Me.TabPagepicCompra.Name = "TabPagepicCompra"
        Me.TabPagepicCompra.Size = New System.Drawing.Size(686, 444)
        Me.TabPagepicCompra.TabStop = True
        Me.TabPagepicCompra.Text = "Decisión Compra"
        '
        'FrmCompras1
        '
        Me.FrmCompras1.Controls.Add(Me.Frame1)
        Me.FrmCompras1.Controls.Add(Me.FrmComentarios)
        Me.FrmCompras1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmCompras1.Location = New System.Drawing.Point(0, 0)
        Me.FrmCompras1.Name = "FrmCompras1"
        Me.FrmCompras1.Size = New System.Drawing.Size(686, 444)
        Me.FrmCompras1.TabIndex = 32
        Me.FrmCompras1.TabStop = False
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.AdvFormaEnvio)
        Me.Frame1.Controls.Add(Me.LblFechaAvisoProveedor)
        Me.Frame1.Controls.Add(Me.ClbFechaAvisoProveedor)
        Me.Frame1.Controls.Add(Me.LblFechaRecogida)
        Me.Frame1.Controls.Add(Me.ClbFechaReposicion)
        Me.Frame1.Controls.Add(Me.ClbFechaRecogida)
        Me.Frame1.Controls.Add(Me.LblFechaReposicion)
        Me.Frame1.Controls.Add(Me.LblFormaEnvio)
        Me.Frame1.Controls.Add(Me.LblFechaReal)
        Me.Frame1.Controls.Add(Me.ULblFormaEnvio)
        Me.Frame1.Controls.Add(Me.ClbFechaReal)
        Me.Frame1.Controls.Add(Me.lblfwiQReponer)
        Me.Frame1.Controls.Add(Me.fwiQReponer)
        Me.Frame1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame1.Location = New System.Drawing.Point(3, 117)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(680, 324)
        Me.Frame1.TabIndex = 82
        Me.Frame1.TabStop = False
        '
        'AdvFormaEnvio
        '
        Me.TryDataBinding(Me.AdvFormaEnvio, New System.Windows.Forms.Binding("Text", Me, "IDFormaEnvio", True))
        Me.AdvFormaEnvio.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFormaEnvio.EntityName = "FormaEnvio"
        Me.AdvFormaEnvio.Location = New System.Drawing.Point(144, 48)
        Me.AdvFormaEnvio.Name = "AdvFormaEnvio"
        Me.AdvFormaEnvio.PrimaryDataFields = "IDFormaEnvio"
        Me.AdvFormaEnvio.SecondaryDataFields = "IDFormaEnvio"
        Me.AdvFormaEnvio.Size = New System.Drawing.Size(98, 23)
        Me.AdvFormaEnvio.TabIndex = 26
        '
        'LblFechaAvisoProveedor
        '
        Me.LblFechaAvisoProveedor.Location = New System.Drawing.Point(192, 112)
        Me.LblFechaAvisoProveedor.Name = "LblFechaAvisoProveedor"
        Me.LblFechaAvisoProveedor.Size = New System.Drawing.Size(149, 13)
        Me.LblFechaAvisoProveedor.TabIndex = 75
        Me.LblFechaAvisoProveedor.Text = "Fecha Aviso a Proveedor"
        Me.LblFechaAvisoProveedor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaAvisoProveedor
        '
        Me.TryDataBinding(Me.ClbFechaAvisoProveedor, New System.Windows.Forms.Binding("BindableValue", Me, "FechaAvisoProveedor", True))
        Me.ClbFechaAvisoProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaAvisoProveedor.Location = New System.Drawing.Point(352, 112)
        Me.ClbFechaAvisoProveedor.Name = "ClbFechaAvisoProveedor"
        Me.ClbFechaAvisoProveedor.Size = New System.Drawing.Size(104, 21)
        Me.ClbFechaAvisoProveedor.TabIndex = 27
        '
        'LblFechaRecogida
        '
        Me.LblFechaRecogida.Location = New System.Drawing.Point(192, 144)
        Me.LblFechaRecogida.Name = "LblFechaRecogida"
        Me.LblFechaRecogida.Size = New System.Drawing.Size(96, 13)
        Me.LblFechaRecogida.TabIndex = 76
        Me.LblFechaRecogida.Text = "Fecha Recogida"
        Me.LblFechaRecogida.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaReposicion
        '
        Me.TryDataBinding(Me.ClbFechaReposicion, New System.Windows.Forms.Binding("BindableValue", Me, "FechaReposicion", True))
        Me.ClbFechaReposicion.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaReposicion.Location = New System.Drawing.Point(352, 176)
        Me.ClbFechaReposicion.Name = "ClbFechaReposicion"
        Me.ClbFechaReposicion.Size = New System.Drawing.Size(104, 21)
        Me.ClbFechaReposicion.TabIndex = 29
        '
        'ClbFechaRecogida
        '
        Me.TryDataBinding(Me.ClbFechaRecogida, New System.Windows.Forms.Binding("BindableValue", Me, "FechaRecogida", True))
        Me.ClbFechaRecogida.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaRecogida.Location = New System.Drawing.Point(352, 144)
        Me.ClbFechaRecogida.Name = "ClbFechaRecogida"
        Me.ClbFechaRecogida.Size = New System.Drawing.Size(104, 21)
        Me.ClbFechaRecogida.TabIndex = 28
        '
        'LblFechaReposicion
        '
        Me.LblFechaReposicion.Location = New System.Drawing.Point(192, 176)
        Me.LblFechaReposicion.Name = "LblFechaReposicion"
        Me.LblFechaReposicion.Size = New System.Drawing.Size(105, 13)
        Me.LblFechaReposicion.TabIndex = 77
        Me.LblFechaReposicion.Text = "Fecha Reposición"
        Me.LblFechaReposicion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFormaEnvio
        '
        Me.LblFormaEnvio.Location = New System.Drawing.Point(16, 48)
        Me.LblFormaEnvio.Name = "LblFormaEnvio"
        Me.LblFormaEnvio.Size = New System.Drawing.Size(123, 13)
        Me.LblFormaEnvio.TabIndex = 0
        Me.LblFormaEnvio.Text = "Medio de Transporte"
        Me.LblFormaEnvio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFechaReal
        '
        Me.LblFechaReal.Location = New System.Drawing.Point(192, 208)
        Me.LblFechaReal.Name = "LblFechaReal"
        Me.LblFechaReal.Size = New System.Drawing.Size(69, 13)
        Me.LblFechaReal.TabIndex = 78
        Me.LblFechaReal.Text = "Fecha Real"
        Me.LblFechaReal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ULblFormaEnvio
        '
        Me.TryDataBinding(Me.ULblFormaEnvio, New System.Windows.Forms.Binding("Text", Me.AdvFormaEnvio, "DescFormaEnvio", True))
        Me.ULblFormaEnvio.Location = New System.Drawing.Point(248, 48)
        Me.ULblFormaEnvio.Name = "ULblFormaEnvio"
        Me.ULblFormaEnvio.Size = New System.Drawing.Size(336, 21)
        Me.ULblFormaEnvio.TabIndex = 1
        Me.ULblFormaEnvio.UseMnemonic = False
        '
        'ClbFechaReal
        '
        Me.TryDataBinding(Me.ClbFechaReal, New System.Windows.Forms.Binding("BindableValue", Me, "FechaReal", True))
        Me.ClbFechaReal.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaReal.Location = New System.Drawing.Point(352, 208)
        Me.ClbFechaReal.Name = "ClbFechaReal"
        Me.ClbFechaReal.Size = New System.Drawing.Size(104, 21)
        Me.ClbFechaReal.TabIndex = 30
        '
        'lblfwiQReponer
        '
        Me.lblfwiQReponer.Location = New System.Drawing.Point(16, 24)
        Me.lblfwiQReponer.Name = "lblfwiQReponer"
        Me.lblfwiQReponer.Size = New System.Drawing.Size(106, 13)
        Me.lblfwiQReponer.TabIndex = 80
        Me.lblfwiQReponer.Text = "Piezas a Reponer"
        '
        'fwiQReponer
        '
        Me.TryDataBinding(Me.fwiQReponer, New System.Windows.Forms.Binding("Value", Me, "QReponer", True))
        Me.fwiQReponer.DisabledBackColor = System.Drawing.Color.White
        Me.fwiQReponer.Location = New System.Drawing.Point(144, 24)
        Me.fwiQReponer.Name = "fwiQReponer"
        Me.fwiQReponer.Size = New System.Drawing.Size(98, 21)
        Me.fwiQReponer.TabIndex = 34
        '
        'FrmComentarios
        '
        Me.FrmComentarios.Controls.Add(Me.TxtDecisionCompras)
        Me.FrmComentarios.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmComentarios.Location = New System.Drawing.Point(3, 17)
        Me.FrmComentarios.Name = "FrmComentarios"
        Me.FrmComentarios.Size = New System.Drawing.Size(680, 100)
        Me.FrmComentarios.TabIndex = 81
        Me.FrmComentarios.TabStop = False
        Me.FrmComentarios.Text = "Comentarios"
        '
        'TxtDecisionCompras
        '
        Me.TryDataBinding(Me.TxtDecisionCompras, New System.Windows.Forms.Binding("Text", Me, "DecisionCompras", True))
        Me.TxtDecisionCompras.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDecisionCompras.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtDecisionCompras.Location = New System.Drawing.Point(3, 17)
        Me.TxtDecisionCompras.Multiline = True
        Me.TxtDecisionCompras.Name = "TxtDecisionCompras"
        Me.TxtDecisionCompras.Size = New System.Drawing.Size(674, 80)
        Me.TxtDecisionCompras.TabIndex = 25
        '
        'TabPagepicGasto
        '
        Me.TabPagepicGasto.Controls.Add(Me.FrmGasto2)
        Me.TabPagepicGasto.Controls.Add(Me.FrmGasto1)
        Me.TabPagepicGasto.Key = "Gastos"
        Me.TabPagepicGasto.Location = New System.Drawing.Point(1, 21)
        Me.TabPagepicGasto.Name = "TabPagepicGasto"
        Me.TabPagepicGasto.Size = New System.Drawing.Size(686, 444)
        Me.TabPagepicGasto.TabStop = True
        Me.TabPagepicGasto.Text = "Gastos"
        '
        'FrmGasto2
        '
        Me.FrmGasto2.Controls.Add(Me.LblFechaCierreEconomico)
        Me.FrmGasto2.Controls.Add(Me.fwiFechaCierreEconomico)
        Me.FrmGasto2.Controls.Add(Me.lblfwiTextoRecuperacion)
        Me.FrmGasto2.Controls.Add(Me.fwiTextoRecuperacion)
        Me.FrmGasto2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmGasto2.Location = New System.Drawing.Point(0, 238)
        Me.FrmGasto2.Name = "FrmGasto2"
        Me.FrmGasto2.Size = New System.Drawing.Size(686, 206)
        Me.FrmGasto2.TabIndex = 51
        Me.FrmGasto2.TabStop = False
        Me.FrmGasto2.Text = "Datos Cierre / Recuperación"
        '
        'LblFechaCierreEconomico
        '
        Me.LblFechaCierreEconomico.Location = New System.Drawing.Point(11, 23)
        Me.LblFechaCierreEconomico.Name = "LblFechaCierreEconomico"
        Me.LblFechaCierreEconomico.Size = New System.Drawing.Size(145, 13)
        Me.LblFechaCierreEconomico.TabIndex = 0
        Me.LblFechaCierreEconomico.Text = "Fecha Cierre Económico"
        '
        'fwiFechaCierreEconomico
        '
        Me.TryDataBinding(Me.fwiFechaCierreEconomico, New System.Windows.Forms.Binding("BindableValue", Me, "FechaCierreEconomico", True))
        Me.fwiFechaCierreEconomico.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaCierreEconomico.Location = New System.Drawing.Point(168, 23)
        Me.fwiFechaCierreEconomico.Name = "fwiFechaCierreEconomico"
        Me.fwiFechaCierreEconomico.Size = New System.Drawing.Size(104, 21)
        Me.fwiFechaCierreEconomico.TabIndex = 44
        '
        'lblfwiTextoRecuperacion
        '
        Me.lblfwiTextoRecuperacion.Location = New System.Drawing.Point(11, 64)
        Me.lblfwiTextoRecuperacion.Name = "lblfwiTextoRecuperacion"
        Me.lblfwiTextoRecuperacion.Size = New System.Drawing.Size(161, 13)
        Me.lblfwiTextoRecuperacion.TabIndex = 74
        Me.lblfwiTextoRecuperacion.Text = "Comentarios Recuperación"
        '
        'fwiTextoRecuperacion
        '
        Me.TryDataBinding(Me.fwiTextoRecuperacion, New System.Windows.Forms.Binding("Text", Me, "TextoRecuperacion", True))
        Me.fwiTextoRecuperacion.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTextoRecuperacion.Location = New System.Drawing.Point(11, 96)
        Me.fwiTextoRecuperacion.Multiline = True
        Me.fwiTextoRecuperacion.Name = "fwiTextoRecuperacion"
        Me.fwiTextoRecuperacion.Size = New System.Drawing.Size(651, 74)
        Me.fwiTextoRecuperacion.TabIndex = 45
        '
        'FrmGasto1
        '
        Me.FrmGasto1.Controls.Add(Me.lblSimMoneda)
        Me.FrmGasto1.Controls.Add(Me.LblQPieza)
        Me.FrmGasto1.Controls.Add(Me.NtbQPieza)
        Me.FrmGasto1.Controls.Add(Me.LblPrecioPieza)
        Me.FrmGasto1.Controls.Add(Me.NtbPrecioPieza)
        Me.FrmGasto1.Controls.Add(Me.LblQTiempoSeleccion)
        Me.FrmGasto1.Controls.Add(Me.NtbQTiempoSeleccion)
        Me.FrmGasto1.Controls.Add(Me.LblQTiempoRecuperacion)
        Me.FrmGasto1.Controls.Add(Me.NtbQTiempoRecuperacion)
        Me.FrmGasto1.Controls.Add(Me.NtbOtrosCostes)
        Me.FrmGasto1.Controls.Add(Me.LblPrecioRecuperacion)
        Me.FrmGasto1.Controls.Add(Me.NtbPrecioRecuperacion)
        Me.FrmGasto1.Controls.Add(Me.LblPrecioSeleccion)
        Me.FrmGasto1.Controls.Add(Me.NtbPrecioSeleccion)
        Me.FrmGasto1.Controls.Add(Me.NtbTotalGasto)
        Me.FrmGasto1.Controls.Add(Me.Label2)
        Me.FrmGasto1.Controls.Add(Me.Label3)
        Me.FrmGasto1.Controls.Add(Me.NtbCosteTransporte)
        Me.FrmGasto1.Controls.Add(Me.LblOtrosCostes)
        Me.FrmGasto1.Controls.Add(Me.LblCosteTransporte)
        Me.FrmGasto1.Controls.Add(Me.LblTotalGasto)
        Me.FrmGasto1.Controls.Add(Me.NtbTotalPieza)
        Me.FrmGasto1.Controls.Add(Me.NtbTotalSeleccion)
        Me.FrmGasto1.Controls.Add(Me.NtbTotalRecuperacion)
        Me.FrmGasto1.Controls.Add(Me.Line1)
        Me.FrmGasto1.Controls.Add(Me.Line2)
        Me.FrmGasto1.Controls.Add(Me.Line4)
        Me.FrmGasto1.Controls.Add(Me.Line5)
        Me.FrmGasto1.Controls.Add(Me.Line6)
        Me.FrmGasto1.Controls.Add(Me.Line3)
        Me.FrmGasto1.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmGasto1.Location = New System.Drawing.Point(0, 0)
        Me.FrmGasto1.Name = "FrmGasto1"
        Me.FrmGasto1.Size = New System.Drawing.Size(686, 238)
        Me.FrmGasto1.TabIndex = 38
        Me.FrmGasto1.TabStop = False
        Me.FrmGasto1.Text = "Datos Gastos"
        '
        'lblSimMoneda
        '
        Me.lblSimMoneda.Location = New System.Drawing.Point(648, 192)
        Me.lblSimMoneda.Name = "lblSimMoneda"
        Me.lblSimMoneda.Size = New System.Drawing.Size(24, 21)
        Me.lblSimMoneda.TabIndex = 43
        Me.lblSimMoneda.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblQPieza
        '
        Me.LblQPieza.Location = New System.Drawing.Point(8, 32)
        Me.LblQPieza.Name = "LblQPieza"
        Me.LblQPieza.Size = New System.Drawing.Size(175, 13)
        Me.LblQPieza.TabIndex = 0
        Me.LblQPieza.Text = "Seleccionadas / Recuperadas"
        '
        'NtbQPieza
        '
        Me.TryDataBinding(Me.NtbQPieza, New System.Windows.Forms.Binding("Value", Me, "QPieza", True))
        Me.NtbQPieza.DisabledBackColor = System.Drawing.Color.White
        Me.NtbQPieza.Location = New System.Drawing.Point(24, 56)
        Me.NtbQPieza.Name = "NtbQPieza"
        Me.NtbQPieza.Size = New System.Drawing.Size(80, 21)
        Me.NtbQPieza.TabIndex = 31
        '
        'LblPrecioPieza
        '
        Me.LblPrecioPieza.Location = New System.Drawing.Point(233, 40)
        Me.LblPrecioPieza.Name = "LblPrecioPieza"
        Me.LblPrecioPieza.Size = New System.Drawing.Size(76, 13)
        Me.LblPrecioPieza.TabIndex = 40
        Me.LblPrecioPieza.Text = "Precio Pieza"
        '
        'NtbPrecioPieza
        '
        Me.TryDataBinding(Me.NtbPrecioPieza, New System.Windows.Forms.Binding("Value", Me, "PrecioPieza", True))
        Me.NtbPrecioPieza.DisabledBackColor = System.Drawing.Color.White
        Me.NtbPrecioPieza.Location = New System.Drawing.Point(316, 40)
        Me.NtbPrecioPieza.Name = "NtbPrecioPieza"
        Me.NtbPrecioPieza.Size = New System.Drawing.Size(80, 21)
        Me.NtbPrecioPieza.TabIndex = 34
        '
        'LblQTiempoSeleccion
        '
        Me.LblQTiempoSeleccion.Location = New System.Drawing.Point(8, 160)
        Me.LblQTiempoSeleccion.Name = "LblQTiempoSeleccion"
        Me.LblQTiempoSeleccion.Size = New System.Drawing.Size(98, 13)
        Me.LblQTiempoSeleccion.TabIndex = 41
        Me.LblQTiempoSeleccion.Text = "Horas Selección"
        '
        'NtbQTiempoSeleccion
        '
        Me.TryDataBinding(Me.NtbQTiempoSeleccion, New System.Windows.Forms.Binding("Value", Me, "QTiempoSeleccion", True))
        Me.NtbQTiempoSeleccion.DisabledBackColor = System.Drawing.Color.White
        Me.NtbQTiempoSeleccion.Location = New System.Drawing.Point(24, 184)
        Me.NtbQTiempoSeleccion.Name = "NtbQTiempoSeleccion"
        Me.NtbQTiempoSeleccion.Size = New System.Drawing.Size(80, 21)
        Me.NtbQTiempoSeleccion.TabIndex = 33
        '
        'LblQTiempoRecuperacion
        '
        Me.LblQTiempoRecuperacion.Location = New System.Drawing.Point(8, 96)
        Me.LblQTiempoRecuperacion.Name = "LblQTiempoRecuperacion"
        Me.LblQTiempoRecuperacion.Size = New System.Drawing.Size(121, 13)
        Me.LblQTiempoRecuperacion.TabIndex = 46
        Me.LblQTiempoRecuperacion.Text = "Horas Recuperación"
        '
        'NtbQTiempoRecuperacion
        '
        Me.TryDataBinding(Me.NtbQTiempoRecuperacion, New System.Windows.Forms.Binding("Value", Me, "QTiempoRecuperacion", True))
        Me.NtbQTiempoRecuperacion.DisabledBackColor = System.Drawing.Color.White
        Me.NtbQTiempoRecuperacion.Location = New System.Drawing.Point(24, 120)
        Me.NtbQTiempoRecuperacion.Name = "NtbQTiempoRecuperacion"
        Me.NtbQTiempoRecuperacion.Size = New System.Drawing.Size(80, 21)
        Me.NtbQTiempoRecuperacion.TabIndex = 32
        '
        'NtbOtrosCostes
        '
        Me.TryDataBinding(Me.NtbOtrosCostes, New System.Windows.Forms.Binding("Value", Me, "OtrosCostes", True))
        Me.NtbOtrosCostes.DisabledBackColor = System.Drawing.Color.White
        Me.NtbOtrosCostes.Location = New System.Drawing.Point(532, 151)
        Me.NtbOtrosCostes.Name = "NtbOtrosCostes"
        Me.NtbOtrosCostes.Size = New System.Drawing.Size(100, 21)
        Me.NtbOtrosCostes.TabIndex = 41
        '
        'LblPrecioRecuperacion
        '
        Me.LblPrecioRecuperacion.Location = New System.Drawing.Point(186, 71)
        Me.LblPrecioRecuperacion.Name = "LblPrecioRecuperacion"
        Me.LblPrecioRecuperacion.Size = New System.Drawing.Size(123, 13)
        Me.LblPrecioRecuperacion.TabIndex = 50
        Me.LblPrecioRecuperacion.Text = "Precio Recuperación"
        '
        'NtbPrecioRecuperacion
        '
        Me.TryDataBinding(Me.NtbPrecioRecuperacion, New System.Windows.Forms.Binding("Value", Me, "PrecioRecuperacion", True))
        Me.NtbPrecioRecuperacion.DisabledBackColor = System.Drawing.Color.White
        Me.NtbPrecioRecuperacion.Location = New System.Drawing.Point(316, 71)
        Me.NtbPrecioRecuperacion.Name = "NtbPrecioRecuperacion"
        Me.NtbPrecioRecuperacion.Size = New System.Drawing.Size(80, 21)
        Me.NtbPrecioRecuperacion.TabIndex = 36
        '
        'LblPrecioSeleccion
        '
        Me.LblPrecioSeleccion.Location = New System.Drawing.Point(209, 97)
        Me.LblPrecioSeleccion.Name = "LblPrecioSeleccion"
        Me.LblPrecioSeleccion.Size = New System.Drawing.Size(100, 13)
        Me.LblPrecioSeleccion.TabIndex = 51
        Me.LblPrecioSeleccion.Text = "Precio Selección"
        '
        'NtbPrecioSeleccion
        '
        Me.TryDataBinding(Me.NtbPrecioSeleccion, New System.Windows.Forms.Binding("Value", Me, "PrecioSeleccion", True))
        Me.NtbPrecioSeleccion.DisabledBackColor = System.Drawing.Color.White
        Me.NtbPrecioSeleccion.Location = New System.Drawing.Point(316, 97)
        Me.NtbPrecioSeleccion.Name = "NtbPrecioSeleccion"
        Me.NtbPrecioSeleccion.Size = New System.Drawing.Size(80, 21)
        Me.NtbPrecioSeleccion.TabIndex = 38
        '
        'NtbTotalGasto
        '
        Me.NtbTotalGasto.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTotalGasto.Enabled = False
        Me.NtbTotalGasto.Location = New System.Drawing.Point(532, 190)
        Me.NtbTotalGasto.Name = "NtbTotalGasto"
        Me.NtbTotalGasto.Size = New System.Drawing.Size(116, 21)
        Me.NtbTotalGasto.TabIndex = 42
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(400, 73)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 52
        Me.Label2.Text = "/ Hora"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(400, 102)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 53
        Me.Label3.Text = "/ Hora"
        '
        'NtbCosteTransporte
        '
        Me.TryDataBinding(Me.NtbCosteTransporte, New System.Windows.Forms.Binding("Value", Me, "CosteTransporte", True))
        Me.NtbCosteTransporte.DisabledBackColor = System.Drawing.Color.White
        Me.NtbCosteTransporte.Location = New System.Drawing.Point(532, 124)
        Me.NtbCosteTransporte.Name = "NtbCosteTransporte"
        Me.NtbCosteTransporte.Size = New System.Drawing.Size(100, 21)
        Me.NtbCosteTransporte.TabIndex = 40
        '
        'LblOtrosCostes
        '
        Me.LblOtrosCostes.Location = New System.Drawing.Point(200, 159)
        Me.LblOtrosCostes.Name = "LblOtrosCostes"
        Me.LblOtrosCostes.Size = New System.Drawing.Size(81, 13)
        Me.LblOtrosCostes.TabIndex = 54
        Me.LblOtrosCostes.Text = "Otros Costes"
        '
        'LblCosteTransporte
        '
        Me.LblCosteTransporte.Location = New System.Drawing.Point(176, 130)
        Me.LblCosteTransporte.Name = "LblCosteTransporte"
        Me.LblCosteTransporte.Size = New System.Drawing.Size(105, 13)
        Me.LblCosteTransporte.TabIndex = 55
        Me.LblCosteTransporte.Text = "Coste Transporte"
        '
        'LblTotalGasto
        '
        Me.LblTotalGasto.Location = New System.Drawing.Point(208, 196)
        Me.LblTotalGasto.Name = "LblTotalGasto"
        Me.LblTotalGasto.Size = New System.Drawing.Size(71, 13)
        Me.LblTotalGasto.TabIndex = 56
        Me.LblTotalGasto.Text = "Total Gasto"
        '
        'NtbTotalPieza
        '
        Me.NtbTotalPieza.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTotalPieza.Enabled = False
        Me.NtbTotalPieza.Location = New System.Drawing.Point(532, 40)
        Me.NtbTotalPieza.Name = "NtbTotalPieza"
        Me.NtbTotalPieza.Size = New System.Drawing.Size(100, 21)
        Me.NtbTotalPieza.TabIndex = 35
        '
        'NtbTotalSeleccion
        '
        Me.NtbTotalSeleccion.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTotalSeleccion.Enabled = False
        Me.NtbTotalSeleccion.Location = New System.Drawing.Point(532, 97)
        Me.NtbTotalSeleccion.Name = "NtbTotalSeleccion"
        Me.NtbTotalSeleccion.Size = New System.Drawing.Size(100, 21)
        Me.NtbTotalSeleccion.TabIndex = 39
        '
        'NtbTotalRecuperacion
        '
        Me.NtbTotalRecuperacion.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTotalRecuperacion.Enabled = False
        Me.NtbTotalRecuperacion.Location = New System.Drawing.Point(532, 71)
        Me.NtbTotalRecuperacion.Name = "NtbTotalRecuperacion"
        Me.NtbTotalRecuperacion.Size = New System.Drawing.Size(100, 21)
        Me.NtbTotalRecuperacion.TabIndex = 37
        '
        'Line1
        '
        Me.Line1.Location = New System.Drawing.Point(400, 56)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(126, 2)
        Me.Line1.TabIndex = 57
        '
        'Line2
        '
        Me.Line2.Location = New System.Drawing.Point(400, 93)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(126, 2)
        Me.Line2.TabIndex = 58
        '
        'Line4
        '
        Me.Line4.Location = New System.Drawing.Point(293, 172)
        Me.Line4.Name = "Line4"
        Me.Line4.Size = New System.Drawing.Size(233, 2)
        Me.Line4.TabIndex = 59
        '
        'Line5
        '
        Me.Line5.Location = New System.Drawing.Point(293, 145)
        Me.Line5.Name = "Line5"
        Me.Line5.Size = New System.Drawing.Size(233, 2)
        Me.Line5.TabIndex = 60
        '
        'Line6
        '
        Me.Line6.Location = New System.Drawing.Point(400, 119)
        Me.Line6.Name = "Line6"
        Me.Line6.Size = New System.Drawing.Size(126, 2)
        Me.Line6.TabIndex = 61
        '
        'Line3
        '
        Me.Line3.Location = New System.Drawing.Point(293, 209)
        Me.Line3.Name = "Line3"
        Me.Line3.Size = New System.Drawing.Size(233, 2)
        Me.Line3.TabIndex = 62
        '
        'TabPagepicAccion
        '
        Me.TabPagepicAccion.Controls.Add(Me.GridAccion)
        Me.TabPagepicAccion.Key = "Accion"
        Me.TabPagepicAccion.Location = New System.Drawing.Point(1, 21)
        Me.TabPagepicAccion.Name = "TabPagepicAccion"
        Me.TabPagepicAccion.Size = New System.Drawing.Size(686, 444)
        Me.TabPagepicAccion.TabStop = True
        Me.TabPagepicAccion.Text = "Acciones Correctoras"
        '
        'GridAccion
        '
        GridAccion_DesignTimeLayout_Reference_0.Instance = resources.GetObject("GridAccion_DesignTimeLayout_Reference_0.Instance")
        GridAccion_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridAccion_DesignTimeLayout_Reference_0})
        GridAccion_DesignTimeLayout.LayoutString = resources.GetString("GridAccion_DesignTimeLayout.LayoutString")
        Me.GridAccion.DesignTimeLayout = GridAccion_DesignTimeLayout
        Me.GridAccion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridAccion.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridAccion.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.MoveToNextColumn
        Me.GridAccion.EntityName = "IncidenciaProveedorAccion"
        Me.GridAccion.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridAccion.ImageList = Me.ImageList1
        Me.GridAccion.Location = New System.Drawing.Point(0, 0)
        Me.GridAccion.Name = "GridAccion"
        Me.GridAccion.PrimaryDataFields = "IDIncidencia"
        Me.GridAccion.SecondaryDataFields = "IDIncidencia"
        Me.GridAccion.Size = New System.Drawing.Size(686, 444)
        Me.GridAccion.TabIndex = 46
        Me.GridAccion.ViewName = "vFrmIncidenciaProveedorAccion"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "form_blue.ico")
        Me.ImageList1.Images.SetKeyName(1, "form_yellow.ico")
        '
        'TabPagepicInfo
        '
        Me.TabPagepicInfo.Controls.Add(Me.TxtObservaciones)
        Me.TabPagepicInfo.Controls.Add(Me.LblObservaciones)
        Me.TabPagepicInfo.Controls.Add(Me.fwiCertificado)
        Me.TabPagepicInfo.Controls.Add(Me.lblHeader3)
        Me.TabPagepicInfo.Controls.Add(Me.lblHeader2)
        Me.TabPagepicInfo.Controls.Add(Me.lblHeader1)
        Me.TabPagepicInfo.Controls.Add(Me.wlfraInfo)
        Me.TabPagepicInfo.Controls.Add(Me.lblfwiCertificado)
        Me.TabPagepicInfo.Key = "informacion"
        Me.TabPagepicInfo.Location = New System.Drawing.Point(1, 21)
        Me.TabPagepicInfo.Name = "TabPagepicInfo"
        Me.TabPagepicInfo.Size = New System.Drawing.Size(686, 444)
        Me.TabPagepicInfo.TabStop = True
        Me.TabPagepicInfo.Text = "Información Adicional"
        '
        'TxtObservaciones
        '
        Me.TryDataBinding(Me.TxtObservaciones, New System.Windows.Forms.Binding("Text", Me, "Texto", True))
        Me.TxtObservaciones.DisabledBackColor = System.Drawing.Color.White
        Me.TxtObservaciones.Location = New System.Drawing.Point(120, 312)
        Me.TxtObservaciones.Multiline = True
        Me.TxtObservaciones.Name = "TxtObservaciones"
        Me.TxtObservaciones.Size = New System.Drawing.Size(436, 85)
        Me.TxtObservaciones.TabIndex = 92
        '
        'LblObservaciones
        '
        Me.LblObservaciones.Location = New System.Drawing.Point(120, 296)
        Me.LblObservaciones.Name = "LblObservaciones"
        Me.LblObservaciones.Size = New System.Drawing.Size(91, 13)
        Me.LblObservaciones.TabIndex = 91
        Me.LblObservaciones.Text = "Observaciones"
        '
        'fwiCertificado
        '
        Me.TryDataBinding(Me.fwiCertificado, New System.Windows.Forms.Binding("Text", Me, "Certificado", True))
        Me.fwiCertificado.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCertificado.Location = New System.Drawing.Point(110, 24)
        Me.fwiCertificado.Multiline = True
        Me.fwiCertificado.Name = "fwiCertificado"
        Me.fwiCertificado.Size = New System.Drawing.Size(436, 85)
        Me.fwiCertificado.TabIndex = 87
        '
        'lblHeader3
        '
        Me.lblHeader3.Location = New System.Drawing.Point(442, 144)
        Me.lblHeader3.Name = "lblHeader3"
        Me.lblHeader3.Size = New System.Drawing.Size(64, 13)
        Me.lblHeader3.TabIndex = 88
        Me.lblHeader3.Text = "Obtenidas"
        '
        'lblHeader2
        '
        Me.lblHeader2.Location = New System.Drawing.Point(293, 144)
        Me.lblHeader2.Name = "lblHeader2"
        Me.lblHeader2.Size = New System.Drawing.Size(54, 13)
        Me.lblHeader2.TabIndex = 89
        Me.lblHeader2.Text = "Exigidas"
        '
        'lblHeader1
        '
        Me.lblHeader1.Location = New System.Drawing.Point(140, 144)
        Me.lblHeader1.Name = "lblHeader1"
        Me.lblHeader1.Size = New System.Drawing.Size(92, 13)
        Me.lblHeader1.TabIndex = 90
        Me.lblHeader1.Text = "Características"
        '
        'wlfraInfo
        '
        Me.wlfraInfo.Controls.Add(Me.fwiObtenida3)
        Me.wlfraInfo.Controls.Add(Me.fwiObtenida2)
        Me.wlfraInfo.Controls.Add(Me.fwiObtenida1)
        Me.wlfraInfo.Controls.Add(Me.fwiExigida3)
        Me.wlfraInfo.Controls.Add(Me.fwiExigida2)
        Me.wlfraInfo.Controls.Add(Me.fwiExigida1)
        Me.wlfraInfo.Controls.Add(Me.fwiCaracteristica3)
        Me.wlfraInfo.Controls.Add(Me.fwiCaracteristica2)
        Me.wlfraInfo.Controls.Add(Me.fwiCaracteristica1)
        Me.wlfraInfo.Controls.Add(Me.fwiObtenida0)
        Me.wlfraInfo.Controls.Add(Me.fwiExigida0)
        Me.wlfraInfo.Controls.Add(Me.fwiCaracteristica0)
        Me.wlfraInfo.Controls.Add(Me.lblRow4)
        Me.wlfraInfo.Controls.Add(Me.lblRow1)
        Me.wlfraInfo.Controls.Add(Me.lblRow3)
        Me.wlfraInfo.Controls.Add(Me.lblRow2)
        Me.wlfraInfo.Location = New System.Drawing.Point(75, 120)
        Me.wlfraInfo.Name = "wlfraInfo"
        Me.wlfraInfo.Size = New System.Drawing.Size(499, 168)
        Me.wlfraInfo.TabIndex = 88
        Me.wlfraInfo.TabStop = False
        '
        'fwiObtenida3
        '
        Me.TryDataBinding(Me.fwiObtenida3, New System.Windows.Forms.Binding("Text", Me, "Obtenida4", True))
        Me.fwiObtenida3.DisabledBackColor = System.Drawing.Color.White
        Me.fwiObtenida3.Location = New System.Drawing.Point(327, 128)
        Me.fwiObtenida3.Name = "fwiObtenida3"
        Me.fwiObtenida3.Size = New System.Drawing.Size(144, 21)
        Me.fwiObtenida3.TabIndex = 97
        '
        'fwiObtenida2
        '
        Me.TryDataBinding(Me.fwiObtenida2, New System.Windows.Forms.Binding("Text", Me, "Obtenida3", True))
        Me.fwiObtenida2.DisabledBackColor = System.Drawing.Color.White
        Me.fwiObtenida2.Location = New System.Drawing.Point(327, 104)
        Me.fwiObtenida2.Name = "fwiObtenida2"
        Me.fwiObtenida2.Size = New System.Drawing.Size(144, 21)
        Me.fwiObtenida2.TabIndex = 96
        '
        'fwiObtenida1
        '
        Me.TryDataBinding(Me.fwiObtenida1, New System.Windows.Forms.Binding("Text", Me, "Obtenida2", True))
        Me.fwiObtenida1.DisabledBackColor = System.Drawing.Color.White
        Me.fwiObtenida1.Location = New System.Drawing.Point(327, 80)
        Me.fwiObtenida1.Name = "fwiObtenida1"
        Me.fwiObtenida1.Size = New System.Drawing.Size(144, 21)
        Me.fwiObtenida1.TabIndex = 95
        '
        'fwiExigida3
        '
        Me.TryDataBinding(Me.fwiExigida3, New System.Windows.Forms.Binding("Text", Me, "Exigida4", True))
        Me.fwiExigida3.DisabledBackColor = System.Drawing.Color.White
        Me.fwiExigida3.Location = New System.Drawing.Point(181, 128)
        Me.fwiExigida3.Name = "fwiExigida3"
        Me.fwiExigida3.Size = New System.Drawing.Size(144, 21)
        Me.fwiExigida3.TabIndex = 94
        '
        'fwiExigida2
        '
        Me.TryDataBinding(Me.fwiExigida2, New System.Windows.Forms.Binding("Text", Me, "Exigida3", True))
        Me.fwiExigida2.DisabledBackColor = System.Drawing.Color.White
        Me.fwiExigida2.Location = New System.Drawing.Point(181, 104)
        Me.fwiExigida2.Name = "fwiExigida2"
        Me.fwiExigida2.Size = New System.Drawing.Size(144, 21)
        Me.fwiExigida2.TabIndex = 93
        '
        'fwiExigida1
        '
        Me.TryDataBinding(Me.fwiExigida1, New System.Windows.Forms.Binding("Text", Me, "Exigida2", True))
        Me.fwiExigida1.DisabledBackColor = System.Drawing.Color.White
        Me.fwiExigida1.Location = New System.Drawing.Point(181, 80)
        Me.fwiExigida1.Name = "fwiExigida1"
        Me.fwiExigida1.Size = New System.Drawing.Size(144, 21)
        Me.fwiExigida1.TabIndex = 92
        '
        'fwiCaracteristica3
        '
        Me.TryDataBinding(Me.fwiCaracteristica3, New System.Windows.Forms.Binding("Text", Me, "Caracteristica4", True))
        Me.fwiCaracteristica3.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCaracteristica3.Location = New System.Drawing.Point(35, 128)
        Me.fwiCaracteristica3.Name = "fwiCaracteristica3"
        Me.fwiCaracteristica3.Size = New System.Drawing.Size(144, 21)
        Me.fwiCaracteristica3.TabIndex = 91
        '
        'fwiCaracteristica2
        '
        Me.TryDataBinding(Me.fwiCaracteristica2, New System.Windows.Forms.Binding("Text", Me, "Caracteristica3", True))
        Me.fwiCaracteristica2.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCaracteristica2.Location = New System.Drawing.Point(35, 104)
        Me.fwiCaracteristica2.Name = "fwiCaracteristica2"
        Me.fwiCaracteristica2.Size = New System.Drawing.Size(144, 21)
        Me.fwiCaracteristica2.TabIndex = 90
        '
        'fwiCaracteristica1
        '
        Me.TryDataBinding(Me.fwiCaracteristica1, New System.Windows.Forms.Binding("Text", Me, "Caracteristica2", True))
        Me.fwiCaracteristica1.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCaracteristica1.Location = New System.Drawing.Point(35, 80)
        Me.fwiCaracteristica1.Name = "fwiCaracteristica1"
        Me.fwiCaracteristica1.Size = New System.Drawing.Size(144, 21)
        Me.fwiCaracteristica1.TabIndex = 89
        '
        'fwiObtenida0
        '
        Me.TryDataBinding(Me.fwiObtenida0, New System.Windows.Forms.Binding("Text", Me, "Obtenida1", True))
        Me.fwiObtenida0.DisabledBackColor = System.Drawing.Color.White
        Me.fwiObtenida0.Location = New System.Drawing.Point(327, 56)
        Me.fwiObtenida0.Name = "fwiObtenida0"
        Me.fwiObtenida0.Size = New System.Drawing.Size(144, 21)
        Me.fwiObtenida0.TabIndex = 79
        '
        'fwiExigida0
        '
        Me.TryDataBinding(Me.fwiExigida0, New System.Windows.Forms.Binding("Text", Me, "Exigida1", True))
        Me.fwiExigida0.DisabledBackColor = System.Drawing.Color.White
        Me.fwiExigida0.Location = New System.Drawing.Point(181, 56)
        Me.fwiExigida0.Name = "fwiExigida0"
        Me.fwiExigida0.Size = New System.Drawing.Size(144, 21)
        Me.fwiExigida0.TabIndex = 78
        '
        'fwiCaracteristica0
        '
        Me.TryDataBinding(Me.fwiCaracteristica0, New System.Windows.Forms.Binding("Text", Me, "Caracteristica1", True))
        Me.fwiCaracteristica0.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCaracteristica0.Location = New System.Drawing.Point(35, 56)
        Me.fwiCaracteristica0.Name = "fwiCaracteristica0"
        Me.fwiCaracteristica0.Size = New System.Drawing.Size(144, 21)
        Me.fwiCaracteristica0.TabIndex = 77
        '
        'lblRow4
        '
        Me.lblRow4.Location = New System.Drawing.Point(16, 128)
        Me.lblRow4.Name = "lblRow4"
        Me.lblRow4.Size = New System.Drawing.Size(18, 13)
        Me.lblRow4.TabIndex = 92
        Me.lblRow4.Text = "4."
        '
        'lblRow1
        '
        Me.lblRow1.Location = New System.Drawing.Point(16, 56)
        Me.lblRow1.Name = "lblRow1"
        Me.lblRow1.Size = New System.Drawing.Size(18, 13)
        Me.lblRow1.TabIndex = 94
        Me.lblRow1.Text = "1."
        '
        'lblRow3
        '
        Me.lblRow3.Location = New System.Drawing.Point(16, 104)
        Me.lblRow3.Name = "lblRow3"
        Me.lblRow3.Size = New System.Drawing.Size(18, 13)
        Me.lblRow3.TabIndex = 93
        Me.lblRow3.Text = "3."
        '
        'lblRow2
        '
        Me.lblRow2.Location = New System.Drawing.Point(16, 80)
        Me.lblRow2.Name = "lblRow2"
        Me.lblRow2.Size = New System.Drawing.Size(18, 13)
        Me.lblRow2.TabIndex = 91
        Me.lblRow2.Text = "2."
        '
        'lblfwiCertificado
        '
        Me.lblfwiCertificado.Location = New System.Drawing.Point(110, 8)
        Me.lblfwiCertificado.Name = "lblfwiCertificado"
        Me.lblfwiCertificado.Size = New System.Drawing.Size(69, 13)
        Me.lblfwiCertificado.TabIndex = 0
        Me.lblfwiCertificado.Text = "Certificado"
        '
        'picCabecera
        '
        Me.picCabecera.Controls.Add(Me.FrmCabecera2)
        Me.picCabecera.Controls.Add(Me.FrmCabecera1)
        Me.picCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.picCabecera.Location = New System.Drawing.Point(0, 0)
        Me.picCabecera.Name = "picCabecera"
        Me.picCabecera.Size = New System.Drawing.Size(688, 66)
        Me.picCabecera.TabIndex = 64
        '
        'FrmCabecera2
        '
        Me.FrmCabecera2.Controls.Add(Me.ClbFechaAlbaran)
        Me.FrmCabecera2.Controls.Add(Me.LblFechaAlbaran)
        Me.FrmCabecera2.Controls.Add(Me.LblProveedor)
        Me.FrmCabecera2.Controls.Add(Me.ULblProveedor)
        Me.FrmCabecera2.Controls.Add(Me.AdvProveedor)
        Me.FrmCabecera2.Controls.Add(Me.LblAlbaran)
        Me.FrmCabecera2.Controls.Add(Me.AdvAlbaran)
        Me.FrmCabecera2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmCabecera2.Location = New System.Drawing.Point(229, 0)
        Me.FrmCabecera2.Name = "FrmCabecera2"
        Me.FrmCabecera2.Size = New System.Drawing.Size(459, 66)
        Me.FrmCabecera2.TabIndex = 1
        Me.FrmCabecera2.TabStop = False
        '
        'ClbFechaAlbaran
        '
        Me.TryDataBinding(Me.ClbFechaAlbaran, New System.Windows.Forms.Binding("BindableValue", Me.AdvAlbaran, "FechaAlbaran", True))
        Me.ClbFechaAlbaran.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaAlbaran.Enabled = False
        Me.ClbFechaAlbaran.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.ClbFechaAlbaran.Location = New System.Drawing.Point(328, 14)
        Me.ClbFechaAlbaran.Name = "ClbFechaAlbaran"
        Me.ClbFechaAlbaran.ReadOnly = True
        Me.ClbFechaAlbaran.ShowDropDown = False
        Me.ClbFechaAlbaran.Size = New System.Drawing.Size(88, 21)
        Me.ClbFechaAlbaran.TabIndex = 3
        '
        'LblFechaAlbaran
        '
        Me.LblFechaAlbaran.Location = New System.Drawing.Point(232, 15)
        Me.LblFechaAlbaran.Name = "LblFechaAlbaran"
        Me.LblFechaAlbaran.Size = New System.Drawing.Size(88, 13)
        Me.LblFechaAlbaran.TabIndex = 2
        Me.LblFechaAlbaran.Text = "Fecha Albarán"
        Me.LblFechaAlbaran.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblProveedor
        '
        Me.LblProveedor.Location = New System.Drawing.Point(16, 44)
        Me.LblProveedor.Name = "LblProveedor"
        Me.LblProveedor.Size = New System.Drawing.Size(66, 13)
        Me.LblProveedor.TabIndex = 4
        Me.LblProveedor.Text = "Proveedor"
        Me.LblProveedor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ULblProveedor
        '
        Me.TryDataBinding(Me.ULblProveedor, New System.Windows.Forms.Binding("Text", Me.AdvProveedor, "DescProveedor", True))
        Me.ULblProveedor.Location = New System.Drawing.Point(208, 38)
        Me.ULblProveedor.Name = "ULblProveedor"
        Me.ULblProveedor.Size = New System.Drawing.Size(242, 24)
        Me.ULblProveedor.TabIndex = 6
        Me.ULblProveedor.UseMnemonic = False
        '
        'AdvProveedor
        '
        Me.TryDataBinding(Me.AdvProveedor, New System.Windows.Forms.Binding("Text", Me, "IDProveedor", True))
        Me.AdvProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.AdvProveedor.EntityName = "Proveedor"
        Me.AdvProveedor.Location = New System.Drawing.Point(88, 39)
        Me.AdvProveedor.Name = "AdvProveedor"
        Me.AdvProveedor.PrimaryDataFields = "IDProveedor"
        Me.AdvProveedor.SecondaryDataFields = "IDProveedor"
        Me.AdvProveedor.Size = New System.Drawing.Size(112, 23)
        Me.AdvProveedor.TabIndex = 5
        '
        'LblAlbaran
        '
        Me.LblAlbaran.Location = New System.Drawing.Point(16, 19)
        Me.LblAlbaran.Name = "LblAlbaran"
        Me.LblAlbaran.Size = New System.Drawing.Size(51, 13)
        Me.LblAlbaran.TabIndex = 0
        Me.LblAlbaran.Text = "Albarán"
        Me.LblAlbaran.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvAlbaran
        '
        Me.TryDataBinding(Me.AdvAlbaran, New System.Windows.Forms.Binding("Value", Me, "IDLineaAlbaran", True))
        Me.AdvAlbaran.DisabledBackColor = System.Drawing.Color.White
        Me.AdvAlbaran.DisplayField = "NAlbaran"
        Me.AdvAlbaran.EntityName = "AlbaranCompraLinea"
        Me.AdvAlbaran.Location = New System.Drawing.Point(88, 14)
        Me.AdvAlbaran.Name = "AdvAlbaran"
        Me.AdvAlbaran.PrimaryDataFields = "IDLineaAlbaran"
        Me.AdvAlbaran.SecondaryDataFields = "IDLineaAlbaran"
        Me.AdvAlbaran.Size = New System.Drawing.Size(112, 23)
        Me.AdvAlbaran.TabIndex = 1
        Me.AdvAlbaran.ViewName = "advAlbaranCompraLinea"
        '
        'FrmCabecera1
        '
        Me.FrmCabecera1.Controls.Add(Me.LblIncidencia)
        Me.FrmCabecera1.Controls.Add(Me.CntIncidencia)
        Me.FrmCabecera1.Controls.Add(Me.LblFechaIncidencia)
        Me.FrmCabecera1.Controls.Add(Me.ClbFechaIncidencia)
        Me.FrmCabecera1.Dock = System.Windows.Forms.DockStyle.Left
        Me.FrmCabecera1.Location = New System.Drawing.Point(0, 0)
        Me.FrmCabecera1.Name = "FrmCabecera1"
        Me.FrmCabecera1.Size = New System.Drawing.Size(229, 66)
        Me.FrmCabecera1.TabIndex = 0
        Me.FrmCabecera1.TabStop = False
        '
        'LblIncidencia
        '
        Me.LblIncidencia.Location = New System.Drawing.Point(8, 19)
        Me.LblIncidencia.Name = "LblIncidencia"
        Me.LblIncidencia.Size = New System.Drawing.Size(65, 13)
        Me.LblIncidencia.TabIndex = 0
        Me.LblIncidencia.Text = "Incidencia"
        '
        'CntIncidencia
        '
        Me.TryDataBinding(Me.CntIncidencia, New System.Windows.Forms.Binding("Text", Me, "IDIncidencia", True))
        Me.CntIncidencia.DisabledBackColor = System.Drawing.Color.White
        Me.CntIncidencia.Location = New System.Drawing.Point(80, 14)
        Me.CntIncidencia.Name = "CntIncidencia"
        Me.CntIncidencia.Size = New System.Drawing.Size(133, 23)
        Me.CntIncidencia.TabIndex = 1
        '
        'LblFechaIncidencia
        '
        Me.LblFechaIncidencia.Location = New System.Drawing.Point(8, 44)
        Me.LblFechaIncidencia.Name = "LblFechaIncidencia"
        Me.LblFechaIncidencia.Size = New System.Drawing.Size(40, 13)
        Me.LblFechaIncidencia.TabIndex = 2
        Me.LblFechaIncidencia.Text = "Fecha"
        '
        'ClbFechaIncidencia
        '
        Me.TryDataBinding(Me.ClbFechaIncidencia, New System.Windows.Forms.Binding("BindableValue", Me, "FechaIncidencia", True))
        Me.ClbFechaIncidencia.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaIncidencia.Location = New System.Drawing.Point(80, 40)
        Me.ClbFechaIncidencia.Name = "ClbFechaIncidencia"
        Me.ClbFechaIncidencia.Size = New System.Drawing.Size(104, 21)
        Me.ClbFechaIncidencia.TabIndex = 3
        '
        'MntoIncidenciaProveedor
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 605)
        Me.EntityName = "IncidenciaProveedor"
        Me.Name = "MntoIncidenciaProveedor"
        Me.NavigationFields = "IDIncidencia"
        Me.ViewName = "frmMntoIncidenciaProveedor"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.TbcIncidencia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TbcIncidencia.ResumeLayout(False)
        Me.TabPagepicDetalle.ResumeLayout(False)
        Me.FrmDetalle3.ResumeLayout(False)
        Me.FrmDetalle3.PerformLayout()
        Me.FrmDetalle2.ResumeLayout(False)
        Me.FrmDetalle2.PerformLayout()
        Me.FrmDetalle1.ResumeLayout(False)
        Me.FrmDetalle1.PerformLayout()
        Me.TabPagepicCalidad.ResumeLayout(False)
        Me.FrmCalidad2.ResumeLayout(False)
        Me.FrmCalidad2.PerformLayout()
        CType(Me.CmbDemeritoReactividad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmCalidad1.ResumeLayout(False)
        Me.FrmCalidad1.PerformLayout()
        CType(Me.CmbTipoIncidencia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbDemerito, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagepicCompra.ResumeLayout(False)
        Me.FrmCompras1.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.FrmComentarios.ResumeLayout(False)
        Me.FrmComentarios.PerformLayout()
        Me.TabPagepicGasto.ResumeLayout(False)
        Me.FrmGasto2.ResumeLayout(False)
        Me.FrmGasto2.PerformLayout()
        Me.FrmGasto1.ResumeLayout(False)
        Me.FrmGasto1.PerformLayout()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagepicAccion.ResumeLayout(False)
        CType(Me.GridAccion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagepicInfo.ResumeLayout(False)
        Me.TabPagepicInfo.PerformLayout()
        Me.wlfraInfo.ResumeLayout(False)
        Me.wlfraInfo.PerformLayout()
        Me.picCabecera.ResumeLayout(False)
        Me.FrmCabecera2.ResumeLayout(False)
        Me.FrmCabecera2.PerformLayout()
        Me.FrmCabecera1.ResumeLayout(False)
        Me.FrmCabecera1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
