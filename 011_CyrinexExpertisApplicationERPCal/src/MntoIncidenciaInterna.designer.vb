Partial Public Class MntoIncidenciaInterna
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridProtocolo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridProtocolo_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column2.ButtonImage")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoIncidenciaInterna))
        Dim GridProtocolo_DesignTimeLayout_Reference_1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridSeg_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridAccion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridAccion_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Me.TbcIncidencia = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPagepicDetalle = New Janus.Windows.UI.Tab.UITabPage
        Me.FrmDetalleInc2 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblQRecepcionada = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbQRecepcionada = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblQRecuperada = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbQRecuperada = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblQRechazada = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbQRechazada = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblPorcentajeDef = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbPorcentajeDef = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblPorcentaje = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmDetalleInc = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ULblOperario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ULblCausaRechazo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.CmdTexto = New Cyrinex.Expertis.Engine.UI.Button
        Me.lblfwiCentro = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblCentro = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvCentro = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.TxtDescIncidencia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwiIDArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblLote = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiResponsable = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblResponsable = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvResponsable = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIDLocalizacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.UlblLocalizacion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvLocalizacion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiIDCausa = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblCausa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvCausa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiIDCuenta = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblCuenta = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvCuenta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ChkControladoCalidad = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkControladoAdmon = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblIDCausaRechazo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCausaRechazo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblUbicacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtUbicacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblIDOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblDescIncidencia = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvLote = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advNSerie = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FrmDetalleInc3 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.AdvAlbDevol = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.CmdComentario = New Cyrinex.Expertis.Engine.UI.Button
        Me.LblAlbaranDevolucion = New Cyrinex.Expertis.Engine.UI.Label
        Me.ChkCerrada = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.TxtTextoCierre = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblIncidenciaProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtIncidenciaProveedor = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblFechaCierre = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaCierre = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblTextoCierre = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPagepicGasto = New Janus.Windows.UI.Tab.UITabPage
        Me.FrmGasto2 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtTextoRecuperacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiImporteAbono = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiImporteAbono = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FrmGasto1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblSimMoneda = New System.Windows.Forms.TextBox
        Me.Line4 = New Janus.Windows.EditControls.UIGroupBox
        Me.Line5 = New Janus.Windows.EditControls.UIGroupBox
        Me.Line6 = New Janus.Windows.EditControls.UIGroupBox
        Me.Line2 = New Janus.Windows.EditControls.UIGroupBox
        Me.Line1 = New Janus.Windows.EditControls.UIGroupBox
        Me.Line3 = New Janus.Windows.EditControls.UIGroupBox
        Me.LblHoSelec = New Cyrinex.Expertis.Engine.UI.Label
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
        Me.LblHoRecup = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbCosteTransporte = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblOtrosCostes = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblCosteTransporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblTotalGastos = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbTotalPieza = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NtbTotalSeleccion = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NtbTotalRecuperacion = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.TabPagepicProtocolo = New Janus.Windows.UI.Tab.UITabPage
        Me.GridProtocolo = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabPagepicSeguimiento = New Janus.Windows.UI.Tab.UITabPage
        Me.GridSeg = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPagepicAccion = New Janus.Windows.UI.Tab.UITabPage
        Me.GridAccion = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPagepicInfo = New Janus.Windows.UI.Tab.UITabPage
        Me.TxtObservaciones = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FrmCabecera2 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ClbFechaAlbaran = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblAlbaran = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaAlbaran = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtLineaAlbaran = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.AdvAlbaran = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblNOrden = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvNOrden = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FrmCabecera = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtSuReclamacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblSuReclamacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblIncidencia = New Cyrinex.Expertis.Engine.UI.Label
        Me.CntIncidencia = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.LblFechaIncidencia = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaIncidencia = New Cyrinex.Expertis.Engine.UI.CalendarBox
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.TbcIncidencia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TbcIncidencia.SuspendLayout()
        Me.TabPagepicDetalle.SuspendLayout()
        Me.FrmDetalleInc2.SuspendLayout()
        Me.FrmDetalleInc.SuspendLayout()
        Me.FrmDetalleInc3.SuspendLayout()
        Me.TabPagepicGasto.SuspendLayout()
        Me.FrmGasto2.SuspendLayout()
        Me.FrmGasto1.SuspendLayout()
        CType(Me.Line4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagepicProtocolo.SuspendLayout()
        CType(Me.GridProtocolo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagepicSeguimiento.SuspendLayout()
        CType(Me.GridSeg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagepicAccion.SuspendLayout()
        CType(Me.GridAccion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagepicInfo.SuspendLayout()
        Me.PnlCabecera.suspendlayout()
        Me.FrmCabecera2.SuspendLayout()
        Me.FrmCabecera.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(696, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TbcIncidencia)
        Me.MainPanel.Controls.Add(Me.PnlCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(688, 596)
        '
        'TbcIncidencia
        '
        Me.TbcIncidencia.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TbcIncidencia.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbcIncidencia.Location = New System.Drawing.Point(0, 104)
        Me.TbcIncidencia.Name = "TbcIncidencia"
        Me.TbcIncidencia.Size = New System.Drawing.Size(688, 492)
        Me.TbcIncidencia.TabIndex = 60
        Me.TbcIncidencia.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPagepicDetalle, Me.TabPagepicGasto, Me.TabPagepicProtocolo, Me.TabPagepicSeguimiento, Me.TabPagepicAccion, Me.TabPagepicInfo})
        Me.TbcIncidencia.Text = "Acciones Correctoras"
        Me.TbcIncidencia.UseThemes = True
        '
        'TabPagepicDetalle
        '
        Me.TabPagepicDetalle.Controls.Add(Me.FrmDetalleInc2)
        Me.TabPagepicDetalle.Controls.Add(Me.FrmDetalleInc)
        Me.TabPagepicDetalle.Controls.Add(Me.FrmDetalleInc3)
        Me.TabPagepicDetalle.Key = "Detalle"
        Me.TabPagepicDetalle.Location = New System.Drawing.Point(1, 21)
        Me.TabPagepicDetalle.Name = "TabPagepicDetalle"
        Me.TabPagepicDetalle.Size = New System.Drawing.Size(686, 470)
        Me.TabPagepicDetalle.TabStop = True
        Me.TabPagepicDetalle.Text = "Detalle Incidencia"
        '
        'FrmDetalleInc2
        '
        Me.FrmDetalleInc2.Controls.Add(Me.LblQRecepcionada)
        Me.FrmDetalleInc2.Controls.Add(Me.NtbQRecepcionada)
        Me.FrmDetalleInc2.Controls.Add(Me.LblQRecuperada)
        Me.FrmDetalleInc2.Controls.Add(Me.NtbQRecuperada)
        Me.FrmDetalleInc2.Controls.Add(Me.LblQRechazada)
        Me.FrmDetalleInc2.Controls.Add(Me.NtbQRechazada)
        Me.FrmDetalleInc2.Controls.Add(Me.LblPorcentajeDef)
        Me.FrmDetalleInc2.Controls.Add(Me.NtbPorcentajeDef)
        Me.FrmDetalleInc2.Controls.Add(Me.LblPorcentaje)
        Me.FrmDetalleInc2.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmDetalleInc2.Location = New System.Drawing.Point(0, 234)
        Me.FrmDetalleInc2.Name = "FrmDetalleInc2"
        Me.FrmDetalleInc2.Size = New System.Drawing.Size(686, 79)
        Me.FrmDetalleInc2.TabIndex = 19
        Me.FrmDetalleInc2.TabStop = False
        Me.FrmDetalleInc2.Text = "Datos Piezas"
        '
        'LblQRecepcionada
        '
        Me.LblQRecepcionada.Location = New System.Drawing.Point(8, 20)
        Me.LblQRecepcionada.Name = "LblQRecepcionada"
        Me.LblQRecepcionada.Size = New System.Drawing.Size(119, 13)
        Me.LblQRecepcionada.TabIndex = 0
        Me.LblQRecepcionada.Text = "Nº Piezas Recibidas"
        Me.LblQRecepcionada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbQRecepcionada
        '
        Me.TryDataBinding(Me.NtbQRecepcionada, New System.Windows.Forms.Binding("Value", Me, "QRecepcionada", True))
        Me.NtbQRecepcionada.DisabledBackColor = System.Drawing.Color.White
        Me.NtbQRecepcionada.Location = New System.Drawing.Point(152, 16)
        Me.NtbQRecepcionada.Name = "NtbQRecepcionada"
        Me.NtbQRecepcionada.Size = New System.Drawing.Size(88, 21)
        Me.NtbQRecepcionada.TabIndex = 22
        '
        'LblQRecuperada
        '
        Me.LblQRecuperada.Location = New System.Drawing.Point(8, 52)
        Me.LblQRecuperada.Name = "LblQRecuperada"
        Me.LblQRecuperada.Size = New System.Drawing.Size(127, 13)
        Me.LblQRecuperada.TabIndex = 21
        Me.LblQRecuperada.Text = "Nº Piezas Verificadas"
        Me.LblQRecuperada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbQRecuperada
        '
        Me.TryDataBinding(Me.NtbQRecuperada, New System.Windows.Forms.Binding("Value", Me, "QRecuperada", True))
        Me.NtbQRecuperada.DisabledBackColor = System.Drawing.Color.White
        Me.NtbQRecuperada.Location = New System.Drawing.Point(152, 48)
        Me.NtbQRecuperada.Name = "NtbQRecuperada"
        Me.NtbQRecuperada.Size = New System.Drawing.Size(88, 21)
        Me.NtbQRecuperada.TabIndex = 23
        '
        'LblQRechazada
        '
        Me.LblQRechazada.Location = New System.Drawing.Point(432, 20)
        Me.LblQRechazada.Name = "LblQRechazada"
        Me.LblQRechazada.Size = New System.Drawing.Size(133, 13)
        Me.LblQRechazada.TabIndex = 22
        Me.LblQRechazada.Text = "Nº Piezas Rechazadas"
        Me.LblQRechazada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbQRechazada
        '
        Me.TryDataBinding(Me.NtbQRechazada, New System.Windows.Forms.Binding("Value", Me, "QRechazada", True))
        Me.NtbQRechazada.DisabledBackColor = System.Drawing.Color.White
        Me.NtbQRechazada.Location = New System.Drawing.Point(576, 16)
        Me.NtbQRechazada.Name = "NtbQRechazada"
        Me.NtbQRechazada.Size = New System.Drawing.Size(80, 21)
        Me.NtbQRechazada.TabIndex = 24
        '
        'LblPorcentajeDef
        '
        Me.LblPorcentajeDef.Location = New System.Drawing.Point(432, 52)
        Me.LblPorcentajeDef.Name = "LblPorcentajeDef"
        Me.LblPorcentajeDef.Size = New System.Drawing.Size(77, 13)
        Me.LblPorcentajeDef.TabIndex = 23
        Me.LblPorcentajeDef.Text = "Defectuosas"
        Me.LblPorcentajeDef.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbPorcentajeDef
        '
        Me.NtbPorcentajeDef.DisabledBackColor = System.Drawing.Color.White
        Me.NtbPorcentajeDef.Enabled = False
        Me.NtbPorcentajeDef.Location = New System.Drawing.Point(576, 48)
        Me.NtbPorcentajeDef.Name = "NtbPorcentajeDef"
        Me.NtbPorcentajeDef.Size = New System.Drawing.Size(80, 21)
        Me.NtbPorcentajeDef.TabIndex = 25
        '
        'LblPorcentaje
        '
        Me.LblPorcentaje.Location = New System.Drawing.Point(659, 52)
        Me.LblPorcentaje.Name = "LblPorcentaje"
        Me.LblPorcentaje.Size = New System.Drawing.Size(19, 13)
        Me.LblPorcentaje.TabIndex = 24
        Me.LblPorcentaje.Text = "%"
        Me.LblPorcentaje.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmDetalleInc
        '
        Me.FrmDetalleInc.Controls.Add(Me.ULblOperario)
        Me.FrmDetalleInc.Controls.Add(Me.ULblCausaRechazo)
        Me.FrmDetalleInc.Controls.Add(Me.CmdTexto)
        Me.FrmDetalleInc.Controls.Add(Me.lblfwiCentro)
        Me.FrmDetalleInc.Controls.Add(Me.ULblCentro)
        Me.FrmDetalleInc.Controls.Add(Me.AdvCentro)
        Me.FrmDetalleInc.Controls.Add(Me.TxtDescIncidencia)
        Me.FrmDetalleInc.Controls.Add(Me.lblFwiIDArticulo)
        Me.FrmDetalleInc.Controls.Add(Me.ULblArticulo)
        Me.FrmDetalleInc.Controls.Add(Me.AdvArticulo)
        Me.FrmDetalleInc.Controls.Add(Me.lblLote)
        Me.FrmDetalleInc.Controls.Add(Me.lblfwiResponsable)
        Me.FrmDetalleInc.Controls.Add(Me.ULblResponsable)
        Me.FrmDetalleInc.Controls.Add(Me.AdvResponsable)
        Me.FrmDetalleInc.Controls.Add(Me.lblFwiIDLocalizacion)
        Me.FrmDetalleInc.Controls.Add(Me.UlblLocalizacion)
        Me.FrmDetalleInc.Controls.Add(Me.AdvLocalizacion)
        Me.FrmDetalleInc.Controls.Add(Me.lblfwiIDCausa)
        Me.FrmDetalleInc.Controls.Add(Me.ULblCausa)
        Me.FrmDetalleInc.Controls.Add(Me.AdvCausa)
        Me.FrmDetalleInc.Controls.Add(Me.lblfwiIDCuenta)
        Me.FrmDetalleInc.Controls.Add(Me.ULblCuenta)
        Me.FrmDetalleInc.Controls.Add(Me.AdvCuenta)
        Me.FrmDetalleInc.Controls.Add(Me.ChkControladoCalidad)
        Me.FrmDetalleInc.Controls.Add(Me.ChkControladoAdmon)
        Me.FrmDetalleInc.Controls.Add(Me.lblIDCausaRechazo)
        Me.FrmDetalleInc.Controls.Add(Me.AdvCausaRechazo)
        Me.FrmDetalleInc.Controls.Add(Me.lblUbicacion)
        Me.FrmDetalleInc.Controls.Add(Me.TxtUbicacion)
        Me.FrmDetalleInc.Controls.Add(Me.lblIDOperario)
        Me.FrmDetalleInc.Controls.Add(Me.AdvOperario)
        Me.FrmDetalleInc.Controls.Add(Me.LblDescIncidencia)
        Me.FrmDetalleInc.Controls.Add(Me.AdvLote)
        Me.FrmDetalleInc.Controls.Add(Me.advNSerie)
        Me.FrmDetalleInc.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmDetalleInc.Location = New System.Drawing.Point(0, 0)
        Me.FrmDetalleInc.Name = "FrmDetalleInc"
        Me.FrmDetalleInc.Size = New System.Drawing.Size(686, 234)
        Me.FrmDetalleInc.TabIndex = 8
        Me.FrmDetalleInc.TabStop = False
        Me.FrmDetalleInc.Text = "Datos Incidencia"
        '
        'ULblOperario
        '
        Me.TryDataBinding(Me.ULblOperario, New System.Windows.Forms.Binding("Text", Me.AdvOperario, "DescOperario", True))
        Me.ULblOperario.Location = New System.Drawing.Point(152, 88)
        Me.ULblOperario.Name = "ULblOperario"
        Me.ULblOperario.Size = New System.Drawing.Size(184, 23)
        Me.ULblOperario.TabIndex = 100
        Me.ULblOperario.UseMnemonic = False
        '
        'ULblCausaRechazo
        '
        Me.TryDataBinding(Me.ULblCausaRechazo, New System.Windows.Forms.Binding("Text", Me.AdvCausaRechazo, "DescCausaRechazo", True))
        Me.ULblCausaRechazo.Location = New System.Drawing.Point(488, 112)
        Me.ULblCausaRechazo.Name = "ULblCausaRechazo"
        Me.ULblCausaRechazo.Size = New System.Drawing.Size(190, 23)
        Me.ULblCausaRechazo.TabIndex = 95
        Me.ULblCausaRechazo.UseMnemonic = False
        '
        'CmdTexto
        '
        Me.CmdTexto.Location = New System.Drawing.Point(640, 204)
        Me.CmdTexto.Name = "CmdTexto"
        Me.CmdTexto.Size = New System.Drawing.Size(30, 24)
        Me.CmdTexto.TabIndex = 21
        Me.CmdTexto.Text = "..."
        '
        'lblfwiCentro
        '
        Me.lblfwiCentro.Location = New System.Drawing.Point(352, 93)
        Me.lblfwiCentro.Name = "lblfwiCentro"
        Me.lblfwiCentro.Size = New System.Drawing.Size(46, 13)
        Me.lblfwiCentro.TabIndex = 77
        Me.lblfwiCentro.Text = "Centro"
        Me.lblfwiCentro.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ULblCentro
        '
        Me.TryDataBinding(Me.ULblCentro, New System.Windows.Forms.Binding("Text", Me.AdvCentro, "DescCentro", True))
        Me.ULblCentro.Location = New System.Drawing.Point(488, 88)
        Me.ULblCentro.Name = "ULblCentro"
        Me.ULblCentro.Size = New System.Drawing.Size(190, 23)
        Me.ULblCentro.TabIndex = 78
        Me.ULblCentro.UseMnemonic = False
        '
        'AdvCentro
        '
        Me.TryDataBinding(Me.AdvCentro, New System.Windows.Forms.Binding("Text", Me, "IDCentro", True))
        Me.AdvCentro.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCentro.EntityName = "Centro"
        Me.AdvCentro.Location = New System.Drawing.Point(416, 88)
        Me.AdvCentro.Name = "AdvCentro"
        Me.AdvCentro.PrimaryDataFields = "IDCentro"
        Me.AdvCentro.SecondaryDataFields = "IDCentro"
        Me.AdvCentro.Size = New System.Drawing.Size(64, 23)
        Me.AdvCentro.TabIndex = 16
        '
        'TxtDescIncidencia
        '
        Me.TryDataBinding(Me.TxtDescIncidencia, New System.Windows.Forms.Binding("Text", Me, "DescIncidencia", True))
        Me.TxtDescIncidencia.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescIncidencia.Location = New System.Drawing.Point(8, 204)
        Me.TxtDescIncidencia.Name = "TxtDescIncidencia"
        Me.TxtDescIncidencia.Size = New System.Drawing.Size(624, 21)
        Me.TxtDescIncidencia.TabIndex = 20
        '
        'lblFwiIDArticulo
        '
        Me.lblFwiIDArticulo.Location = New System.Drawing.Point(8, 21)
        Me.lblFwiIDArticulo.Name = "lblFwiIDArticulo"
        Me.lblFwiIDArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblFwiIDArticulo.TabIndex = 80
        Me.lblFwiIDArticulo.Text = "Artículo"
        Me.lblFwiIDArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ULblArticulo
        '
        Me.TryDataBinding(Me.ULblArticulo, New System.Windows.Forms.Binding("Text", Me.AdvArticulo, "DescArticulo", True))
        Me.ULblArticulo.Location = New System.Drawing.Point(206, 17)
        Me.ULblArticulo.Name = "ULblArticulo"
        Me.ULblArticulo.Size = New System.Drawing.Size(472, 21)
        Me.ULblArticulo.TabIndex = 81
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
        Me.AdvArticulo.Size = New System.Drawing.Size(112, 23)
        Me.AdvArticulo.TabIndex = 8
        '
        'lblLote
        '
        Me.lblLote.Location = New System.Drawing.Point(8, 117)
        Me.lblLote.Name = "lblLote"
        Me.lblLote.Size = New System.Drawing.Size(31, 13)
        Me.lblLote.TabIndex = 82
        Me.lblLote.Text = "Lote"
        Me.lblLote.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblfwiResponsable
        '
        Me.lblfwiResponsable.Location = New System.Drawing.Point(8, 69)
        Me.lblfwiResponsable.Name = "lblfwiResponsable"
        Me.lblfwiResponsable.Size = New System.Drawing.Size(79, 13)
        Me.lblfwiResponsable.TabIndex = 84
        Me.lblfwiResponsable.Text = "Responsable"
        Me.lblfwiResponsable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ULblResponsable
        '
        Me.TryDataBinding(Me.ULblResponsable, New System.Windows.Forms.Binding("Text", Me.AdvResponsable, "DescResponsable", True))
        Me.ULblResponsable.Location = New System.Drawing.Point(152, 64)
        Me.ULblResponsable.Name = "ULblResponsable"
        Me.ULblResponsable.Size = New System.Drawing.Size(184, 23)
        Me.ULblResponsable.TabIndex = 85
        Me.ULblResponsable.UseMnemonic = False
        '
        'AdvResponsable
        '
        Me.TryDataBinding(Me.AdvResponsable, New System.Windows.Forms.Binding("Text", Me, "IDResponsable", True))
        Me.AdvResponsable.DisabledBackColor = System.Drawing.Color.White
        Me.AdvResponsable.EntityName = "Responsable"
        Me.AdvResponsable.Location = New System.Drawing.Point(88, 64)
        Me.AdvResponsable.Name = "AdvResponsable"
        Me.AdvResponsable.PrimaryDataFields = "IDResponsable"
        Me.AdvResponsable.SecondaryDataFields = "IDResponsable"
        Me.AdvResponsable.Size = New System.Drawing.Size(56, 23)
        Me.AdvResponsable.TabIndex = 10
        '
        'lblFwiIDLocalizacion
        '
        Me.lblFwiIDLocalizacion.Location = New System.Drawing.Point(8, 45)
        Me.lblFwiIDLocalizacion.Name = "lblFwiIDLocalizacion"
        Me.lblFwiIDLocalizacion.Size = New System.Drawing.Size(75, 13)
        Me.lblFwiIDLocalizacion.TabIndex = 86
        Me.lblFwiIDLocalizacion.Text = "Localización"
        Me.lblFwiIDLocalizacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UlblLocalizacion
        '
        Me.TryDataBinding(Me.UlblLocalizacion, New System.Windows.Forms.Binding("Text", Me.AdvLocalizacion, "DescLocalizacion", True))
        Me.UlblLocalizacion.Location = New System.Drawing.Point(152, 40)
        Me.UlblLocalizacion.Name = "UlblLocalizacion"
        Me.UlblLocalizacion.Size = New System.Drawing.Size(184, 23)
        Me.UlblLocalizacion.TabIndex = 87
        Me.UlblLocalizacion.UseMnemonic = False
        '
        'AdvLocalizacion
        '
        Me.TryDataBinding(Me.AdvLocalizacion, New System.Windows.Forms.Binding("Text", Me, "IDLocalizacion", True))
        Me.AdvLocalizacion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvLocalizacion.EntityName = "Localizacion"
        Me.AdvLocalizacion.Location = New System.Drawing.Point(88, 40)
        Me.AdvLocalizacion.Name = "AdvLocalizacion"
        Me.AdvLocalizacion.PrimaryDataFields = "IDLocalizacion"
        Me.AdvLocalizacion.SecondaryDataFields = "IDLocalizacion"
        Me.AdvLocalizacion.Size = New System.Drawing.Size(56, 23)
        Me.AdvLocalizacion.TabIndex = 9
        '
        'lblfwiIDCausa
        '
        Me.lblfwiIDCausa.Location = New System.Drawing.Point(352, 45)
        Me.lblfwiIDCausa.Name = "lblfwiIDCausa"
        Me.lblfwiIDCausa.Size = New System.Drawing.Size(43, 13)
        Me.lblfwiIDCausa.TabIndex = 89
        Me.lblfwiIDCausa.Text = "Causa"
        Me.lblfwiIDCausa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ULblCausa
        '
        Me.TryDataBinding(Me.ULblCausa, New System.Windows.Forms.Binding("Text", Me.AdvCausa, "DescCausa", True))
        Me.ULblCausa.Location = New System.Drawing.Point(488, 40)
        Me.ULblCausa.Name = "ULblCausa"
        Me.ULblCausa.Size = New System.Drawing.Size(190, 23)
        Me.ULblCausa.TabIndex = 90
        Me.ULblCausa.UseMnemonic = False
        '
        'AdvCausa
        '
        Me.TryDataBinding(Me.AdvCausa, New System.Windows.Forms.Binding("Text", Me, "IDCausa", True))
        Me.AdvCausa.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCausa.EntityName = "CausaNoCalidad"
        Me.AdvCausa.Location = New System.Drawing.Point(416, 40)
        Me.AdvCausa.Name = "AdvCausa"
        Me.AdvCausa.PrimaryDataFields = "IDCausa"
        Me.AdvCausa.SecondaryDataFields = "IDCausa"
        Me.AdvCausa.Size = New System.Drawing.Size(64, 23)
        Me.AdvCausa.TabIndex = 14
        '
        'lblfwiIDCuenta
        '
        Me.lblfwiIDCuenta.Location = New System.Drawing.Point(352, 69)
        Me.lblfwiIDCuenta.Name = "lblfwiIDCuenta"
        Me.lblfwiIDCuenta.Size = New System.Drawing.Size(48, 13)
        Me.lblfwiIDCuenta.TabIndex = 91
        Me.lblfwiIDCuenta.Text = "Cuenta"
        Me.lblfwiIDCuenta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ULblCuenta
        '
        Me.TryDataBinding(Me.ULblCuenta, New System.Windows.Forms.Binding("Text", Me.AdvCuenta, "DescCuenta", True))
        Me.ULblCuenta.Location = New System.Drawing.Point(488, 64)
        Me.ULblCuenta.Name = "ULblCuenta"
        Me.ULblCuenta.Size = New System.Drawing.Size(190, 23)
        Me.ULblCuenta.TabIndex = 92
        Me.ULblCuenta.UseMnemonic = False
        '
        'AdvCuenta
        '
        Me.TryDataBinding(Me.AdvCuenta, New System.Windows.Forms.Binding("Text", Me, "IDCuenta", True))
        Me.AdvCuenta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCuenta.EntityName = "CuentaNoCalidad"
        Me.AdvCuenta.Location = New System.Drawing.Point(416, 64)
        Me.AdvCuenta.Name = "AdvCuenta"
        Me.AdvCuenta.PrimaryDataFields = "IDCuenta"
        Me.AdvCuenta.SecondaryDataFields = "IDCuenta"
        Me.AdvCuenta.Size = New System.Drawing.Size(64, 23)
        Me.AdvCuenta.TabIndex = 15
        '
        'ChkControladoCalidad
        '
        Me.ChkControladoCalidad.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.ChkControladoCalidad, New System.Windows.Forms.Binding("BindableValue", Me, "ControladoCalidad", True))
        Me.ChkControladoCalidad.Location = New System.Drawing.Point(352, 144)
        Me.ChkControladoCalidad.Name = "ChkControladoCalidad"
        Me.ChkControladoCalidad.Size = New System.Drawing.Size(160, 19)
        Me.ChkControladoCalidad.TabIndex = 18
        Me.ChkControladoCalidad.Text = "Controlado Calidad"
        '
        'ChkControladoAdmon
        '
        Me.ChkControladoAdmon.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.ChkControladoAdmon, New System.Windows.Forms.Binding("BindableValue", Me, "ControladoAdmon", True))
        Me.ChkControladoAdmon.Location = New System.Drawing.Point(352, 168)
        Me.ChkControladoAdmon.Name = "ChkControladoAdmon"
        Me.ChkControladoAdmon.Size = New System.Drawing.Size(160, 19)
        Me.ChkControladoAdmon.TabIndex = 19
        Me.ChkControladoAdmon.Text = "Controlado Admon."
        '
        'lblIDCausaRechazo
        '
        Me.lblIDCausaRechazo.Location = New System.Drawing.Point(352, 117)
        Me.lblIDCausaRechazo.Name = "lblIDCausaRechazo"
        Me.lblIDCausaRechazo.Size = New System.Drawing.Size(55, 13)
        Me.lblIDCausaRechazo.TabIndex = 93
        Me.lblIDCausaRechazo.Text = "Rechazo"
        Me.lblIDCausaRechazo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvCausaRechazo
        '
        Me.TryDataBinding(Me.AdvCausaRechazo, New System.Windows.Forms.Binding("Text", Me, "IDCausaRechazo", True))
        Me.AdvCausaRechazo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCausaRechazo.EntityName = "CausaRechazo"
        Me.AdvCausaRechazo.Location = New System.Drawing.Point(416, 112)
        Me.AdvCausaRechazo.Name = "AdvCausaRechazo"
        Me.AdvCausaRechazo.PrimaryDataFields = "IDCausaRechazo"
        Me.AdvCausaRechazo.SecondaryDataFields = "IDCausaRechazo"
        Me.AdvCausaRechazo.Size = New System.Drawing.Size(64, 23)
        Me.AdvCausaRechazo.TabIndex = 17
        '
        'lblUbicacion
        '
        Me.lblUbicacion.Location = New System.Drawing.Point(8, 140)
        Me.lblUbicacion.Name = "lblUbicacion"
        Me.lblUbicacion.Size = New System.Drawing.Size(61, 13)
        Me.lblUbicacion.TabIndex = 96
        Me.lblUbicacion.Text = "Ubicación"
        Me.lblUbicacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtUbicacion
        '
        Me.TryDataBinding(Me.TxtUbicacion, New System.Windows.Forms.Binding("Text", Me, "Ubicacion", True))
        Me.TxtUbicacion.DisabledBackColor = System.Drawing.Color.White
        Me.TxtUbicacion.Location = New System.Drawing.Point(88, 136)
        Me.TxtUbicacion.Name = "TxtUbicacion"
        Me.TxtUbicacion.Size = New System.Drawing.Size(112, 21)
        Me.TxtUbicacion.TabIndex = 13
        '
        'lblIDOperario
        '
        Me.lblIDOperario.Location = New System.Drawing.Point(8, 93)
        Me.lblIDOperario.Name = "lblIDOperario"
        Me.lblIDOperario.Size = New System.Drawing.Size(57, 13)
        Me.lblIDOperario.TabIndex = 98
        Me.lblIDOperario.Text = "Operario"
        Me.lblIDOperario.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvOperario
        '
        Me.TryDataBinding(Me.AdvOperario, New System.Windows.Forms.Binding("Text", Me, "IDOperario", True))
        Me.AdvOperario.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOperario.EntityName = "Operario"
        Me.AdvOperario.Location = New System.Drawing.Point(88, 88)
        Me.AdvOperario.Name = "AdvOperario"
        Me.AdvOperario.PrimaryDataFields = "IDOperario"
        Me.AdvOperario.SecondaryDataFields = "IDOperario"
        Me.AdvOperario.Size = New System.Drawing.Size(56, 23)
        Me.AdvOperario.TabIndex = 11
        '
        'LblDescIncidencia
        '
        Me.LblDescIncidencia.Location = New System.Drawing.Point(8, 188)
        Me.LblDescIncidencia.Name = "LblDescIncidencia"
        Me.LblDescIncidencia.Size = New System.Drawing.Size(131, 13)
        Me.LblDescIncidencia.TabIndex = 79
        Me.LblDescIncidencia.Text = "Descripción Problema"
        Me.LblDescIncidencia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvLote
        '
        Me.TryDataBinding(Me.AdvLote, New System.Windows.Forms.Binding("Text", Me, "Lote", True))
        Me.AdvLote.DisabledBackColor = System.Drawing.Color.White
        Me.AdvLote.EntityName = "ArticuloAlmacenLote"
        Me.AdvLote.Location = New System.Drawing.Point(88, 112)
        Me.AdvLote.Name = "AdvLote"
        Me.AdvLote.PrimaryDataFields = "Lote"
        Me.AdvLote.SecondaryDataFields = "Lote"
        Me.AdvLote.Size = New System.Drawing.Size(112, 23)
        Me.AdvLote.TabIndex = 12
        '
        'advNSerie
        '
        Me.TryDataBinding(Me.advNSerie, New System.Windows.Forms.Binding("Text", Me, "Lote", True))
        Me.advNSerie.DisabledBackColor = System.Drawing.Color.White
        Me.advNSerie.EntityName = "ArticuloNSerie"
        Me.advNSerie.Location = New System.Drawing.Point(88, 112)
        Me.advNSerie.Name = "advNSerie"
        Me.advNSerie.PrimaryDataFields = "Lote"
        Me.advNSerie.SecondaryDataFields = "NSerie"
        Me.advNSerie.Size = New System.Drawing.Size(112, 23)
        Me.advNSerie.TabIndex = 12
        '
        'FrmDetalleInc3
        '
        Me.FrmDetalleInc3.Controls.Add(Me.AdvAlbDevol)
        Me.FrmDetalleInc3.Controls.Add(Me.CmdComentario)
        Me.FrmDetalleInc3.Controls.Add(Me.LblAlbaranDevolucion)
        Me.FrmDetalleInc3.Controls.Add(Me.ChkCerrada)
        Me.FrmDetalleInc3.Controls.Add(Me.TxtTextoCierre)
        Me.FrmDetalleInc3.Controls.Add(Me.LblIncidenciaProveedor)
        Me.FrmDetalleInc3.Controls.Add(Me.TxtIncidenciaProveedor)
        Me.FrmDetalleInc3.Controls.Add(Me.LblFechaCierre)
        Me.FrmDetalleInc3.Controls.Add(Me.ClbFechaCierre)
        Me.FrmDetalleInc3.Controls.Add(Me.LblTextoCierre)
        Me.FrmDetalleInc3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrmDetalleInc3.Location = New System.Drawing.Point(0, 346)
        Me.FrmDetalleInc3.Name = "FrmDetalleInc3"
        Me.FrmDetalleInc3.Size = New System.Drawing.Size(686, 124)
        Me.FrmDetalleInc3.TabIndex = 24
        Me.FrmDetalleInc3.TabStop = False
        Me.FrmDetalleInc3.Text = "Datos Cierre"
        '
        'AdvAlbDevol
        '
        Me.TryDataBinding(Me.AdvAlbDevol, New System.Windows.Forms.Binding("Value", Me, "IDAlbaranDevolucion", True))
        Me.AdvAlbDevol.DisabledBackColor = System.Drawing.Color.White
        Me.AdvAlbDevol.DisplayField = "NAlbaran"
        Me.AdvAlbDevol.EntityName = "AlbaranVentaCabecera"
        Me.AdvAlbDevol.Location = New System.Drawing.Point(152, 93)
        Me.AdvAlbDevol.Name = "AdvAlbDevol"
        Me.AdvAlbDevol.PrimaryDataFields = "IDAlbaranDevolucion"
        Me.AdvAlbDevol.SecondaryDataFields = "IDAlbaran"
        Me.AdvAlbDevol.Size = New System.Drawing.Size(216, 23)
        Me.AdvAlbDevol.TabIndex = 77
        '
        'CmdComentario
        '
        Me.CmdComentario.Location = New System.Drawing.Point(648, 57)
        Me.CmdComentario.Name = "CmdComentario"
        Me.CmdComentario.Size = New System.Drawing.Size(30, 25)
        Me.CmdComentario.TabIndex = 30
        Me.CmdComentario.Text = "..."
        '
        'LblAlbaranDevolucion
        '
        Me.LblAlbaranDevolucion.Location = New System.Drawing.Point(8, 93)
        Me.LblAlbaranDevolucion.Name = "LblAlbaranDevolucion"
        Me.LblAlbaranDevolucion.Size = New System.Drawing.Size(136, 13)
        Me.LblAlbaranDevolucion.TabIndex = 73
        Me.LblAlbaranDevolucion.Text = "Albarán de Devolución"
        Me.LblAlbaranDevolucion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkCerrada
        '
        Me.ChkCerrada.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.ChkCerrada, New System.Windows.Forms.Binding("BindableValue", Me, "Cerrada", True))
        Me.ChkCerrada.Location = New System.Drawing.Point(288, 16)
        Me.ChkCerrada.Name = "ChkCerrada"
        Me.ChkCerrada.Size = New System.Drawing.Size(96, 20)
        Me.ChkCerrada.TabIndex = 27
        Me.ChkCerrada.Text = "Cerrada"
        '
        'TxtTextoCierre
        '
        Me.TryDataBinding(Me.TxtTextoCierre, New System.Windows.Forms.Binding("Text", Me, "TextoCierre", True))
        Me.TxtTextoCierre.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTextoCierre.Location = New System.Drawing.Point(8, 61)
        Me.TxtTextoCierre.Name = "TxtTextoCierre"
        Me.TxtTextoCierre.Size = New System.Drawing.Size(632, 21)
        Me.TxtTextoCierre.TabIndex = 29
        '
        'LblIncidenciaProveedor
        '
        Me.LblIncidenciaProveedor.Location = New System.Drawing.Point(456, 16)
        Me.LblIncidenciaProveedor.Name = "LblIncidenciaProveedor"
        Me.LblIncidenciaProveedor.Size = New System.Drawing.Size(113, 13)
        Me.LblIncidenciaProveedor.TabIndex = 75
        Me.LblIncidenciaProveedor.Text = "Incidencia Externa"
        Me.LblIncidenciaProveedor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtIncidenciaProveedor
        '
        Me.TryDataBinding(Me.TxtIncidenciaProveedor, New System.Windows.Forms.Binding("Text", Me, "IDIncidenciaProveedor", True))
        Me.TxtIncidenciaProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.TxtIncidenciaProveedor.Location = New System.Drawing.Point(576, 16)
        Me.TxtIncidenciaProveedor.Name = "TxtIncidenciaProveedor"
        Me.TxtIncidenciaProveedor.Size = New System.Drawing.Size(102, 21)
        Me.TxtIncidenciaProveedor.TabIndex = 28
        '
        'LblFechaCierre
        '
        Me.LblFechaCierre.Location = New System.Drawing.Point(8, 16)
        Me.LblFechaCierre.Name = "LblFechaCierre"
        Me.LblFechaCierre.Size = New System.Drawing.Size(80, 13)
        Me.LblFechaCierre.TabIndex = 76
        Me.LblFechaCierre.Text = "Fecha Cierre"
        Me.LblFechaCierre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaCierre
        '
        Me.TryDataBinding(Me.ClbFechaCierre, New System.Windows.Forms.Binding("BindableValue", Me, "FechaCierre", True))
        Me.ClbFechaCierre.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaCierre.Location = New System.Drawing.Point(152, 16)
        Me.ClbFechaCierre.Name = "ClbFechaCierre"
        Me.ClbFechaCierre.Size = New System.Drawing.Size(88, 21)
        Me.ClbFechaCierre.TabIndex = 26
        '
        'LblTextoCierre
        '
        Me.LblTextoCierre.Location = New System.Drawing.Point(8, 45)
        Me.LblTextoCierre.Name = "LblTextoCierre"
        Me.LblTextoCierre.Size = New System.Drawing.Size(120, 13)
        Me.LblTextoCierre.TabIndex = 74
        Me.LblTextoCierre.Text = "Comentarios Cierre"
        Me.LblTextoCierre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPagepicGasto
        '
        Me.TabPagepicGasto.Controls.Add(Me.FrmGasto2)
        Me.TabPagepicGasto.Controls.Add(Me.FrmGasto1)
        Me.TabPagepicGasto.Key = "Gastos"
        Me.TabPagepicGasto.Location = New System.Drawing.Point(1, 21)
        Me.TabPagepicGasto.Name = "TabPagepicGasto"
        Me.TabPagepicGasto.Size = New System.Drawing.Size(686, 470)
        Me.TabPagepicGasto.TabStop = True
        Me.TabPagepicGasto.Text = "Gastos"
        '
        'FrmGasto2
        '
        Me.FrmGasto2.Controls.Add(Me.TxtTextoRecuperacion)
        Me.FrmGasto2.Controls.Add(Me.lblfwiImporteAbono)
        Me.FrmGasto2.Controls.Add(Me.fwiImporteAbono)
        Me.FrmGasto2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmGasto2.Location = New System.Drawing.Point(0, 230)
        Me.FrmGasto2.Name = "FrmGasto2"
        Me.FrmGasto2.Size = New System.Drawing.Size(686, 240)
        Me.FrmGasto2.TabIndex = 42
        Me.FrmGasto2.TabStop = False
        Me.FrmGasto2.Text = "Comentarios Recuperación"
        '
        'TxtTextoRecuperacion
        '
        Me.TryDataBinding(Me.TxtTextoRecuperacion, New System.Windows.Forms.Binding("Text", Me, "TextoRecuperacion", True))
        Me.TxtTextoRecuperacion.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTextoRecuperacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtTextoRecuperacion.Location = New System.Drawing.Point(3, 17)
        Me.TxtTextoRecuperacion.Multiline = True
        Me.TxtTextoRecuperacion.Name = "TxtTextoRecuperacion"
        Me.TxtTextoRecuperacion.Size = New System.Drawing.Size(680, 220)
        Me.TxtTextoRecuperacion.TabIndex = 43
        '
        'lblfwiImporteAbono
        '
        Me.lblfwiImporteAbono.Location = New System.Drawing.Point(499, 94)
        Me.lblfwiImporteAbono.Name = "lblfwiImporteAbono"
        Me.lblfwiImporteAbono.Size = New System.Drawing.Size(43, 13)
        Me.lblfwiImporteAbono.TabIndex = 44
        Me.lblfwiImporteAbono.Text = "Abono"
        '
        'fwiImporteAbono
        '
        Me.TryDataBinding(Me.fwiImporteAbono, New System.Windows.Forms.Binding("Value", Me, "ImporteAbono", True))
        Me.fwiImporteAbono.DisabledBackColor = System.Drawing.Color.White
        Me.fwiImporteAbono.Location = New System.Drawing.Point(546, 94)
        Me.fwiImporteAbono.Name = "fwiImporteAbono"
        Me.fwiImporteAbono.Size = New System.Drawing.Size(100, 21)
        Me.fwiImporteAbono.TabIndex = 62
        '
        'FrmGasto1
        '
        Me.FrmGasto1.Controls.Add(Me.LblSimMoneda)
        Me.FrmGasto1.Controls.Add(Me.Line4)
        Me.FrmGasto1.Controls.Add(Me.Line5)
        Me.FrmGasto1.Controls.Add(Me.Line6)
        Me.FrmGasto1.Controls.Add(Me.Line2)
        Me.FrmGasto1.Controls.Add(Me.Line1)
        Me.FrmGasto1.Controls.Add(Me.Line3)
        Me.FrmGasto1.Controls.Add(Me.LblHoSelec)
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
        Me.FrmGasto1.Controls.Add(Me.LblHoRecup)
        Me.FrmGasto1.Controls.Add(Me.NtbCosteTransporte)
        Me.FrmGasto1.Controls.Add(Me.LblOtrosCostes)
        Me.FrmGasto1.Controls.Add(Me.LblCosteTransporte)
        Me.FrmGasto1.Controls.Add(Me.LblTotalGastos)
        Me.FrmGasto1.Controls.Add(Me.NtbTotalPieza)
        Me.FrmGasto1.Controls.Add(Me.NtbTotalSeleccion)
        Me.FrmGasto1.Controls.Add(Me.NtbTotalRecuperacion)
        Me.FrmGasto1.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmGasto1.Location = New System.Drawing.Point(0, 0)
        Me.FrmGasto1.Name = "FrmGasto1"
        Me.FrmGasto1.Size = New System.Drawing.Size(686, 230)
        Me.FrmGasto1.TabIndex = 29
        Me.FrmGasto1.TabStop = False
        Me.FrmGasto1.Text = "Datos Gastos"
        '
        'LblSimMoneda
        '
        Me.LblSimMoneda.Location = New System.Drawing.Point(640, 192)
        Me.LblSimMoneda.Name = "LblSimMoneda"
        Me.LblSimMoneda.Size = New System.Drawing.Size(24, 21)
        Me.LblSimMoneda.TabIndex = 45
        Me.LblSimMoneda.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Line4
        '
        Me.Line4.Location = New System.Drawing.Point(294, 176)
        Me.Line4.Name = "Line4"
        Me.Line4.Size = New System.Drawing.Size(233, 2)
        Me.Line4.TabIndex = 0
        '
        'Line5
        '
        Me.Line5.Location = New System.Drawing.Point(295, 149)
        Me.Line5.Name = "Line5"
        Me.Line5.Size = New System.Drawing.Size(233, 2)
        Me.Line5.TabIndex = 1
        '
        'Line6
        '
        Me.Line6.Location = New System.Drawing.Point(400, 123)
        Me.Line6.Name = "Line6"
        Me.Line6.Size = New System.Drawing.Size(127, 2)
        Me.Line6.TabIndex = 2
        '
        'Line2
        '
        Me.Line2.Location = New System.Drawing.Point(400, 94)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(127, 2)
        Me.Line2.TabIndex = 3
        '
        'Line1
        '
        Me.Line1.Location = New System.Drawing.Point(400, 56)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(127, 2)
        Me.Line1.TabIndex = 4
        '
        'Line3
        '
        Me.Line3.Location = New System.Drawing.Point(294, 213)
        Me.Line3.Name = "Line3"
        Me.Line3.Size = New System.Drawing.Size(230, 2)
        Me.Line3.TabIndex = 5
        '
        'LblHoSelec
        '
        Me.LblHoSelec.Location = New System.Drawing.Point(399, 104)
        Me.LblHoSelec.Name = "LblHoSelec"
        Me.LblHoSelec.Size = New System.Drawing.Size(43, 13)
        Me.LblHoSelec.TabIndex = 6
        Me.LblHoSelec.Text = "/ Hora"
        Me.LblHoSelec.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblQPieza
        '
        Me.LblQPieza.Location = New System.Drawing.Point(24, 16)
        Me.LblQPieza.Name = "LblQPieza"
        Me.LblQPieza.Size = New System.Drawing.Size(175, 13)
        Me.LblQPieza.TabIndex = 7
        Me.LblQPieza.Text = "Seleccionadas / Recuperadas"
        Me.LblQPieza.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbQPieza
        '
        Me.TryDataBinding(Me.NtbQPieza, New System.Windows.Forms.Binding("Value", Me, "QPieza", True))
        Me.NtbQPieza.DisabledBackColor = System.Drawing.Color.White
        Me.NtbQPieza.Location = New System.Drawing.Point(24, 40)
        Me.NtbQPieza.Name = "NtbQPieza"
        Me.NtbQPieza.Size = New System.Drawing.Size(104, 21)
        Me.NtbQPieza.TabIndex = 33
        '
        'LblPrecioPieza
        '
        Me.LblPrecioPieza.Location = New System.Drawing.Point(224, 40)
        Me.LblPrecioPieza.Name = "LblPrecioPieza"
        Me.LblPrecioPieza.Size = New System.Drawing.Size(76, 13)
        Me.LblPrecioPieza.TabIndex = 31
        Me.LblPrecioPieza.Text = "Precio Pieza"
        Me.LblPrecioPieza.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NtbPrecioPieza
        '
        Me.TryDataBinding(Me.NtbPrecioPieza, New System.Windows.Forms.Binding("Value", Me, "PrecioPieza", True))
        Me.NtbPrecioPieza.DisabledBackColor = System.Drawing.Color.White
        Me.NtbPrecioPieza.Location = New System.Drawing.Point(312, 40)
        Me.NtbPrecioPieza.Name = "NtbPrecioPieza"
        Me.NtbPrecioPieza.Size = New System.Drawing.Size(80, 21)
        Me.NtbPrecioPieza.TabIndex = 36
        '
        'LblQTiempoSeleccion
        '
        Me.LblQTiempoSeleccion.Location = New System.Drawing.Point(24, 144)
        Me.LblQTiempoSeleccion.Name = "LblQTiempoSeleccion"
        Me.LblQTiempoSeleccion.Size = New System.Drawing.Size(98, 13)
        Me.LblQTiempoSeleccion.TabIndex = 32
        Me.LblQTiempoSeleccion.Text = "Horas Selección"
        Me.LblQTiempoSeleccion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbQTiempoSeleccion
        '
        Me.TryDataBinding(Me.NtbQTiempoSeleccion, New System.Windows.Forms.Binding("Value", Me, "QTiempoSeleccion", True))
        Me.NtbQTiempoSeleccion.DisabledBackColor = System.Drawing.Color.White
        Me.NtbQTiempoSeleccion.Location = New System.Drawing.Point(24, 168)
        Me.NtbQTiempoSeleccion.Name = "NtbQTiempoSeleccion"
        Me.NtbQTiempoSeleccion.Size = New System.Drawing.Size(104, 21)
        Me.NtbQTiempoSeleccion.TabIndex = 35
        '
        'LblQTiempoRecuperacion
        '
        Me.LblQTiempoRecuperacion.Location = New System.Drawing.Point(24, 80)
        Me.LblQTiempoRecuperacion.Name = "LblQTiempoRecuperacion"
        Me.LblQTiempoRecuperacion.Size = New System.Drawing.Size(121, 13)
        Me.LblQTiempoRecuperacion.TabIndex = 37
        Me.LblQTiempoRecuperacion.Text = "Horas Recuperación"
        Me.LblQTiempoRecuperacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbQTiempoRecuperacion
        '
        Me.TryDataBinding(Me.NtbQTiempoRecuperacion, New System.Windows.Forms.Binding("Value", Me, "QTiempoRecuperacion", True))
        Me.NtbQTiempoRecuperacion.DisabledBackColor = System.Drawing.Color.White
        Me.NtbQTiempoRecuperacion.Location = New System.Drawing.Point(24, 104)
        Me.NtbQTiempoRecuperacion.Name = "NtbQTiempoRecuperacion"
        Me.NtbQTiempoRecuperacion.Size = New System.Drawing.Size(104, 21)
        Me.NtbQTiempoRecuperacion.TabIndex = 34
        '
        'NtbOtrosCostes
        '
        Me.TryDataBinding(Me.NtbOtrosCostes, New System.Windows.Forms.Binding("Value", Me, "OtrosCostes", True))
        Me.NtbOtrosCostes.DisabledBackColor = System.Drawing.Color.White
        Me.NtbOtrosCostes.Location = New System.Drawing.Point(533, 154)
        Me.NtbOtrosCostes.Name = "NtbOtrosCostes"
        Me.NtbOtrosCostes.Size = New System.Drawing.Size(100, 21)
        Me.NtbOtrosCostes.TabIndex = 43
        '
        'LblPrecioRecuperacion
        '
        Me.LblPrecioRecuperacion.Location = New System.Drawing.Point(184, 74)
        Me.LblPrecioRecuperacion.Name = "LblPrecioRecuperacion"
        Me.LblPrecioRecuperacion.Size = New System.Drawing.Size(123, 13)
        Me.LblPrecioRecuperacion.TabIndex = 41
        Me.LblPrecioRecuperacion.Text = "Precio Recuperación"
        Me.LblPrecioRecuperacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbPrecioRecuperacion
        '
        Me.TryDataBinding(Me.NtbPrecioRecuperacion, New System.Windows.Forms.Binding("Value", Me, "PrecioRecuperacion", True))
        Me.NtbPrecioRecuperacion.DisabledBackColor = System.Drawing.Color.White
        Me.NtbPrecioRecuperacion.Location = New System.Drawing.Point(312, 72)
        Me.NtbPrecioRecuperacion.Name = "NtbPrecioRecuperacion"
        Me.NtbPrecioRecuperacion.Size = New System.Drawing.Size(80, 21)
        Me.NtbPrecioRecuperacion.TabIndex = 38
        '
        'LblPrecioSeleccion
        '
        Me.LblPrecioSeleccion.Location = New System.Drawing.Point(200, 104)
        Me.LblPrecioSeleccion.Name = "LblPrecioSeleccion"
        Me.LblPrecioSeleccion.Size = New System.Drawing.Size(100, 13)
        Me.LblPrecioSeleccion.TabIndex = 42
        Me.LblPrecioSeleccion.Text = "Precio Selección"
        Me.LblPrecioSeleccion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NtbPrecioSeleccion
        '
        Me.TryDataBinding(Me.NtbPrecioSeleccion, New System.Windows.Forms.Binding("Value", Me, "PrecioSeleccion", True))
        Me.NtbPrecioSeleccion.DisabledBackColor = System.Drawing.Color.White
        Me.NtbPrecioSeleccion.Location = New System.Drawing.Point(312, 104)
        Me.NtbPrecioSeleccion.Name = "NtbPrecioSeleccion"
        Me.NtbPrecioSeleccion.Size = New System.Drawing.Size(80, 21)
        Me.NtbPrecioSeleccion.TabIndex = 40
        '
        'NtbTotalGasto
        '
        Me.NtbTotalGasto.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTotalGasto.Enabled = False
        Me.NtbTotalGasto.Location = New System.Drawing.Point(533, 193)
        Me.NtbTotalGasto.Name = "NtbTotalGasto"
        Me.NtbTotalGasto.Size = New System.Drawing.Size(99, 21)
        Me.NtbTotalGasto.TabIndex = 44
        '
        'LblHoRecup
        '
        Me.LblHoRecup.Location = New System.Drawing.Point(399, 76)
        Me.LblHoRecup.Name = "LblHoRecup"
        Me.LblHoRecup.Size = New System.Drawing.Size(43, 13)
        Me.LblHoRecup.TabIndex = 43
        Me.LblHoRecup.Text = "/ Hora"
        Me.LblHoRecup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbCosteTransporte
        '
        Me.TryDataBinding(Me.NtbCosteTransporte, New System.Windows.Forms.Binding("Value", Me, "CosteTransporte", True))
        Me.NtbCosteTransporte.DisabledBackColor = System.Drawing.Color.White
        Me.NtbCosteTransporte.Location = New System.Drawing.Point(533, 128)
        Me.NtbCosteTransporte.Name = "NtbCosteTransporte"
        Me.NtbCosteTransporte.Size = New System.Drawing.Size(100, 21)
        Me.NtbCosteTransporte.TabIndex = 42
        '
        'LblOtrosCostes
        '
        Me.LblOtrosCostes.Location = New System.Drawing.Point(216, 160)
        Me.LblOtrosCostes.Name = "LblOtrosCostes"
        Me.LblOtrosCostes.Size = New System.Drawing.Size(81, 13)
        Me.LblOtrosCostes.TabIndex = 44
        Me.LblOtrosCostes.Text = "Otros Costes"
        Me.LblOtrosCostes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblCosteTransporte
        '
        Me.LblCosteTransporte.Location = New System.Drawing.Point(184, 136)
        Me.LblCosteTransporte.Name = "LblCosteTransporte"
        Me.LblCosteTransporte.Size = New System.Drawing.Size(105, 13)
        Me.LblCosteTransporte.TabIndex = 45
        Me.LblCosteTransporte.Text = "Coste Transporte"
        Me.LblCosteTransporte.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTotalGastos
        '
        Me.LblTotalGastos.Location = New System.Drawing.Point(216, 200)
        Me.LblTotalGastos.Name = "LblTotalGastos"
        Me.LblTotalGastos.Size = New System.Drawing.Size(71, 13)
        Me.LblTotalGastos.TabIndex = 46
        Me.LblTotalGastos.Text = "Total Gasto"
        Me.LblTotalGastos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NtbTotalPieza
        '
        Me.NtbTotalPieza.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTotalPieza.Enabled = False
        Me.NtbTotalPieza.Location = New System.Drawing.Point(533, 40)
        Me.NtbTotalPieza.Name = "NtbTotalPieza"
        Me.NtbTotalPieza.Size = New System.Drawing.Size(100, 21)
        Me.NtbTotalPieza.TabIndex = 37
        '
        'NtbTotalSeleccion
        '
        Me.NtbTotalSeleccion.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTotalSeleccion.Enabled = False
        Me.NtbTotalSeleccion.Location = New System.Drawing.Point(533, 104)
        Me.NtbTotalSeleccion.Name = "NtbTotalSeleccion"
        Me.NtbTotalSeleccion.Size = New System.Drawing.Size(100, 21)
        Me.NtbTotalSeleccion.TabIndex = 41
        '
        'NtbTotalRecuperacion
        '
        Me.NtbTotalRecuperacion.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTotalRecuperacion.Enabled = False
        Me.NtbTotalRecuperacion.Location = New System.Drawing.Point(533, 74)
        Me.NtbTotalRecuperacion.Name = "NtbTotalRecuperacion"
        Me.NtbTotalRecuperacion.Size = New System.Drawing.Size(100, 21)
        Me.NtbTotalRecuperacion.TabIndex = 39
        '
        'TabPagepicProtocolo
        '
        Me.TabPagepicProtocolo.Controls.Add(Me.GridProtocolo)
        Me.TabPagepicProtocolo.Key = "Protocolo"
        Me.TabPagepicProtocolo.Location = New System.Drawing.Point(1, 21)
        Me.TabPagepicProtocolo.Name = "TabPagepicProtocolo"
        Me.TabPagepicProtocolo.Size = New System.Drawing.Size(686, 470)
        Me.TabPagepicProtocolo.TabStop = True
        Me.TabPagepicProtocolo.Text = "Protocolo Actuación"
        '
        'GridProtocolo
        '
        GridProtocolo_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridProtocolo_DesignTimeLayout_Reference_0.Instance"), Object)
        GridProtocolo_DesignTimeLayout_Reference_1.Instance = CType(resources.GetObject("GridProtocolo_DesignTimeLayout_Reference_1.Instance"), Object)
        GridProtocolo_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridProtocolo_DesignTimeLayout_Reference_0, GridProtocolo_DesignTimeLayout_Reference_1})
        GridProtocolo_DesignTimeLayout.LayoutString = resources.GetString("GridProtocolo_DesignTimeLayout.LayoutString")
        Me.GridProtocolo.DesignTimeLayout = GridProtocolo_DesignTimeLayout
        Me.GridProtocolo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridProtocolo.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridProtocolo.EntityName = "IncidenciaInternaProtocolo"
        Me.GridProtocolo.ImageList = Me.ImageList1
        Me.GridProtocolo.Location = New System.Drawing.Point(0, 0)
        Me.GridProtocolo.Name = "GridProtocolo"
        Me.GridProtocolo.PrimaryDataFields = "IDIncidencia"
        Me.GridProtocolo.SecondaryDataFields = "IDIncidencia"
        Me.GridProtocolo.Size = New System.Drawing.Size(686, 470)
        Me.GridProtocolo.TabIndex = 44
        Me.GridProtocolo.ViewName = "vFrmIncidenciaInternaProtocolo"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder_edit.ico")
        Me.ImageList1.Images.SetKeyName(1, "form_blue.ico")
        Me.ImageList1.Images.SetKeyName(2, "form_yellow.ico")
        '
        'TabPagepicSeguimiento
        '
        Me.TabPagepicSeguimiento.Controls.Add(Me.GridSeg)
        Me.TabPagepicSeguimiento.Key = "Seguimiento"
        Me.TabPagepicSeguimiento.Location = New System.Drawing.Point(1, 21)
        Me.TabPagepicSeguimiento.Name = "TabPagepicSeguimiento"
        Me.TabPagepicSeguimiento.Size = New System.Drawing.Size(686, 470)
        Me.TabPagepicSeguimiento.TabStop = True
        Me.TabPagepicSeguimiento.Text = "Seguimiento Producción"
        '
        'GridSeg
        '
        Me.GridSeg.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GridSeg.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GridSeg.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        GridSeg_DesignTimeLayout.LayoutString = resources.GetString("GridSeg_DesignTimeLayout.LayoutString")
        Me.GridSeg.DesignTimeLayout = GridSeg_DesignTimeLayout
        Me.GridSeg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridSeg.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridSeg.EntityName = "OFControl"
        Me.GridSeg.Location = New System.Drawing.Point(0, 0)
        Me.GridSeg.Name = "GridSeg"
        Me.GridSeg.PrimaryDataFields = "IDIncidencia"
        Me.GridSeg.SecondaryDataFields = "IDIncidencia"
        Me.GridSeg.Size = New System.Drawing.Size(686, 470)
        Me.GridSeg.TabIndex = 45
        Me.GridSeg.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridSeg.ViewName = "vFrmIncidenciaInternaSeguimiento"
        '
        'TabPagepicAccion
        '
        Me.TabPagepicAccion.Controls.Add(Me.GridAccion)
        Me.TabPagepicAccion.Key = "Acciones"
        Me.TabPagepicAccion.Location = New System.Drawing.Point(1, 21)
        Me.TabPagepicAccion.Name = "TabPagepicAccion"
        Me.TabPagepicAccion.Size = New System.Drawing.Size(686, 470)
        Me.TabPagepicAccion.TabStop = True
        Me.TabPagepicAccion.Text = "Acciones Correctoras"
        '
        'GridAccion
        '
        GridAccion_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridAccion_DesignTimeLayout_Reference_0.Instance"), Object)
        GridAccion_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridAccion_DesignTimeLayout_Reference_0})
        GridAccion_DesignTimeLayout.LayoutString = resources.GetString("GridAccion_DesignTimeLayout.LayoutString")
        Me.GridAccion.DesignTimeLayout = GridAccion_DesignTimeLayout
        Me.GridAccion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridAccion.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridAccion.EntityName = "IncidenciaInternaAccion"
        Me.GridAccion.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridAccion.ImageList = Me.ImageList1
        Me.GridAccion.Location = New System.Drawing.Point(0, 0)
        Me.GridAccion.Name = "GridAccion"
        Me.GridAccion.PrimaryDataFields = "IDIncidencia"
        Me.GridAccion.SecondaryDataFields = "IDIncidencia"
        Me.GridAccion.Size = New System.Drawing.Size(686, 470)
        Me.GridAccion.TabIndex = 46
        Me.GridAccion.ViewName = Nothing
        '
        'TabPagepicInfo
        '
        Me.TabPagepicInfo.Controls.Add(Me.TxtObservaciones)
        Me.TabPagepicInfo.Controls.Add(Me.Label1)
        Me.TabPagepicInfo.Key = "InfoAdicional"
        Me.TabPagepicInfo.Location = New System.Drawing.Point(1, 21)
        Me.TabPagepicInfo.Name = "TabPagepicInfo"
        Me.TabPagepicInfo.Size = New System.Drawing.Size(686, 470)
        Me.TabPagepicInfo.TabStop = True
        Me.TabPagepicInfo.Text = "Informacion Adicional"
        '
        'TxtObservaciones
        '
        Me.TryDataBinding(Me.TxtObservaciones, New System.Windows.Forms.Binding("Text", Me, "Texto", True))
        Me.TxtObservaciones.DisabledBackColor = System.Drawing.Color.White
        Me.TxtObservaciones.Location = New System.Drawing.Point(8, 24)
        Me.TxtObservaciones.Multiline = True
        Me.TxtObservaciones.Name = "TxtObservaciones"
        Me.TxtObservaciones.Size = New System.Drawing.Size(672, 216)
        Me.TxtObservaciones.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Observaciones"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PnlCabecera
        '
        Me.PnlCabecera.Controls.Add(Me.FrmCabecera2)
        Me.PnlCabecera.Controls.Add(Me.FrmCabecera)
        Me.PnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PnlCabecera.Name = "PnlCabecera"
        Me.PnlCabecera.Size = New System.Drawing.Size(688, 104)
        Me.PnlCabecera.TabIndex = 61
        '
        'FrmCabecera2
        '
        Me.FrmCabecera2.Controls.Add(Me.ClbFechaAlbaran)
        Me.FrmCabecera2.Controls.Add(Me.LblAlbaran)
        Me.FrmCabecera2.Controls.Add(Me.LblFechaAlbaran)
        Me.FrmCabecera2.Controls.Add(Me.TxtLineaAlbaran)
        Me.FrmCabecera2.Controls.Add(Me.AdvAlbaran)
        Me.FrmCabecera2.Controls.Add(Me.LblCliente)
        Me.FrmCabecera2.Controls.Add(Me.ULblCliente)
        Me.FrmCabecera2.Controls.Add(Me.AdvCliente)
        Me.FrmCabecera2.Controls.Add(Me.LblNOrden)
        Me.FrmCabecera2.Controls.Add(Me.AdvNOrden)
        Me.FrmCabecera2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmCabecera2.Location = New System.Drawing.Point(235, 0)
        Me.FrmCabecera2.Name = "FrmCabecera2"
        Me.FrmCabecera2.Size = New System.Drawing.Size(453, 104)
        Me.FrmCabecera2.TabIndex = 53
        Me.FrmCabecera2.TabStop = False
        '
        'ClbFechaAlbaran
        '
        Me.TryDataBinding(Me.ClbFechaAlbaran, New System.Windows.Forms.Binding("BindableValue", Me.AdvAlbaran, "FechaAlbaran", True))
        Me.ClbFechaAlbaran.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaAlbaran.Enabled = False
        Me.ClbFechaAlbaran.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.ClbFechaAlbaran.Location = New System.Drawing.Point(312, 15)
        Me.ClbFechaAlbaran.Name = "ClbFechaAlbaran"
        Me.ClbFechaAlbaran.ReadOnly = True
        Me.ClbFechaAlbaran.ShowDropDown = False
        Me.ClbFechaAlbaran.Size = New System.Drawing.Size(88, 21)
        Me.ClbFechaAlbaran.TabIndex = 86
        '
        'LblAlbaran
        '
        Me.LblAlbaran.Location = New System.Drawing.Point(8, 19)
        Me.LblAlbaran.Name = "LblAlbaran"
        Me.LblAlbaran.Size = New System.Drawing.Size(51, 13)
        Me.LblAlbaran.TabIndex = 85
        Me.LblAlbaran.Text = "Albarán"
        Me.LblAlbaran.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFechaAlbaran
        '
        Me.LblFechaAlbaran.Location = New System.Drawing.Point(218, 19)
        Me.LblFechaAlbaran.Name = "LblFechaAlbaran"
        Me.LblFechaAlbaran.Size = New System.Drawing.Size(88, 13)
        Me.LblFechaAlbaran.TabIndex = 84
        Me.LblFechaAlbaran.Text = "Fecha Albarán"
        Me.LblFechaAlbaran.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtLineaAlbaran
        '
        Me.TryDataBinding(Me.TxtLineaAlbaran, New System.Windows.Forms.Binding("Text", Me, "IDLineaAlbaran", True))
        Me.TxtLineaAlbaran.DisabledBackColor = System.Drawing.Color.White
        Me.TxtLineaAlbaran.Location = New System.Drawing.Point(336, 72)
        Me.TxtLineaAlbaran.Name = "TxtLineaAlbaran"
        Me.TxtLineaAlbaran.Size = New System.Drawing.Size(92, 21)
        Me.TxtLineaAlbaran.TabIndex = 7
        Me.TxtLineaAlbaran.Visible = False
        '
        'AdvAlbaran
        '
        Me.TryDataBinding(Me.AdvAlbaran, New System.Windows.Forms.Binding("Value", Me, "IDLineaAlbaran", True))
        Me.AdvAlbaran.DisabledBackColor = System.Drawing.Color.White
        Me.AdvAlbaran.DisplayField = "NAlbaran"
        Me.AdvAlbaran.EntityName = "AlbaranVentaLinea"
        Me.AdvAlbaran.Location = New System.Drawing.Point(72, 14)
        Me.AdvAlbaran.Name = "AdvAlbaran"
        Me.AdvAlbaran.PrimaryDataFields = "IDLineaAlbaran"
        Me.AdvAlbaran.SecondaryDataFields = "IDLineaAlbaran"
        Me.AdvAlbaran.Size = New System.Drawing.Size(128, 23)
        Me.AdvAlbaran.TabIndex = 3
        Me.AdvAlbaran.ViewName = "advAlbaranVentaLinea"
        '
        'LblCliente
        '
        Me.LblCliente.Location = New System.Drawing.Point(8, 49)
        Me.LblCliente.Name = "LblCliente"
        Me.LblCliente.Size = New System.Drawing.Size(47, 13)
        Me.LblCliente.TabIndex = 78
        Me.LblCliente.Text = "Cliente"
        Me.LblCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ULblCliente
        '
        Me.TryDataBinding(Me.ULblCliente, New System.Windows.Forms.Binding("Text", Me.AdvCliente, "DescCliente", True))
        Me.ULblCliente.Location = New System.Drawing.Point(201, 43)
        Me.ULblCliente.Name = "ULblCliente"
        Me.ULblCliente.Size = New System.Drawing.Size(243, 24)
        Me.ULblCliente.TabIndex = 79
        Me.ULblCliente.UseMnemonic = False
        '
        'AdvCliente
        '
        Me.TryDataBinding(Me.AdvCliente, New System.Windows.Forms.Binding("Text", Me, "IDCliente", True))
        Me.AdvCliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCliente.EntityName = "Cliente"
        Me.AdvCliente.Location = New System.Drawing.Point(72, 43)
        Me.AdvCliente.Name = "AdvCliente"
        Me.AdvCliente.PrimaryDataFields = "IDCliente"
        Me.AdvCliente.SecondaryDataFields = "IDCliente"
        Me.AdvCliente.Size = New System.Drawing.Size(128, 23)
        Me.AdvCliente.TabIndex = 4
        '
        'LblNOrden
        '
        Me.LblNOrden.Location = New System.Drawing.Point(8, 77)
        Me.LblNOrden.Name = "LblNOrden"
        Me.LblNOrden.Size = New System.Drawing.Size(60, 13)
        Me.LblNOrden.TabIndex = 80
        Me.LblNOrden.Text = "Nº Orden"
        Me.LblNOrden.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvNOrden
        '
        Me.TryDataBinding(Me.AdvNOrden, New System.Windows.Forms.Binding("Value", Me, "IDOrden", True))
        Me.AdvNOrden.DisabledBackColor = System.Drawing.Color.White
        Me.AdvNOrden.DisplayField = "NOrden"
        Me.AdvNOrden.EntityName = "OrdenRuta"
        Me.AdvNOrden.Location = New System.Drawing.Point(72, 72)
        Me.AdvNOrden.Name = "AdvNOrden"
        Me.AdvNOrden.PrimaryDataFields = "IDOrden"
        Me.AdvNOrden.SecondaryDataFields = "IDOrden"
        Me.AdvNOrden.Size = New System.Drawing.Size(128, 23)
        Me.AdvNOrden.TabIndex = 5
        '
        'FrmCabecera
        '
        Me.FrmCabecera.Controls.Add(Me.txtSuReclamacion)
        Me.FrmCabecera.Controls.Add(Me.LblSuReclamacion)
        Me.FrmCabecera.Controls.Add(Me.LblIncidencia)
        Me.FrmCabecera.Controls.Add(Me.CntIncidencia)
        Me.FrmCabecera.Controls.Add(Me.LblFechaIncidencia)
        Me.FrmCabecera.Controls.Add(Me.ClbFechaIncidencia)
        Me.FrmCabecera.Dock = System.Windows.Forms.DockStyle.Left
        Me.FrmCabecera.Location = New System.Drawing.Point(0, 0)
        Me.FrmCabecera.Name = "FrmCabecera"
        Me.FrmCabecera.Size = New System.Drawing.Size(235, 104)
        Me.FrmCabecera.TabIndex = 52
        Me.FrmCabecera.TabStop = False
        '
        'txtSuReclamacion
        '
        Me.TryDataBinding(Me.txtSuReclamacion, New System.Windows.Forms.Binding("Text", Me, "SuReclamacion", True))
        Me.txtSuReclamacion.DisabledBackColor = System.Drawing.Color.White
        Me.txtSuReclamacion.Location = New System.Drawing.Point(128, 72)
        Me.txtSuReclamacion.Name = "txtSuReclamacion"
        Me.txtSuReclamacion.Size = New System.Drawing.Size(96, 21)
        Me.txtSuReclamacion.TabIndex = 2
        '
        'LblSuReclamacion
        '
        Me.LblSuReclamacion.Location = New System.Drawing.Point(7, 77)
        Me.LblSuReclamacion.Name = "LblSuReclamacion"
        Me.LblSuReclamacion.Size = New System.Drawing.Size(116, 13)
        Me.LblSuReclamacion.TabIndex = 0
        Me.LblSuReclamacion.Text = "Su Nº Reclamación"
        Me.LblSuReclamacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblIncidencia
        '
        Me.LblIncidencia.Location = New System.Drawing.Point(7, 19)
        Me.LblIncidencia.Name = "LblIncidencia"
        Me.LblIncidencia.Size = New System.Drawing.Size(65, 13)
        Me.LblIncidencia.TabIndex = 74
        Me.LblIncidencia.Text = "Incidencia"
        Me.LblIncidencia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CntIncidencia
        '
        Me.TryDataBinding(Me.CntIncidencia, New System.Windows.Forms.Binding("Text", Me, "IDIncidencia", True))
        Me.CntIncidencia.DisabledBackColor = System.Drawing.Color.White
        Me.CntIncidencia.Location = New System.Drawing.Point(128, 14)
        Me.CntIncidencia.Name = "CntIncidencia"
        Me.CntIncidencia.Size = New System.Drawing.Size(96, 23)
        Me.CntIncidencia.TabIndex = 0
        '
        'LblFechaIncidencia
        '
        Me.LblFechaIncidencia.Location = New System.Drawing.Point(7, 48)
        Me.LblFechaIncidencia.Name = "LblFechaIncidencia"
        Me.LblFechaIncidencia.Size = New System.Drawing.Size(40, 13)
        Me.LblFechaIncidencia.TabIndex = 75
        Me.LblFechaIncidencia.Text = "Fecha"
        Me.LblFechaIncidencia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaIncidencia
        '
        Me.TryDataBinding(Me.ClbFechaIncidencia, New System.Windows.Forms.Binding("BindableValue", Me, "FechaIncidencia", True))
        Me.ClbFechaIncidencia.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaIncidencia.Location = New System.Drawing.Point(128, 44)
        Me.ClbFechaIncidencia.Name = "ClbFechaIncidencia"
        Me.ClbFechaIncidencia.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaIncidencia.TabIndex = 1
        '
        'MntoIncidenciaInterna
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 669)
        Me.EntityName = "IncidenciaInterna"
        Me.Name = "MntoIncidenciaInterna"
        Me.NavigationFields = "IDIncidencia"
        Me.ViewName = "frmMntoIncidenciaInterna"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.TbcIncidencia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TbcIncidencia.ResumeLayout(False)
        Me.TabPagepicDetalle.ResumeLayout(False)
        Me.FrmDetalleInc2.ResumeLayout(False)
        Me.FrmDetalleInc2.PerformLayout()
        Me.FrmDetalleInc.ResumeLayout(False)
        Me.FrmDetalleInc.PerformLayout()
        Me.FrmDetalleInc3.ResumeLayout(False)
        Me.FrmDetalleInc3.PerformLayout()
        Me.TabPagepicGasto.ResumeLayout(False)
        Me.FrmGasto2.ResumeLayout(False)
        Me.FrmGasto2.PerformLayout()
        Me.FrmGasto1.ResumeLayout(False)
        Me.FrmGasto1.PerformLayout()
        CType(Me.Line4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagepicProtocolo.ResumeLayout(False)
        CType(Me.GridProtocolo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagepicSeguimiento.ResumeLayout(False)
        CType(Me.GridSeg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagepicAccion.ResumeLayout(False)
        CType(Me.GridAccion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagepicInfo.ResumeLayout(False)
        Me.TabPagepicInfo.PerformLayout()
        Me.PnlCabecera.ResumeLayout(False)
        Me.FrmCabecera2.ResumeLayout(False)
        Me.FrmCabecera2.PerformLayout()
        Me.FrmCabecera.ResumeLayout(False)
        Me.FrmCabecera.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
