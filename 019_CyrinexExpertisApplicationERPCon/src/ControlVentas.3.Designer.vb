Partial Public Class ControlVentas
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ControlVentas))
        Dim GrdTPV_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GrdTPV_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column4.ButtonImage")
        Me.btnNuevaVenta = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnAsigPuntos = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnPagoTarjeta = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnPagoEfectivo = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnFactura = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnTicket = New Cyrinex.Expertis.Engine.UI.Button
        Me.CTxtInformes = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.UICmdCTxt = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.CmdTicket = New Janus.Windows.UI.CommandBars.UICommand("CmdTicket")
        Me.CmdTicketRegalo = New Janus.Windows.UI.CommandBars.UICommand("CmdTicketRegalo")
        Me.CmdTicketVale = New Janus.Windows.UI.CommandBars.UICommand("CmdTicketVale")
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.CmdTicket1 = New Janus.Windows.UI.CommandBars.UICommand("CmdTicket")
        Me.Separator5 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.CmdTicketRegalo1 = New Janus.Windows.UI.CommandBars.UICommand("CmdTicketRegalo")
        Me.Separator1 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.CmdTicketVale1 = New Janus.Windows.UI.CommandBars.UICommand("CmdTicketVale")
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.pnlBotones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.btnPagoPorCliente = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmSep3 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FrmSep2 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.BtnAparcarAlbaran = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnMultFormasPago = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmSep1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.pnlTab = New Cyrinex.Expertis.Engine.UI.Panel
        Me.PnlTPV = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FrmArticulosVenta = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdTPV = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.FrmArticulos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.PnlFamilias = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FlowPnlFamilias = New System.Windows.Forms.FlowLayoutPanel
        Me.PnlTituloFamilias = New Cyrinex.Expertis.Engine.UI.Panel
        Me.LblTituloFamilias = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlDesplaFamilia = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnDesplaFamiliaUp = New System.Windows.Forms.Button
        Me.BtnDesplaFamiliaDown = New System.Windows.Forms.Button
        Me.PnlArticulos = New System.Windows.Forms.Panel
        Me.FlowPnlArticulos = New System.Windows.Forms.FlowLayoutPanel
        Me.PnlTituloArticulos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.LblTituloArticulos = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlDesplaArticulos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnVolverFamilias = New System.Windows.Forms.Button
        Me.BtnDesplaArticulosUp = New System.Windows.Forms.Button
        Me.BtnDesplaArticulosDown = New System.Windows.Forms.Button
        Me.PnlImportes = New Cyrinex.Expertis.Engine.UI.Panel
        Me.frCalculos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.pnlOtrosCalculos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlDevolver = New Cyrinex.Expertis.Engine.UI.Panel
        Me.TxtDevolver = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDevolver = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlCobrado = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblCobrado = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtCobrado = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.pnlImporte = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblImporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbImpTotalA = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FrmOpciones = New Cyrinex.Expertis.Engine.UI.Frame
        Me.pcbConexion = New System.Windows.Forms.PictureBox
        Me.btnLotes = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnPapelera = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnCantidad = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnCaja = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnCalcular = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmOpcionesTPV = New Cyrinex.Expertis.Engine.UI.Frame
        Me.BtnFormasPago = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnTicketsAparcados = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnGestionAlmacen = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnConfiguracion = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnDatosCliente = New Cyrinex.Expertis.Engine.UI.Button
        Me.advIdVendedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblVendedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmInformacion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ULblEstado = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ULblTicket = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblFecha = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaAlbaran = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblTicketImpreso = New Cyrinex.Expertis.Engine.UI.Label
        Me.Separator4 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.ImageListModos = New System.Windows.Forms.ImageList(Me.components)
        Me.ttpConexion = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.CTxtInformes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UICmdCTxt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBotones.suspendlayout()
        Me.pnlTab.suspendlayout()
        Me.PnlTPV.suspendlayout()
        Me.FrmArticulosVenta.SuspendLayout()
        CType(Me.GrdTPV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmArticulos.SuspendLayout()
        Me.PnlFamilias.suspendlayout()
        Me.PnlTituloFamilias.suspendlayout()
        Me.PnlDesplaFamilia.suspendlayout()
        Me.PnlArticulos.SuspendLayout()
        Me.PnlTituloArticulos.suspendlayout()
        Me.PnlDesplaArticulos.suspendlayout()
        Me.PnlImportes.suspendlayout()
        Me.frCalculos.SuspendLayout()
        Me.pnlOtrosCalculos.suspendlayout()
        Me.pnlDevolver.suspendlayout()
        Me.pnlCobrado.suspendlayout()
        Me.pnlImporte.suspendlayout()
        Me.FrmOpciones.SuspendLayout()
        CType(Me.pcbConexion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmOpcionesTPV.SuspendLayout()
        Me.FrmInformacion.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Separator4})
        Me.ToolBar.Size = New System.Drawing.Size(727, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'GoFirst
        '
        Me.GoFirst.Icon = CType(resources.GetObject("GoFirst.Icon"), System.Drawing.Icon)
        '
        'GoPrevious
        '
        Me.GoPrevious.Icon = CType(resources.GetObject("GoPrevious.Icon"), System.Drawing.Icon)
        '
        'GoNext
        '
        Me.GoNext.Icon = CType(resources.GetObject("GoNext.Icon"), System.Drawing.Icon)
        '
        'Delete
        '
        Me.Delete.Icon = CType(resources.GetObject("Delete.Icon"), System.Drawing.Icon)
        Me.Delete.Text = ""
        '
        'Ok
        '
        Me.Ok.Icon = CType(resources.GetObject("Ok.Icon"), System.Drawing.Icon)
        Me.Ok.Text = ""
        '
        'Cancel
        '
        Me.Cancel.Icon = CType(resources.GetObject("Cancel.Icon"), System.Drawing.Icon)
        Me.Cancel.Text = ""
        '
        'Print
        '
        Me.Print.Icon = CType(resources.GetObject("Print.Icon"), System.Drawing.Icon)
        Me.Print.Text = ""
        '
        'Search
        '
        Me.Search.Icon = CType(resources.GetObject("Search.Icon"), System.Drawing.Icon)
        Me.Search.Text = ""
        '
        'GoLast
        '
        Me.GoLast.Icon = CType(resources.GetObject("GoLast.Icon"), System.Drawing.Icon)
        '
        'Find
        '
        Me.Find.Icon = CType(resources.GetObject("Find.Icon"), System.Drawing.Icon)
        Me.Find.Text = ""
        '
        'NewRow
        '
        Me.NewRow.Icon = CType(resources.GetObject("NewRow.Icon"), System.Drawing.Icon)
        Me.NewRow.Text = ""
        '
        'Requery
        '
        Me.Requery.Icon = CType(resources.GetObject("Requery.Icon"), System.Drawing.Icon)
        Me.Requery.Text = ""
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.pnlTab)
        Me.MainPanel.Controls.Add(Me.FrmInformacion)
        Me.MainPanel.Controls.Add(Me.pnlBotones)
        Me.MainPanel.Enabled = True
        Me.MainPanel.Size = New System.Drawing.Size(852, 767)
        '
        'btnNuevaVenta
        '
        Me.btnNuevaVenta.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.btnNuevaVenta.Image = CType(resources.GetObject("btnNuevaVenta.Image"), System.Drawing.Image)
        Me.btnNuevaVenta.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnNuevaVenta.ImageSize = New System.Drawing.Size(25, 25)
        Me.btnNuevaVenta.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Bottom
        Me.btnNuevaVenta.Location = New System.Drawing.Point(12, 8)
        Me.btnNuevaVenta.Name = "btnNuevaVenta"
        Me.btnNuevaVenta.Size = New System.Drawing.Size(80, 64)
        Me.btnNuevaVenta.TabIndex = 1
        Me.btnNuevaVenta.Text = "F1 - Nueva Venta"
        '
        'btnAsigPuntos
        '
        Me.btnAsigPuntos.Enabled = False
        Me.btnAsigPuntos.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAsigPuntos.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnAsigPuntos.ImageIndex = 5
        Me.btnAsigPuntos.ImageList = Me.ImageList1
        Me.btnAsigPuntos.ImageSize = New System.Drawing.Size(0, 0)
        Me.btnAsigPuntos.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Bottom
        Me.btnAsigPuntos.Location = New System.Drawing.Point(765, 8)
        Me.btnAsigPuntos.Name = "btnAsigPuntos"
        Me.btnAsigPuntos.Size = New System.Drawing.Size(80, 64)
        Me.btnAsigPuntos.TabIndex = 9
        Me.btnAsigPuntos.Text = "Shift + F9 - Asig. Puntos"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        Me.ImageList1.Images.SetKeyName(7, "")
        Me.ImageList1.Images.SetKeyName(8, "")
        Me.ImageList1.Images.SetKeyName(9, "")
        Me.ImageList1.Images.SetKeyName(10, "")
        Me.ImageList1.Images.SetKeyName(11, "navigate_up2.ico")
        Me.ImageList1.Images.SetKeyName(12, "navigate_down2.ico")
        Me.ImageList1.Images.SetKeyName(13, "outbox.ico")
        Me.ImageList1.Images.SetKeyName(14, "cube_yellow_add.ico")
        Me.ImageList1.Images.SetKeyName(15, "column_add.ico")
        Me.ImageList1.Images.SetKeyName(16, "Add.ico")
        Me.ImageList1.Images.SetKeyName(17, "delete.ico")
        Me.ImageList1.Images.SetKeyName(18, "box_out.ico")
        Me.ImageList1.Images.SetKeyName(19, "navigate_left2.ico")
        Me.ImageList1.Images.SetKeyName(20, "garbage.ico")
        Me.ImageList1.Images.SetKeyName(21, "cashier.ico")
        Me.ImageList1.Images.SetKeyName(22, "cubes_yellow.ico")
        '
        'btnPagoTarjeta
        '
        Me.btnPagoTarjeta.Enabled = False
        Me.btnPagoTarjeta.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPagoTarjeta.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnPagoTarjeta.ImageIndex = 2
        Me.btnPagoTarjeta.ImageList = Me.ImageList1
        Me.btnPagoTarjeta.ImageSize = New System.Drawing.Size(0, 0)
        Me.btnPagoTarjeta.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Bottom
        Me.btnPagoTarjeta.Location = New System.Drawing.Point(199, 8)
        Me.btnPagoTarjeta.Name = "btnPagoTarjeta"
        Me.btnPagoTarjeta.Size = New System.Drawing.Size(80, 64)
        Me.btnPagoTarjeta.TabIndex = 5
        Me.btnPagoTarjeta.Text = "F3 - Pago Tarjeta"
        '
        'btnPagoEfectivo
        '
        Me.btnPagoEfectivo.Enabled = False
        Me.btnPagoEfectivo.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPagoEfectivo.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnPagoEfectivo.ImageIndex = 4
        Me.btnPagoEfectivo.ImageList = Me.ImageList1
        Me.btnPagoEfectivo.ImageSize = New System.Drawing.Size(0, 0)
        Me.btnPagoEfectivo.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Bottom
        Me.btnPagoEfectivo.Location = New System.Drawing.Point(111, 8)
        Me.btnPagoEfectivo.Name = "btnPagoEfectivo"
        Me.btnPagoEfectivo.Size = New System.Drawing.Size(80, 64)
        Me.btnPagoEfectivo.TabIndex = 4
        Me.btnPagoEfectivo.Text = "F2 - Pago Efectivo"
        '
        'btnFactura
        '
        Me.btnFactura.Enabled = False
        Me.btnFactura.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFactura.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnFactura.ImageIndex = 3
        Me.btnFactura.ImageList = Me.ImageList1
        Me.btnFactura.ImageSize = New System.Drawing.Size(0, 0)
        Me.btnFactura.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Bottom
        Me.btnFactura.Location = New System.Drawing.Point(477, 8)
        Me.btnFactura.Name = "btnFactura"
        Me.btnFactura.Size = New System.Drawing.Size(80, 64)
        Me.btnFactura.TabIndex = 3
        Me.btnFactura.Text = "Shift + F4 - Factura"
        '
        'btnTicket
        '
        Me.btnTicket.ButtonStyle = Janus.Windows.EditControls.ButtonStyle.Dropdown
        Me.btnTicket.DropDownContextMenu = Me.CTxtInformes
        Me.btnTicket.Enabled = False
        Me.btnTicket.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTicket.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnTicket.ImageIndex = 1
        Me.btnTicket.ImageList = Me.ImageList1
        Me.btnTicket.ImageSize = New System.Drawing.Size(0, 0)
        Me.btnTicket.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Bottom
        Me.btnTicket.Location = New System.Drawing.Point(563, 8)
        Me.btnTicket.Name = "btnTicket"
        Me.btnTicket.Size = New System.Drawing.Size(89, 64)
        Me.btnTicket.TabIndex = 2
        Me.btnTicket.Text = "F7 - Ticket"
        '
        'CTxtInformes
        '
        Me.CTxtInformes.CommandManager = Me.UICmdCTxt
        Me.CTxtInformes.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.CmdTicket1, Me.Separator5, Me.CmdTicketRegalo1, Me.Separator1, Me.CmdTicketVale1})
        Me.CTxtInformes.Key = "CTxtInformes"
        Me.CTxtInformes.UseThemes = Janus.Windows.UI.InheritableBoolean.[False]
        Me.CTxtInformes.View = Janus.Windows.UI.CommandBars.View.MSOffice2000
        Me.CTxtInformes.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'UICmdCTxt
        '
        Me.UICmdCTxt.BottomRebar = Me.BottomRebar1
        Me.UICmdCTxt.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.CmdTicket, Me.CmdTicketRegalo, Me.CmdTicketVale})
        Me.UICmdCTxt.ContainerControl = Me
        Me.UICmdCTxt.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.CTxtInformes})
        Me.UICmdCTxt.Id = New System.Guid("6fd5a751-dc40-44df-a845-df1831a0ce41")
        Me.UICmdCTxt.ImageList = Me.ImageList2
        Me.UICmdCTxt.LargeImageList = Me.ImageList2
        Me.UICmdCTxt.LargeImageSize = New System.Drawing.Size(36, 36)
        Me.UICmdCTxt.LeftRebar = Me.LeftRebar1
        Me.UICmdCTxt.RightRebar = Me.RightRebar1
        Me.UICmdCTxt.TopRebar = Me.TopRebar1
        '
        'BottomRebar1
        '
        Me.BottomRebar1.CommandManager = Me.UICmdCTxt
        Me.BottomRebar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomRebar1.Location = New System.Drawing.Point(0, 0)
        Me.BottomRebar1.Name = "BottomRebar1"
        Me.BottomRebar1.Size = New System.Drawing.Size(0, 0)
        '
        'CmdTicket
        '
        Me.CmdTicket.ImageIndex = 2
        Me.CmdTicket.Key = "CmdTicket"
        Me.CmdTicket.LargeImageIndex = 2
        Me.CmdTicket.Name = "CmdTicket"
        Me.CmdTicket.Text = "Ticket"
        '
        'CmdTicketRegalo
        '
        Me.CmdTicketRegalo.ImageKey = "note_new.ico"
        Me.CmdTicketRegalo.Key = "CmdTicketRegalo"
        Me.CmdTicketRegalo.LargeImageKey = "note_new.ico"
        Me.CmdTicketRegalo.Name = "CmdTicketRegalo"
        Me.CmdTicketRegalo.Text = "Ticket Regalo"
        '
        'CmdTicketVale
        '
        Me.CmdTicketVale.ImageKey = "document_notebook.ico"
        Me.CmdTicketVale.Key = "CmdTicketVale"
        Me.CmdTicketVale.LargeImageKey = "document_notebook.ico"
        Me.CmdTicketVale.Name = "CmdTicketVale"
        Me.CmdTicketVale.Text = "Ticket Vale"
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "box_out.ico")
        Me.ImageList2.Images.SetKeyName(1, "note_new.ico")
        Me.ImageList2.Images.SetKeyName(2, "note.ico")
        Me.ImageList2.Images.SetKeyName(3, "document_notebook.ico")
        '
        'LeftRebar1
        '
        Me.LeftRebar1.CommandManager = Me.UICmdCTxt
        Me.LeftRebar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar1.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar1.Name = "LeftRebar1"
        Me.LeftRebar1.Size = New System.Drawing.Size(0, 0)
        '
        'RightRebar1
        '
        Me.RightRebar1.CommandManager = Me.UICmdCTxt
        Me.RightRebar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar1.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar1.Name = "RightRebar1"
        Me.RightRebar1.Size = New System.Drawing.Size(0, 0)
        '
        'CmdTicket1
        '
        Me.CmdTicket1.Key = "CmdTicket"
        Me.CmdTicket1.Name = "CmdTicket1"
        '
        'Separator5
        '
        Me.Separator5.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator5.Key = "Separator"
        Me.Separator5.Name = "Separator5"
        '
        'CmdTicketRegalo1
        '
        Me.CmdTicketRegalo1.Key = "CmdTicketRegalo"
        Me.CmdTicketRegalo1.Name = "CmdTicketRegalo1"
        '
        'Separator1
        '
        Me.Separator1.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator1.Key = "Separator"
        Me.Separator1.Name = "Separator1"
        '
        'CmdTicketVale1
        '
        Me.CmdTicketVale1.Key = "CmdTicketVale"
        Me.CmdTicketVale1.Name = "CmdTicketVale1"
        '
        'TopRebar1
        '
        Me.TopRebar1.CommandManager = Me.UICmdCTxt
        Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar1.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar1.Name = "TopRebar1"
        Me.TopRebar1.Size = New System.Drawing.Size(0, 0)
        '
        'pnlBotones
        '
        Me.pnlBotones.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBotones.Controls.Add(Me.btnPagoPorCliente)
        Me.pnlBotones.Controls.Add(Me.FrmSep3)
        Me.pnlBotones.Controls.Add(Me.FrmSep2)
        Me.pnlBotones.Controls.Add(Me.BtnAparcarAlbaran)
        Me.pnlBotones.Controls.Add(Me.BtnMultFormasPago)
        Me.pnlBotones.Controls.Add(Me.btnAsigPuntos)
        Me.pnlBotones.Controls.Add(Me.btnPagoTarjeta)
        Me.pnlBotones.Controls.Add(Me.btnPagoEfectivo)
        Me.pnlBotones.Controls.Add(Me.btnFactura)
        Me.pnlBotones.Controls.Add(Me.btnTicket)
        Me.pnlBotones.Controls.Add(Me.btnNuevaVenta)
        Me.pnlBotones.Controls.Add(Me.FrmSep1)
        Me.pnlBotones.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlBotones.Location = New System.Drawing.Point(0, 0)
        Me.pnlBotones.Name = "pnlBotones"
        Me.pnlBotones.Size = New System.Drawing.Size(852, 80)
        Me.pnlBotones.TabIndex = 0
        '
        'btnPagoPorCliente
        '
        Me.btnPagoPorCliente.Enabled = False
        Me.btnPagoPorCliente.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.btnPagoPorCliente.Image = CType(resources.GetObject("btnPagoPorCliente.Image"), System.Drawing.Image)
        Me.btnPagoPorCliente.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnPagoPorCliente.ImageSize = New System.Drawing.Size(25, 25)
        Me.btnPagoPorCliente.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Bottom
        Me.btnPagoPorCliente.Location = New System.Drawing.Point(375, 8)
        Me.btnPagoPorCliente.Name = "btnPagoPorCliente"
        Me.btnPagoPorCliente.Size = New System.Drawing.Size(80, 64)
        Me.btnPagoPorCliente.TabIndex = 7
        Me.btnPagoPorCliente.Text = "F6 - Pago por Cliente"
        '
        'FrmSep3
        '
        Me.FrmSep3.Location = New System.Drawing.Point(663, 8)
        Me.FrmSep3.Name = "FrmSep3"
        Me.FrmSep3.Size = New System.Drawing.Size(3, 64)
        Me.FrmSep3.TabIndex = 46
        Me.FrmSep3.TabStop = False
        '
        'FrmSep2
        '
        Me.FrmSep2.Location = New System.Drawing.Point(468, 8)
        Me.FrmSep2.Name = "FrmSep2"
        Me.FrmSep2.Size = New System.Drawing.Size(3, 64)
        Me.FrmSep2.TabIndex = 45
        Me.FrmSep2.TabStop = False
        '
        'BtnAparcarAlbaran
        '
        Me.BtnAparcarAlbaran.Enabled = False
        Me.BtnAparcarAlbaran.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.BtnAparcarAlbaran.Image = CType(resources.GetObject("BtnAparcarAlbaran.Image"), System.Drawing.Image)
        Me.BtnAparcarAlbaran.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.BtnAparcarAlbaran.ImageSize = New System.Drawing.Size(25, 25)
        Me.BtnAparcarAlbaran.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Bottom
        Me.BtnAparcarAlbaran.Location = New System.Drawing.Point(676, 8)
        Me.BtnAparcarAlbaran.Name = "BtnAparcarAlbaran"
        Me.BtnAparcarAlbaran.Size = New System.Drawing.Size(80, 64)
        Me.BtnAparcarAlbaran.TabIndex = 8
        Me.BtnAparcarAlbaran.Text = "F8 - Aparcar Ticket"
        '
        'BtnMultFormasPago
        '
        Me.BtnMultFormasPago.Enabled = False
        Me.BtnMultFormasPago.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.BtnMultFormasPago.Image = CType(resources.GetObject("BtnMultFormasPago.Image"), System.Drawing.Image)
        Me.BtnMultFormasPago.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.BtnMultFormasPago.ImageSize = New System.Drawing.Size(25, 25)
        Me.BtnMultFormasPago.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Bottom
        Me.BtnMultFormasPago.Location = New System.Drawing.Point(287, 8)
        Me.BtnMultFormasPago.Name = "BtnMultFormasPago"
        Me.BtnMultFormasPago.Size = New System.Drawing.Size(80, 64)
        Me.BtnMultFormasPago.TabIndex = 6
        Me.BtnMultFormasPago.Text = "F5 - Mult. Formas pago + Vales"
        '
        'FrmSep1
        '
        Me.FrmSep1.Location = New System.Drawing.Point(102, 8)
        Me.FrmSep1.Name = "FrmSep1"
        Me.FrmSep1.Size = New System.Drawing.Size(3, 64)
        Me.FrmSep1.TabIndex = 44
        Me.FrmSep1.TabStop = False
        '
        'pnlTab
        '
        Me.pnlTab.Controls.Add(Me.PnlTPV)
        Me.pnlTab.Controls.Add(Me.PnlImportes)
        Me.pnlTab.Controls.Add(Me.FrmOpcionesTPV)
        Me.pnlTab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTab.Location = New System.Drawing.Point(0, 132)
        Me.pnlTab.Name = "pnlTab"
        Me.pnlTab.Size = New System.Drawing.Size(852, 635)
        Me.pnlTab.TabIndex = 0
        '
        'PnlTPV
        '
        Me.PnlTPV.Controls.Add(Me.FrmArticulosVenta)
        Me.PnlTPV.Controls.Add(Me.FrmArticulos)
        Me.PnlTPV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlTPV.Location = New System.Drawing.Point(0, 0)
        Me.PnlTPV.Name = "PnlTPV"
        Me.PnlTPV.Size = New System.Drawing.Size(666, 554)
        Me.PnlTPV.TabIndex = 65
        '
        'FrmArticulosVenta
        '
        Me.FrmArticulosVenta.Controls.Add(Me.GrdTPV)
        Me.FrmArticulosVenta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmArticulosVenta.Location = New System.Drawing.Point(0, 251)
        Me.FrmArticulosVenta.Name = "FrmArticulosVenta"
        Me.FrmArticulosVenta.Size = New System.Drawing.Size(666, 303)
        Me.FrmArticulosVenta.TabIndex = 65
        Me.FrmArticulosVenta.TabStop = False
        Me.FrmArticulosVenta.Text = "Artículos de la Venta"
        '
        'GrdTPV
        '
        Me.GrdTPV.AlternatingColors = True
        GrdTPV_DesignTimeLayout_Reference_0.Instance = resources.GetObject("GrdTPV_DesignTimeLayout_Reference_0.Instance")
        GrdTPV_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GrdTPV_DesignTimeLayout_Reference_0})
        GrdTPV_DesignTimeLayout.LayoutString = resources.GetString("GrdTPV_DesignTimeLayout.LayoutString")
        Me.GrdTPV.DesignTimeLayout = GrdTPV_DesignTimeLayout
        Me.GrdTPV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdTPV.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.ImmediateUpdate
        Me.GrdTPV.EntityName = "AlbaranVentaLinea"
        Me.GrdTPV.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdTPV.ImageList = Me.ImageList3
        Me.GrdTPV.KeyField = "IDLineaAlbaran"
        Me.GrdTPV.Location = New System.Drawing.Point(3, 17)
        Me.GrdTPV.Name = "GrdTPV"
        Me.GrdTPV.PrimaryDataFields = "IDAlbaran"
        Me.GrdTPV.SecondaryDataFields = "IDAlbaran"
        Me.GrdTPV.Size = New System.Drawing.Size(660, 283)
        Me.GrdTPV.TabIndex = 24
        Me.GrdTPV.ViewName = "vFrmMntoTPVAlbaranVentaLinea"
        '
        'ImageList3
        '
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList3.Images.SetKeyName(0, "box_out.ico")
        Me.ImageList3.Images.SetKeyName(1, "row_delete.ico")
        Me.ImageList3.Images.SetKeyName(2, "xFacturaVenta.ico")
        Me.ImageList3.Images.SetKeyName(3, "cubes_yellow.ico")
        Me.ImageList3.Images.SetKeyName(4, "find_again.ico")
        '
        'FrmArticulos
        '
        Me.FrmArticulos.Controls.Add(Me.PnlFamilias)
        Me.FrmArticulos.Controls.Add(Me.PnlArticulos)
        Me.FrmArticulos.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmArticulos.Location = New System.Drawing.Point(0, 0)
        Me.FrmArticulos.Name = "FrmArticulos"
        Me.FrmArticulos.Size = New System.Drawing.Size(666, 251)
        Me.FrmArticulos.TabIndex = 66
        Me.FrmArticulos.TabStop = False
        Me.FrmArticulos.Text = "Seleccione Artículos"
        '
        'PnlFamilias
        '
        Me.PnlFamilias.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlFamilias.Controls.Add(Me.FlowPnlFamilias)
        Me.PnlFamilias.Controls.Add(Me.PnlTituloFamilias)
        Me.PnlFamilias.Controls.Add(Me.PnlDesplaFamilia)
        Me.PnlFamilias.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlFamilias.Location = New System.Drawing.Point(3, 17)
        Me.PnlFamilias.Name = "PnlFamilias"
        Me.PnlFamilias.Size = New System.Drawing.Size(660, 231)
        Me.PnlFamilias.TabIndex = 2
        '
        'FlowPnlFamilias
        '
        Me.FlowPnlFamilias.AutoScroll = True
        Me.FlowPnlFamilias.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowPnlFamilias.Location = New System.Drawing.Point(0, 23)
        Me.FlowPnlFamilias.Name = "FlowPnlFamilias"
        Me.FlowPnlFamilias.Size = New System.Drawing.Size(592, 206)
        Me.FlowPnlFamilias.TabIndex = 0
        '
        'PnlTituloFamilias
        '
        Me.PnlTituloFamilias.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlTituloFamilias.Controls.Add(Me.LblTituloFamilias)
        Me.PnlTituloFamilias.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlTituloFamilias.Location = New System.Drawing.Point(0, 0)
        Me.PnlTituloFamilias.Name = "PnlTituloFamilias"
        Me.PnlTituloFamilias.Size = New System.Drawing.Size(592, 23)
        Me.PnlTituloFamilias.TabIndex = 2
        '
        'LblTituloFamilias
        '
        Me.LblTituloFamilias.AutoSize = False
        Me.LblTituloFamilias.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblTituloFamilias.Location = New System.Drawing.Point(0, 0)
        Me.LblTituloFamilias.Name = "LblTituloFamilias"
        Me.LblTituloFamilias.Size = New System.Drawing.Size(590, 21)
        Me.LblTituloFamilias.TabIndex = 0
        Me.LblTituloFamilias.Text = "FAMILIAS"
        Me.LblTituloFamilias.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlDesplaFamilia
        '
        Me.PnlDesplaFamilia.Controls.Add(Me.BtnDesplaFamiliaUp)
        Me.PnlDesplaFamilia.Controls.Add(Me.BtnDesplaFamiliaDown)
        Me.PnlDesplaFamilia.Dock = System.Windows.Forms.DockStyle.Right
        Me.PnlDesplaFamilia.Location = New System.Drawing.Point(592, 0)
        Me.PnlDesplaFamilia.Name = "PnlDesplaFamilia"
        Me.PnlDesplaFamilia.Size = New System.Drawing.Size(66, 229)
        Me.PnlDesplaFamilia.TabIndex = 1
        '
        'BtnDesplaFamiliaUp
        '
        Me.BtnDesplaFamiliaUp.ImageIndex = 11
        Me.BtnDesplaFamiliaUp.ImageList = Me.ImageList1
        Me.BtnDesplaFamiliaUp.Location = New System.Drawing.Point(6, 5)
        Me.BtnDesplaFamiliaUp.Name = "BtnDesplaFamiliaUp"
        Me.BtnDesplaFamiliaUp.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BtnDesplaFamiliaUp.Size = New System.Drawing.Size(55, 47)
        Me.BtnDesplaFamiliaUp.TabIndex = 1
        Me.BtnDesplaFamiliaUp.Tag = "-170"
        Me.BtnDesplaFamiliaUp.UseVisualStyleBackColor = True
        '
        'BtnDesplaFamiliaDown
        '
        Me.BtnDesplaFamiliaDown.ImageIndex = 12
        Me.BtnDesplaFamiliaDown.ImageList = Me.ImageList1
        Me.BtnDesplaFamiliaDown.Location = New System.Drawing.Point(6, 58)
        Me.BtnDesplaFamiliaDown.Name = "BtnDesplaFamiliaDown"
        Me.BtnDesplaFamiliaDown.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BtnDesplaFamiliaDown.Size = New System.Drawing.Size(55, 47)
        Me.BtnDesplaFamiliaDown.TabIndex = 0
        Me.BtnDesplaFamiliaDown.Tag = "170"
        Me.BtnDesplaFamiliaDown.UseVisualStyleBackColor = True
        '
        'PnlArticulos
        '
        Me.PnlArticulos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlArticulos.Controls.Add(Me.FlowPnlArticulos)
        Me.PnlArticulos.Controls.Add(Me.PnlTituloArticulos)
        Me.PnlArticulos.Controls.Add(Me.PnlDesplaArticulos)
        Me.PnlArticulos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlArticulos.Location = New System.Drawing.Point(3, 17)
        Me.PnlArticulos.Name = "PnlArticulos"
        Me.PnlArticulos.Size = New System.Drawing.Size(660, 231)
        Me.PnlArticulos.TabIndex = 3
        '
        'FlowPnlArticulos
        '
        Me.FlowPnlArticulos.AutoScroll = True
        Me.FlowPnlArticulos.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.FlowPnlArticulos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowPnlArticulos.Location = New System.Drawing.Point(0, 23)
        Me.FlowPnlArticulos.Name = "FlowPnlArticulos"
        Me.FlowPnlArticulos.Size = New System.Drawing.Size(592, 206)
        Me.FlowPnlArticulos.TabIndex = 1
        '
        'PnlTituloArticulos
        '
        Me.PnlTituloArticulos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlTituloArticulos.Controls.Add(Me.LblTituloArticulos)
        Me.PnlTituloArticulos.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlTituloArticulos.Location = New System.Drawing.Point(0, 0)
        Me.PnlTituloArticulos.Name = "PnlTituloArticulos"
        Me.PnlTituloArticulos.Size = New System.Drawing.Size(592, 23)
        Me.PnlTituloArticulos.TabIndex = 3
        '
        'LblTituloArticulos
        '
        Me.LblTituloArticulos.AutoSize = False
        Me.LblTituloArticulos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblTituloArticulos.Location = New System.Drawing.Point(0, 0)
        Me.LblTituloArticulos.Name = "LblTituloArticulos"
        Me.LblTituloArticulos.Size = New System.Drawing.Size(590, 21)
        Me.LblTituloArticulos.TabIndex = 0
        Me.LblTituloArticulos.Text = "ARTÍCULOS"
        Me.LblTituloArticulos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlDesplaArticulos
        '
        Me.PnlDesplaArticulos.Controls.Add(Me.BtnVolverFamilias)
        Me.PnlDesplaArticulos.Controls.Add(Me.BtnDesplaArticulosUp)
        Me.PnlDesplaArticulos.Controls.Add(Me.BtnDesplaArticulosDown)
        Me.PnlDesplaArticulos.Dock = System.Windows.Forms.DockStyle.Right
        Me.PnlDesplaArticulos.Location = New System.Drawing.Point(592, 0)
        Me.PnlDesplaArticulos.Name = "PnlDesplaArticulos"
        Me.PnlDesplaArticulos.Size = New System.Drawing.Size(66, 229)
        Me.PnlDesplaArticulos.TabIndex = 2
        '
        'BtnVolverFamilias
        '
        Me.BtnVolverFamilias.ImageIndex = 19
        Me.BtnVolverFamilias.ImageList = Me.ImageList1
        Me.BtnVolverFamilias.Location = New System.Drawing.Point(6, 131)
        Me.BtnVolverFamilias.Name = "BtnVolverFamilias"
        Me.BtnVolverFamilias.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BtnVolverFamilias.Size = New System.Drawing.Size(55, 47)
        Me.BtnVolverFamilias.TabIndex = 3
        Me.BtnVolverFamilias.UseVisualStyleBackColor = True
        '
        'BtnDesplaArticulosUp
        '
        Me.BtnDesplaArticulosUp.ImageIndex = 11
        Me.BtnDesplaArticulosUp.ImageList = Me.ImageList1
        Me.BtnDesplaArticulosUp.Location = New System.Drawing.Point(6, 5)
        Me.BtnDesplaArticulosUp.Name = "BtnDesplaArticulosUp"
        Me.BtnDesplaArticulosUp.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BtnDesplaArticulosUp.Size = New System.Drawing.Size(55, 47)
        Me.BtnDesplaArticulosUp.TabIndex = 1
        Me.BtnDesplaArticulosUp.Tag = "-170"
        Me.BtnDesplaArticulosUp.UseVisualStyleBackColor = True
        '
        'BtnDesplaArticulosDown
        '
        Me.BtnDesplaArticulosDown.ImageIndex = 12
        Me.BtnDesplaArticulosDown.ImageList = Me.ImageList1
        Me.BtnDesplaArticulosDown.Location = New System.Drawing.Point(6, 58)
        Me.BtnDesplaArticulosDown.Name = "BtnDesplaArticulosDown"
        Me.BtnDesplaArticulosDown.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BtnDesplaArticulosDown.Size = New System.Drawing.Size(55, 47)
        Me.BtnDesplaArticulosDown.TabIndex = 0
        Me.BtnDesplaArticulosDown.Tag = "170"
        Me.BtnDesplaArticulosDown.UseVisualStyleBackColor = True
        '
        'PnlImportes
        '
        Me.PnlImportes.Controls.Add(Me.frCalculos)
        Me.PnlImportes.Controls.Add(Me.FrmOpciones)
        Me.PnlImportes.Dock = System.Windows.Forms.DockStyle.Right
        Me.PnlImportes.Location = New System.Drawing.Point(666, 0)
        Me.PnlImportes.Name = "PnlImportes"
        Me.PnlImportes.Size = New System.Drawing.Size(186, 554)
        Me.PnlImportes.TabIndex = 66
        '
        'frCalculos
        '
        Me.frCalculos.Controls.Add(Me.pnlOtrosCalculos)
        Me.frCalculos.Controls.Add(Me.pnlImporte)
        Me.frCalculos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frCalculos.Location = New System.Drawing.Point(0, 0)
        Me.frCalculos.Name = "frCalculos"
        Me.frCalculos.Size = New System.Drawing.Size(186, 307)
        Me.frCalculos.TabIndex = 53
        Me.frCalculos.TabStop = False
        Me.frCalculos.Text = "Cálculos"
        '
        'pnlOtrosCalculos
        '
        Me.pnlOtrosCalculos.Controls.Add(Me.pnlDevolver)
        Me.pnlOtrosCalculos.Controls.Add(Me.pnlCobrado)
        Me.pnlOtrosCalculos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlOtrosCalculos.Location = New System.Drawing.Point(3, 74)
        Me.pnlOtrosCalculos.Name = "pnlOtrosCalculos"
        Me.pnlOtrosCalculos.Size = New System.Drawing.Size(180, 230)
        Me.pnlOtrosCalculos.TabIndex = 60
        '
        'pnlDevolver
        '
        Me.pnlDevolver.Controls.Add(Me.TxtDevolver)
        Me.pnlDevolver.Controls.Add(Me.lblDevolver)
        Me.pnlDevolver.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDevolver.Location = New System.Drawing.Point(0, 69)
        Me.pnlDevolver.Name = "pnlDevolver"
        Me.pnlDevolver.Size = New System.Drawing.Size(180, 67)
        Me.pnlDevolver.TabIndex = 57
        '
        'TxtDevolver
        '
        Me.TxtDevolver.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDevolver.Location = New System.Drawing.Point(1, 20)
        Me.TxtDevolver.Multiline = True
        Me.TxtDevolver.Name = "TxtDevolver"
        Me.TxtDevolver.ReadOnly = True
        Me.TxtDevolver.Size = New System.Drawing.Size(176, 37)
        Me.TxtDevolver.TabIndex = 56
        Me.TxtDevolver.Text = "0,00"
        Me.TxtDevolver.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'lblDevolver
        '
        Me.lblDevolver.Location = New System.Drawing.Point(118, 4)
        Me.lblDevolver.Name = "lblDevolver"
        Me.lblDevolver.Size = New System.Drawing.Size(59, 13)
        Me.lblDevolver.TabIndex = 2
        Me.lblDevolver.Text = "Devolver"
        '
        'pnlCobrado
        '
        Me.pnlCobrado.Controls.Add(Me.lblCobrado)
        Me.pnlCobrado.Controls.Add(Me.TxtCobrado)
        Me.pnlCobrado.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCobrado.Location = New System.Drawing.Point(0, 0)
        Me.pnlCobrado.Name = "pnlCobrado"
        Me.pnlCobrado.Size = New System.Drawing.Size(180, 69)
        Me.pnlCobrado.TabIndex = 0
        '
        'lblCobrado
        '
        Me.lblCobrado.Location = New System.Drawing.Point(122, 7)
        Me.lblCobrado.Name = "lblCobrado"
        Me.lblCobrado.Size = New System.Drawing.Size(56, 13)
        Me.lblCobrado.TabIndex = 1
        Me.lblCobrado.Text = "Cobrado"
        '
        'TxtCobrado
        '
        Me.TxtCobrado.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCobrado.Location = New System.Drawing.Point(2, 25)
        Me.TxtCobrado.Multiline = True
        Me.TxtCobrado.Name = "TxtCobrado"
        Me.TxtCobrado.ReadOnly = True
        Me.TxtCobrado.Size = New System.Drawing.Size(176, 37)
        Me.TxtCobrado.TabIndex = 57
        Me.TxtCobrado.Text = "0,00"
        Me.TxtCobrado.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'pnlImporte
        '
        Me.pnlImporte.Controls.Add(Me.lblImporte)
        Me.pnlImporte.Controls.Add(Me.NtbImpTotalA)
        Me.pnlImporte.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlImporte.Location = New System.Drawing.Point(3, 17)
        Me.pnlImporte.Name = "pnlImporte"
        Me.pnlImporte.Size = New System.Drawing.Size(180, 57)
        Me.pnlImporte.TabIndex = 59
        '
        'lblImporte
        '
        Me.lblImporte.Location = New System.Drawing.Point(125, 2)
        Me.lblImporte.Name = "lblImporte"
        Me.lblImporte.Size = New System.Drawing.Size(53, 13)
        Me.lblImporte.TabIndex = 0
        Me.lblImporte.Text = "Importe"
        '
        'NtbImpTotalA
        '
        Me.NtbImpTotalA.DisabledBackColor = System.Drawing.Color.White
        Me.NtbImpTotalA.Location = New System.Drawing.Point(2, 18)
        Me.NtbImpTotalA.Multiline = True
        Me.NtbImpTotalA.Name = "NtbImpTotalA"
        Me.NtbImpTotalA.ReadOnly = True
        Me.NtbImpTotalA.Size = New System.Drawing.Size(176, 37)
        Me.NtbImpTotalA.TabIndex = 58
        Me.NtbImpTotalA.Text = "0,00"
        Me.NtbImpTotalA.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'FrmOpciones
        '
        Me.FrmOpciones.Controls.Add(Me.pcbConexion)
        Me.FrmOpciones.Controls.Add(Me.btnLotes)
        Me.FrmOpciones.Controls.Add(Me.BtnPapelera)
        Me.FrmOpciones.Controls.Add(Me.BtnCantidad)
        Me.FrmOpciones.Controls.Add(Me.btnCaja)
        Me.FrmOpciones.Controls.Add(Me.btnCalcular)
        Me.FrmOpciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrmOpciones.Location = New System.Drawing.Point(0, 307)
        Me.FrmOpciones.Name = "FrmOpciones"
        Me.FrmOpciones.Size = New System.Drawing.Size(186, 247)
        Me.FrmOpciones.TabIndex = 62
        Me.FrmOpciones.TabStop = False
        Me.FrmOpciones.Text = "Opciones"
        '
        'pcbConexion
        '
        Me.pcbConexion.Location = New System.Drawing.Point(28, 35)
        Me.pcbConexion.Name = "pcbConexion"
        Me.pcbConexion.Size = New System.Drawing.Size(41, 40)
        Me.pcbConexion.TabIndex = 68
        Me.pcbConexion.TabStop = False
        '
        'btnLotes
        '
        Me.btnLotes.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLotes.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnLotes.ImageIndex = 22
        Me.btnLotes.ImageList = Me.ImageList1
        Me.btnLotes.ImageSize = New System.Drawing.Size(0, 0)
        Me.btnLotes.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Bottom
        Me.btnLotes.Location = New System.Drawing.Point(98, 92)
        Me.btnLotes.Name = "btnLotes"
        Me.btnLotes.Size = New System.Drawing.Size(80, 69)
        Me.btnLotes.TabIndex = 67
        Me.btnLotes.Text = "Ctrl + L - Lotes"
        '
        'BtnPapelera
        '
        Me.BtnPapelera.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPapelera.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.BtnPapelera.ImageIndex = 20
        Me.BtnPapelera.ImageList = Me.ImageList1
        Me.BtnPapelera.ImageSize = New System.Drawing.Size(25, 25)
        Me.BtnPapelera.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Bottom
        Me.BtnPapelera.Location = New System.Drawing.Point(98, 16)
        Me.BtnPapelera.Name = "BtnPapelera"
        Me.BtnPapelera.Size = New System.Drawing.Size(80, 69)
        Me.BtnPapelera.TabIndex = 64
        Me.BtnPapelera.Text = "&Borrar Línea"
        '
        'BtnCantidad
        '
        Me.BtnCantidad.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCantidad.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.BtnCantidad.ImageIndex = 13
        Me.BtnCantidad.ImageList = Me.ImageList1
        Me.BtnCantidad.ImageSize = New System.Drawing.Size(0, 0)
        Me.BtnCantidad.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Bottom
        Me.BtnCantidad.Location = New System.Drawing.Point(9, 92)
        Me.BtnCantidad.Name = "BtnCantidad"
        Me.BtnCantidad.Size = New System.Drawing.Size(80, 69)
        Me.BtnCantidad.TabIndex = 63
        Me.BtnCantidad.Text = "F4 - Cantidades"
        '
        'btnCaja
        '
        Me.btnCaja.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCaja.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnCaja.ImageIndex = 7
        Me.btnCaja.ImageList = Me.ImageList1
        Me.btnCaja.ImageSize = New System.Drawing.Size(25, 25)
        Me.btnCaja.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Bottom
        Me.btnCaja.Location = New System.Drawing.Point(98, 167)
        Me.btnCaja.Name = "btnCaja"
        Me.btnCaja.Size = New System.Drawing.Size(80, 69)
        Me.btnCaja.TabIndex = 66
        Me.btnCaja.Text = "F11 - Apertura Caja"
        '
        'btnCalcular
        '
        Me.btnCalcular.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCalcular.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnCalcular.ImageIndex = 6
        Me.btnCalcular.ImageList = Me.ImageList1
        Me.btnCalcular.ImageSize = New System.Drawing.Size(0, 0)
        Me.btnCalcular.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Bottom
        Me.btnCalcular.Location = New System.Drawing.Point(9, 167)
        Me.btnCalcular.Name = "btnCalcular"
        Me.btnCalcular.Size = New System.Drawing.Size(80, 69)
        Me.btnCalcular.TabIndex = 65
        Me.btnCalcular.Text = "F10 - Calcular Importe"
        '
        'FrmOpcionesTPV
        '
        Me.FrmOpcionesTPV.Controls.Add(Me.BtnFormasPago)
        Me.FrmOpcionesTPV.Controls.Add(Me.BtnTicketsAparcados)
        Me.FrmOpcionesTPV.Controls.Add(Me.BtnGestionAlmacen)
        Me.FrmOpcionesTPV.Controls.Add(Me.BtnConfiguracion)
        Me.FrmOpcionesTPV.Controls.Add(Me.BtnDatosCliente)
        Me.FrmOpcionesTPV.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrmOpcionesTPV.Location = New System.Drawing.Point(0, 554)
        Me.FrmOpcionesTPV.Name = "FrmOpcionesTPV"
        Me.FrmOpcionesTPV.Size = New System.Drawing.Size(852, 81)
        Me.FrmOpcionesTPV.TabIndex = 22
        Me.FrmOpcionesTPV.TabStop = False
        Me.FrmOpcionesTPV.Text = "Opciones"
        '
        'BtnFormasPago
        '
        Me.BtnFormasPago.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.BtnFormasPago.Image = CType(resources.GetObject("BtnFormasPago.Image"), System.Drawing.Image)
        Me.BtnFormasPago.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.BtnFormasPago.ImageSize = New System.Drawing.Size(25, 25)
        Me.BtnFormasPago.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Bottom
        Me.BtnFormasPago.Location = New System.Drawing.Point(409, 20)
        Me.BtnFormasPago.Name = "BtnFormasPago"
        Me.BtnFormasPago.Size = New System.Drawing.Size(93, 56)
        Me.BtnFormasPago.TabIndex = 12
        Me.BtnFormasPago.Text = "Formas de &Pago"
        '
        'BtnTicketsAparcados
        '
        Me.BtnTicketsAparcados.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.BtnTicketsAparcados.Image = CType(resources.GetObject("BtnTicketsAparcados.Image"), System.Drawing.Image)
        Me.BtnTicketsAparcados.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.BtnTicketsAparcados.ImageSize = New System.Drawing.Size(25, 25)
        Me.BtnTicketsAparcados.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Bottom
        Me.BtnTicketsAparcados.Location = New System.Drawing.Point(310, 20)
        Me.BtnTicketsAparcados.Name = "BtnTicketsAparcados"
        Me.BtnTicketsAparcados.Size = New System.Drawing.Size(93, 56)
        Me.BtnTicketsAparcados.TabIndex = 11
        Me.BtnTicketsAparcados.Text = "Tic&kets Aparcados"
        '
        'BtnGestionAlmacen
        '
        Me.BtnGestionAlmacen.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.BtnGestionAlmacen.Image = CType(resources.GetObject("BtnGestionAlmacen.Image"), System.Drawing.Image)
        Me.BtnGestionAlmacen.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.BtnGestionAlmacen.ImageSize = New System.Drawing.Size(25, 25)
        Me.BtnGestionAlmacen.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Bottom
        Me.BtnGestionAlmacen.Location = New System.Drawing.Point(211, 20)
        Me.BtnGestionAlmacen.Name = "BtnGestionAlmacen"
        Me.BtnGestionAlmacen.Size = New System.Drawing.Size(93, 56)
        Me.BtnGestionAlmacen.TabIndex = 10
        Me.BtnGestionAlmacen.Text = "Gestión &Almacén"
        '
        'BtnConfiguracion
        '
        Me.BtnConfiguracion.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnConfiguracion.Image = CType(resources.GetObject("BtnConfiguracion.Image"), System.Drawing.Image)
        Me.BtnConfiguracion.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.BtnConfiguracion.ImageSize = New System.Drawing.Size(25, 25)
        Me.BtnConfiguracion.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Bottom
        Me.BtnConfiguracion.Location = New System.Drawing.Point(9, 20)
        Me.BtnConfiguracion.Name = "BtnConfiguracion"
        Me.BtnConfiguracion.Size = New System.Drawing.Size(94, 56)
        Me.BtnConfiguracion.TabIndex = 9
        Me.BtnConfiguracion.Text = "&Configuración"
        '
        'BtnDatosCliente
        '
        Me.BtnDatosCliente.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.BtnDatosCliente.Image = CType(resources.GetObject("BtnDatosCliente.Image"), System.Drawing.Image)
        Me.BtnDatosCliente.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.BtnDatosCliente.ImageSize = New System.Drawing.Size(25, 25)
        Me.BtnDatosCliente.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Bottom
        Me.BtnDatosCliente.Location = New System.Drawing.Point(112, 20)
        Me.BtnDatosCliente.Name = "BtnDatosCliente"
        Me.BtnDatosCliente.Size = New System.Drawing.Size(93, 56)
        Me.BtnDatosCliente.TabIndex = 8
        Me.BtnDatosCliente.Text = "&Datos Cliente"
        '
        'advIdVendedor
        '
        Me.TryDataBinding(Me.advIdVendedor, New System.Windows.Forms.Binding("Value", Me, "IDVendedor", True))
        Me.advIdVendedor.DisabledBackColor = System.Drawing.Color.White
        Me.advIdVendedor.DisplayField = "DescOperario"
        Me.advIdVendedor.EntityName = "Operario"
        Me.advIdVendedor.Location = New System.Drawing.Point(249, 21)
        Me.advIdVendedor.Name = "advIdVendedor"
        Me.advIdVendedor.PrimaryDataFields = "IdVendedor"
        Me.advIdVendedor.SecondaryDataFields = "IDOperario"
        Me.advIdVendedor.Size = New System.Drawing.Size(196, 23)
        Me.advIdVendedor.TabIndex = 44
        '
        'lblVendedor
        '
        Me.lblVendedor.Location = New System.Drawing.Point(182, 26)
        Me.lblVendedor.Name = "lblVendedor"
        Me.lblVendedor.Size = New System.Drawing.Size(61, 13)
        Me.lblVendedor.TabIndex = 43
        Me.lblVendedor.Text = "Vendedor"
        '
        'FrmInformacion
        '
        Me.FrmInformacion.Controls.Add(Me.lblVendedor)
        Me.FrmInformacion.Controls.Add(Me.ULblEstado)
        Me.FrmInformacion.Controls.Add(Me.ULblTicket)
        Me.FrmInformacion.Controls.Add(Me.lblFecha)
        Me.FrmInformacion.Controls.Add(Me.clbFechaAlbaran)
        Me.FrmInformacion.Controls.Add(Me.lblTicketImpreso)
        Me.FrmInformacion.Controls.Add(Me.advIdVendedor)
        Me.FrmInformacion.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmInformacion.Location = New System.Drawing.Point(0, 80)
        Me.FrmInformacion.Name = "FrmInformacion"
        Me.FrmInformacion.Size = New System.Drawing.Size(852, 52)
        Me.FrmInformacion.TabIndex = 10
        Me.FrmInformacion.TabStop = False
        Me.FrmInformacion.Text = "Ticket Actual"
        '
        'ULblEstado
        '
        Me.ULblEstado.Location = New System.Drawing.Point(603, 20)
        Me.ULblEstado.Name = "ULblEstado"
        Me.ULblEstado.Size = New System.Drawing.Size(126, 23)
        Me.ULblEstado.TabIndex = 49
        '
        'ULblTicket
        '
        Me.TryDataBinding(Me.ULblTicket, New System.Windows.Forms.Binding("Text", Me, "NAlbaran", True))
        Me.ULblTicket.Location = New System.Drawing.Point(451, 20)
        Me.ULblTicket.Name = "ULblTicket"
        Me.ULblTicket.Size = New System.Drawing.Size(146, 23)
        Me.ULblTicket.TabIndex = 48
        '
        'lblFecha
        '
        Me.lblFecha.Location = New System.Drawing.Point(8, 25)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(40, 13)
        Me.lblFecha.TabIndex = 44
        Me.lblFecha.Text = "Fecha"
        '
        'clbFechaAlbaran
        '
        Me.TryDataBinding(Me.clbFechaAlbaran, New System.Windows.Forms.Binding("BindableValue", Me, "FechaAlbaran", True))
        Me.clbFechaAlbaran.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaAlbaran.Enabled = False
        Me.clbFechaAlbaran.Location = New System.Drawing.Point(54, 21)
        Me.clbFechaAlbaran.Name = "clbFechaAlbaran"
        Me.clbFechaAlbaran.Size = New System.Drawing.Size(120, 21)
        Me.clbFechaAlbaran.TabIndex = 42
        Me.clbFechaAlbaran.TabStop = False
        '
        'lblTicketImpreso
        '
        Me.lblTicketImpreso.AutoSize = False
        Me.lblTicketImpreso.Location = New System.Drawing.Point(735, 17)
        Me.lblTicketImpreso.Name = "lblTicketImpreso"
        Me.lblTicketImpreso.Size = New System.Drawing.Size(120, 29)
        Me.lblTicketImpreso.TabIndex = 45
        Me.lblTicketImpreso.Text = "TICKET IMPRESO"
        Me.lblTicketImpreso.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTicketImpreso.Visible = False
        '
        'Separator4
        '
        Me.Separator4.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator4.Key = "Separator"
        Me.Separator4.Name = "Separator4"
        '
        'ImageListModos
        '
        Me.ImageListModos.ImageStream = CType(resources.GetObject("ImageListModos.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListModos.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListModos.Images.SetKeyName(0, "trafficlight_off.ico")
        Me.ImageListModos.Images.SetKeyName(1, "trafficlight_green.ico")
        Me.ImageListModos.Images.SetKeyName(2, "trafficlight_red.ico")
        '
        'ControlVentas
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(860, 840)
        Me.EntityName = "AlbaranVentaCabecera"
        Me.HideAdditionalPanel = True
        Me.Name = "ControlVentas"
        Me.NavigationFields = "NAlbaran"
        Me.Text = "ControlVentas"
        Me.ViewName = "vFrmTPVVenta"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.CTxtInformes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UICmdCTxt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBotones.ResumeLayout(False)
        Me.pnlTab.ResumeLayout(False)
        Me.PnlTPV.ResumeLayout(False)
        Me.FrmArticulosVenta.ResumeLayout(False)
        CType(Me.GrdTPV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmArticulos.ResumeLayout(False)
        Me.PnlFamilias.ResumeLayout(False)
        Me.PnlTituloFamilias.ResumeLayout(False)
        Me.PnlDesplaFamilia.ResumeLayout(False)
        Me.PnlArticulos.ResumeLayout(False)
        Me.PnlTituloArticulos.ResumeLayout(False)
        Me.PnlDesplaArticulos.ResumeLayout(False)
        Me.PnlImportes.ResumeLayout(False)
        Me.frCalculos.ResumeLayout(False)
        Me.pnlOtrosCalculos.ResumeLayout(False)
        Me.pnlDevolver.ResumeLayout(False)
        Me.pnlDevolver.PerformLayout()
        Me.pnlCobrado.ResumeLayout(False)
        Me.pnlCobrado.PerformLayout()
        Me.pnlImporte.ResumeLayout(False)
        Me.pnlImporte.PerformLayout()
        Me.FrmOpciones.ResumeLayout(False)
        CType(Me.pcbConexion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmOpcionesTPV.ResumeLayout(False)
        Me.FrmInformacion.ResumeLayout(False)
        Me.FrmInformacion.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
