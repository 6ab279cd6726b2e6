Option Compare Text
Option Explicit On

Partial Class MntCtlProdOFCompleta

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntCtlProdOFCompleta))
        Me.PnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.LblUbicacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtUbicacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblLote = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtLote = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtEstado = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.UlblDescAlmacen = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblAlmacen = New Cyrinex.Expertis.Engine.UI.Label
        Me.UlblDescArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblNOrden = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraStockFisico = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ulDescOperario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.cboTipoMovimiento = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblTipoMov = New Cyrinex.Expertis.Engine.UI.Label
        Me.ChkGenerarEtiquetas = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.NtbPiezasCaja = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.AdvOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaProd = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaProd = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblPiezasCaja = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraQProducidas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblBuenas2Ud = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbBuenas2UD = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.cmdDudosas = New Cyrinex.Expertis.Engine.UI.Button
        Me.iconos = New System.Windows.Forms.ImageList(Me.components)
        Me.cmdRechazadas = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdLoteSerieArticulo = New Cyrinex.Expertis.Engine.UI.Button
        Me.ChkGenerarOFArticuloFinal = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.LblDudosas = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbDudosas = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblRechazadas = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbRechazadas = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblBuenas = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbBuenas = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FraQOrden = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblQDudosa = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbQDudosa = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblQPendiente = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbQPendiente = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblQFabricar = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbQFabricar = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblQRechazada = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbQRechazada = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblQFabricada = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbQFabricada = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.TxtArticulo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TxtAlmacen = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TxtNOrden = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblStockFisico = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbStockFisico = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.grxMateriales = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.PnlCabecera.SuspendLayout()
        Me.FraStockFisico.SuspendLayout()
        CType(Me.cboTipoMovimiento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraQProducidas.SuspendLayout()
        Me.FraQOrden.SuspendLayout()
        CType(Me.grxMateriales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(721, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.grxMateriales)
        Me.MainPanel.Controls.Add(Me.PnlCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(800, 478)
        '
        'PnlCabecera
        '
        Me.PnlCabecera.Controls.Add(Me.LblUbicacion)
        Me.PnlCabecera.Controls.Add(Me.TxtUbicacion)
        Me.PnlCabecera.Controls.Add(Me.LblLote)
        Me.PnlCabecera.Controls.Add(Me.TxtLote)
        Me.PnlCabecera.Controls.Add(Me.txtEstado)
        Me.PnlCabecera.Controls.Add(Me.LblEstado)
        Me.PnlCabecera.Controls.Add(Me.UlblDescAlmacen)
        Me.PnlCabecera.Controls.Add(Me.LblAlmacen)
        Me.PnlCabecera.Controls.Add(Me.UlblDescArticulo)
        Me.PnlCabecera.Controls.Add(Me.LblArticulo)
        Me.PnlCabecera.Controls.Add(Me.LblNOrden)
        Me.PnlCabecera.Controls.Add(Me.FraStockFisico)
        Me.PnlCabecera.Controls.Add(Me.FraQProducidas)
        Me.PnlCabecera.Controls.Add(Me.FraQOrden)
        Me.PnlCabecera.Controls.Add(Me.TxtArticulo)
        Me.PnlCabecera.Controls.Add(Me.TxtAlmacen)
        Me.PnlCabecera.Controls.Add(Me.TxtNOrden)
        Me.PnlCabecera.Controls.Add(Me.LblStockFisico)
        Me.PnlCabecera.Controls.Add(Me.NtbStockFisico)
        Me.PnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PnlCabecera.Name = "PnlCabecera"
        Me.PnlCabecera.Size = New System.Drawing.Size(800, 290)
        Me.PnlCabecera.TabIndex = 0
        '
        'LblUbicacion
        '
        Me.LblUbicacion.Location = New System.Drawing.Point(8, 107)
        Me.LblUbicacion.Name = "LblUbicacion"
        Me.LblUbicacion.Size = New System.Drawing.Size(61, 13)
        Me.LblUbicacion.TabIndex = 76
        Me.LblUbicacion.Text = "Ubicación"
        Me.LblUbicacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtUbicacion
        '
        Me.TryDataBinding(Me.TxtUbicacion, New System.Windows.Forms.Binding("Text", Me, "IDUbicacion", True))
        Me.TxtUbicacion.DisabledBackColor = System.Drawing.Color.White
        Me.TxtUbicacion.Enabled = False
        Me.TxtUbicacion.Location = New System.Drawing.Point(88, 107)
        Me.TxtUbicacion.Name = "TxtUbicacion"
        Me.TxtUbicacion.ReadOnly = True
        Me.TxtUbicacion.Size = New System.Drawing.Size(136, 21)
        Me.TxtUbicacion.TabIndex = 75
        '
        'LblLote
        '
        Me.LblLote.Location = New System.Drawing.Point(8, 82)
        Me.LblLote.Name = "LblLote"
        Me.LblLote.Size = New System.Drawing.Size(31, 13)
        Me.LblLote.TabIndex = 74
        Me.LblLote.Text = "Lote"
        Me.LblLote.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtLote
        '
        Me.TryDataBinding(Me.TxtLote, New System.Windows.Forms.Binding("Text", Me, "Lote", True))
        Me.TxtLote.DisabledBackColor = System.Drawing.Color.White
        Me.TxtLote.Enabled = False
        Me.TxtLote.Location = New System.Drawing.Point(88, 82)
        Me.TxtLote.Name = "TxtLote"
        Me.TxtLote.ReadOnly = True
        Me.TxtLote.Size = New System.Drawing.Size(136, 21)
        Me.TxtLote.TabIndex = 73
        '
        'txtEstado
        '
        Me.txtEstado.DisabledBackColor = System.Drawing.Color.White
        Me.txtEstado.Enabled = False
        Me.txtEstado.Location = New System.Drawing.Point(280, 8)
        Me.txtEstado.Name = "txtEstado"
        Me.txtEstado.ReadOnly = True
        Me.txtEstado.Size = New System.Drawing.Size(152, 21)
        Me.txtEstado.TabIndex = 1
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(232, 8)
        Me.LblEstado.Name = "LblEstado"
        Me.LblEstado.Size = New System.Drawing.Size(45, 13)
        Me.LblEstado.TabIndex = 72
        Me.LblEstado.Text = "Estado"
        '
        'UlblDescAlmacen
        '
        Me.TryDataBinding(Me.UlblDescAlmacen, New System.Windows.Forms.Binding("Text", Me, "DescAlmacen", True))
        Me.UlblDescAlmacen.Location = New System.Drawing.Point(232, 56)
        Me.UlblDescAlmacen.Name = "UlblDescAlmacen"
        Me.UlblDescAlmacen.Size = New System.Drawing.Size(288, 23)
        Me.UlblDescAlmacen.TabIndex = 70
        Me.UlblDescAlmacen.UseMnemonic = False
        '
        'LblAlmacen
        '
        Me.LblAlmacen.Location = New System.Drawing.Point(8, 56)
        Me.LblAlmacen.Name = "LblAlmacen"
        Me.LblAlmacen.Size = New System.Drawing.Size(56, 13)
        Me.LblAlmacen.TabIndex = 69
        Me.LblAlmacen.Text = "Almacén"
        Me.LblAlmacen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UlblDescArticulo
        '
        Me.TryDataBinding(Me.UlblDescArticulo, New System.Windows.Forms.Binding("Text", Me, "DescArticulo", True))
        Me.UlblDescArticulo.Location = New System.Drawing.Point(232, 32)
        Me.UlblDescArticulo.Name = "UlblDescArticulo"
        Me.UlblDescArticulo.Size = New System.Drawing.Size(288, 23)
        Me.UlblDescArticulo.TabIndex = 68
        Me.UlblDescArticulo.UseMnemonic = False
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(8, 32)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblArticulo.TabIndex = 67
        Me.LblArticulo.Text = "Artículo"
        Me.LblArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblNOrden
        '
        Me.LblNOrden.Location = New System.Drawing.Point(8, 8)
        Me.LblNOrden.Name = "LblNOrden"
        Me.LblNOrden.Size = New System.Drawing.Size(76, 13)
        Me.LblNOrden.TabIndex = 65
        Me.LblNOrden.Text = "Núm. Orden"
        Me.LblNOrden.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FraStockFisico
        '
        Me.FraStockFisico.Controls.Add(Me.ulDescOperario)
        Me.FraStockFisico.Controls.Add(Me.cboTipoMovimiento)
        Me.FraStockFisico.Controls.Add(Me.LblTipoMov)
        Me.FraStockFisico.Controls.Add(Me.ChkGenerarEtiquetas)
        Me.FraStockFisico.Controls.Add(Me.NtbPiezasCaja)
        Me.FraStockFisico.Controls.Add(Me.AdvOperario)
        Me.FraStockFisico.Controls.Add(Me.LblOperario)
        Me.FraStockFisico.Controls.Add(Me.ClbFechaProd)
        Me.FraStockFisico.Controls.Add(Me.LblFechaProd)
        Me.FraStockFisico.Controls.Add(Me.LblPiezasCaja)
        Me.FraStockFisico.Location = New System.Drawing.Point(508, 132)
        Me.FraStockFisico.Name = "FraStockFisico"
        Me.FraStockFisico.Size = New System.Drawing.Size(288, 152)
        Me.FraStockFisico.TabIndex = 19
        Me.FraStockFisico.TabStop = False
        '
        'ulDescOperario
        '
        Me.TryDataBinding(Me.ulDescOperario, New System.Windows.Forms.Binding("Text", Me.AdvOperario, "DescOperario", True))
        Me.ulDescOperario.Location = New System.Drawing.Point(140, 53)
        Me.ulDescOperario.Name = "ulDescOperario"
        Me.ulDescOperario.Size = New System.Drawing.Size(143, 19)
        Me.ulDescOperario.TabIndex = 75
        Me.ulDescOperario.UseMnemonic = False
        '
        'cboTipoMovimiento
        '
        GridEXLayout1.LayoutString = resources.GetString("cboTipoMovimiento_DesignTimeLayout.LayoutString")
        Me.cboTipoMovimiento.DesignTimeLayout = GridEXLayout1
        Me.cboTipoMovimiento.DisabledBackColor = System.Drawing.Color.White
        Me.cboTipoMovimiento.DisplayMember = "DescTipoMovimiento"
        Me.cboTipoMovimiento.Location = New System.Drawing.Point(75, 76)
        Me.cboTipoMovimiento.Name = "cboTipoMovimiento"
        Me.cboTipoMovimiento.SelectedIndex = -1
        Me.cboTipoMovimiento.SelectedItem = Nothing
        Me.cboTipoMovimiento.Size = New System.Drawing.Size(168, 21)
        Me.cboTipoMovimiento.TabIndex = 22
        Me.cboTipoMovimiento.ValueMember = "IDTipoMovimiento"
        '
        'LblTipoMov
        '
        Me.LblTipoMov.Location = New System.Drawing.Point(3, 80)
        Me.LblTipoMov.Name = "LblTipoMov"
        Me.LblTipoMov.Size = New System.Drawing.Size(61, 13)
        Me.LblTipoMov.TabIndex = 71
        Me.LblTipoMov.Text = "Tipo Mov."
        '
        'ChkGenerarEtiquetas
        '
        Me.ChkGenerarEtiquetas.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkGenerarEtiquetas.Location = New System.Drawing.Point(3, 103)
        Me.ChkGenerarEtiquetas.Name = "ChkGenerarEtiquetas"
        Me.ChkGenerarEtiquetas.Size = New System.Drawing.Size(128, 16)
        Me.ChkGenerarEtiquetas.TabIndex = 23
        Me.ChkGenerarEtiquetas.Text = "Generar Etiquetas"
        '
        'NtbPiezasCaja
        '
        Me.NtbPiezasCaja.DisabledBackColor = System.Drawing.Color.White
        Me.NtbPiezasCaja.Location = New System.Drawing.Point(75, 126)
        Me.NtbPiezasCaja.Name = "NtbPiezasCaja"
        Me.NtbPiezasCaja.Size = New System.Drawing.Size(80, 21)
        Me.NtbPiezasCaja.TabIndex = 24
        '
        'AdvOperario
        '
        Me.AdvOperario.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOperario.EntityName = "Operario"
        Me.AdvOperario.Location = New System.Drawing.Point(75, 48)
        Me.AdvOperario.Name = "AdvOperario"
        Me.AdvOperario.PrimaryDataFields = "IDOperario"
        Me.AdvOperario.SecondaryDataFields = "IDOperario"
        Me.AdvOperario.Size = New System.Drawing.Size(64, 23)
        Me.AdvOperario.TabIndex = 21
        '
        'LblOperario
        '
        Me.LblOperario.Location = New System.Drawing.Point(3, 52)
        Me.LblOperario.Name = "LblOperario"
        Me.LblOperario.Size = New System.Drawing.Size(57, 13)
        Me.LblOperario.TabIndex = 61
        Me.LblOperario.Text = "Operario"
        Me.LblOperario.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaProd
        '
        Me.ClbFechaProd.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaProd.Location = New System.Drawing.Point(75, 24)
        Me.ClbFechaProd.Name = "ClbFechaProd"
        Me.ClbFechaProd.ShowUpDown = True
        Me.ClbFechaProd.Size = New System.Drawing.Size(112, 21)
        Me.ClbFechaProd.TabIndex = 20
        '
        'LblFechaProd
        '
        Me.LblFechaProd.Location = New System.Drawing.Point(3, 27)
        Me.LblFechaProd.Name = "LblFechaProd"
        Me.LblFechaProd.Size = New System.Drawing.Size(74, 13)
        Me.LblFechaProd.TabIndex = 60
        Me.LblFechaProd.Text = "Fecha Prod."
        Me.LblFechaProd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPiezasCaja
        '
        Me.LblPiezasCaja.Location = New System.Drawing.Point(3, 130)
        Me.LblPiezasCaja.Name = "LblPiezasCaja"
        Me.LblPiezasCaja.Size = New System.Drawing.Size(75, 13)
        Me.LblPiezasCaja.TabIndex = 55
        Me.LblPiezasCaja.Text = "Piezas/Caja"
        Me.LblPiezasCaja.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FraQProducidas
        '
        Me.FraQProducidas.Controls.Add(Me.lblBuenas2Ud)
        Me.FraQProducidas.Controls.Add(Me.ntbBuenas2UD)
        Me.FraQProducidas.Controls.Add(Me.cmdDudosas)
        Me.FraQProducidas.Controls.Add(Me.cmdRechazadas)
        Me.FraQProducidas.Controls.Add(Me.cmdLoteSerieArticulo)
        Me.FraQProducidas.Controls.Add(Me.ChkGenerarOFArticuloFinal)
        Me.FraQProducidas.Controls.Add(Me.LblDudosas)
        Me.FraQProducidas.Controls.Add(Me.ntbDudosas)
        Me.FraQProducidas.Controls.Add(Me.LblRechazadas)
        Me.FraQProducidas.Controls.Add(Me.ntbRechazadas)
        Me.FraQProducidas.Controls.Add(Me.LblBuenas)
        Me.FraQProducidas.Controls.Add(Me.ntbBuenas)
        Me.FraQProducidas.Location = New System.Drawing.Point(260, 132)
        Me.FraQProducidas.Name = "FraQProducidas"
        Me.FraQProducidas.Size = New System.Drawing.Size(245, 152)
        Me.FraQProducidas.TabIndex = 11
        Me.FraQProducidas.TabStop = False
        Me.FraQProducidas.Text = "Cantidades Producidas"
        '
        'lblBuenas2Ud
        '
        Me.lblBuenas2Ud.Location = New System.Drawing.Point(4, 98)
        Me.lblBuenas2Ud.Name = "lblBuenas2Ud"
        Me.lblBuenas2Ud.Size = New System.Drawing.Size(102, 13)
        Me.lblBuenas2Ud.TabIndex = 36
        Me.lblBuenas2Ud.Text = "Buenas Seg. Ud."
        Me.lblBuenas2Ud.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBuenas2Ud.Visible = False
        '
        'ntbBuenas2UD
        '
        Me.ntbBuenas2UD.DisabledBackColor = System.Drawing.Color.White
        Me.ntbBuenas2UD.Location = New System.Drawing.Point(103, 96)
        Me.ntbBuenas2UD.Name = "ntbBuenas2UD"
        Me.ntbBuenas2UD.Size = New System.Drawing.Size(112, 21)
        Me.ntbBuenas2UD.TabIndex = 35
        Me.ntbBuenas2UD.Visible = False
        '
        'cmdDudosas
        '
        Me.cmdDudosas.ImageIndex = 2
        Me.cmdDudosas.ImageList = Me.iconos
        Me.cmdDudosas.Location = New System.Drawing.Point(219, 73)
        Me.cmdDudosas.Name = "cmdDudosas"
        Me.cmdDudosas.Size = New System.Drawing.Size(21, 21)
        Me.cmdDudosas.TabIndex = 17
        '
        'iconos
        '
        Me.iconos.ImageStream = CType(resources.GetObject("iconos.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.iconos.TransparentColor = System.Drawing.Color.Transparent
        Me.iconos.Images.SetKeyName(0, "")
        Me.iconos.Images.SetKeyName(1, "")
        Me.iconos.Images.SetKeyName(2, "")
        Me.iconos.Images.SetKeyName(3, "")
        '
        'cmdRechazadas
        '
        Me.cmdRechazadas.ImageIndex = 1
        Me.cmdRechazadas.ImageList = Me.iconos
        Me.cmdRechazadas.Location = New System.Drawing.Point(219, 49)
        Me.cmdRechazadas.Name = "cmdRechazadas"
        Me.cmdRechazadas.Size = New System.Drawing.Size(21, 21)
        Me.cmdRechazadas.TabIndex = 15
        '
        'cmdLoteSerieArticulo
        '
        Me.cmdLoteSerieArticulo.ImageIndex = 0
        Me.cmdLoteSerieArticulo.ImageList = Me.iconos
        Me.cmdLoteSerieArticulo.Location = New System.Drawing.Point(219, 24)
        Me.cmdLoteSerieArticulo.Name = "cmdLoteSerieArticulo"
        Me.cmdLoteSerieArticulo.Size = New System.Drawing.Size(21, 21)
        Me.cmdLoteSerieArticulo.TabIndex = 13
        Me.cmdLoteSerieArticulo.Visible = False
        '
        'ChkGenerarOFArticuloFinal
        '
        Me.ChkGenerarOFArticuloFinal.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.ChkGenerarOFArticuloFinal, New System.Windows.Forms.Binding("BindableValue", Me, "GenerarOFArticuloFinal", True))
        Me.ChkGenerarOFArticuloFinal.Enabled = False
        Me.ChkGenerarOFArticuloFinal.Location = New System.Drawing.Point(4, 124)
        Me.ChkGenerarOFArticuloFinal.Name = "ChkGenerarOFArticuloFinal"
        Me.ChkGenerarOFArticuloFinal.Size = New System.Drawing.Size(200, 21)
        Me.ChkGenerarOFArticuloFinal.TabIndex = 18
        Me.ChkGenerarOFArticuloFinal.Text = "Generar OF's Artículo Final"
        '
        'LblDudosas
        '
        Me.LblDudosas.Location = New System.Drawing.Point(4, 72)
        Me.LblDudosas.Name = "LblDudosas"
        Me.LblDudosas.Size = New System.Drawing.Size(56, 13)
        Me.LblDudosas.TabIndex = 32
        Me.LblDudosas.Text = "Dudosas"
        Me.LblDudosas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ntbDudosas
        '
        Me.ntbDudosas.DisabledBackColor = System.Drawing.Color.White
        Me.ntbDudosas.Location = New System.Drawing.Point(103, 73)
        Me.ntbDudosas.Name = "ntbDudosas"
        Me.ntbDudosas.ReadOnly = True
        Me.ntbDudosas.Size = New System.Drawing.Size(112, 21)
        Me.ntbDudosas.TabIndex = 16
        '
        'LblRechazadas
        '
        Me.LblRechazadas.Location = New System.Drawing.Point(4, 48)
        Me.LblRechazadas.Name = "LblRechazadas"
        Me.LblRechazadas.Size = New System.Drawing.Size(75, 13)
        Me.LblRechazadas.TabIndex = 33
        Me.LblRechazadas.Text = "Rechazadas"
        Me.LblRechazadas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ntbRechazadas
        '
        Me.ntbRechazadas.DisabledBackColor = System.Drawing.Color.White
        Me.ntbRechazadas.Location = New System.Drawing.Point(103, 48)
        Me.ntbRechazadas.Name = "ntbRechazadas"
        Me.ntbRechazadas.ReadOnly = True
        Me.ntbRechazadas.Size = New System.Drawing.Size(112, 21)
        Me.ntbRechazadas.TabIndex = 14
        '
        'LblBuenas
        '
        Me.LblBuenas.Location = New System.Drawing.Point(4, 24)
        Me.LblBuenas.Name = "LblBuenas"
        Me.LblBuenas.Size = New System.Drawing.Size(49, 13)
        Me.LblBuenas.TabIndex = 34
        Me.LblBuenas.Text = "Buenas"
        Me.LblBuenas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ntbBuenas
        '
        Me.ntbBuenas.DisabledBackColor = System.Drawing.Color.White
        Me.ntbBuenas.Location = New System.Drawing.Point(103, 24)
        Me.ntbBuenas.Name = "ntbBuenas"
        Me.ntbBuenas.Size = New System.Drawing.Size(112, 21)
        Me.ntbBuenas.TabIndex = 12
        '
        'FraQOrden
        '
        Me.FraQOrden.Controls.Add(Me.LblQDudosa)
        Me.FraQOrden.Controls.Add(Me.ntbQDudosa)
        Me.FraQOrden.Controls.Add(Me.LblQPendiente)
        Me.FraQOrden.Controls.Add(Me.ntbQPendiente)
        Me.FraQOrden.Controls.Add(Me.LblQFabricar)
        Me.FraQOrden.Controls.Add(Me.ntbQFabricar)
        Me.FraQOrden.Controls.Add(Me.LblQRechazada)
        Me.FraQOrden.Controls.Add(Me.ntbQRechazada)
        Me.FraQOrden.Controls.Add(Me.LblQFabricada)
        Me.FraQOrden.Controls.Add(Me.ntbQFabricada)
        Me.FraQOrden.Location = New System.Drawing.Point(8, 132)
        Me.FraQOrden.Name = "FraQOrden"
        Me.FraQOrden.Size = New System.Drawing.Size(250, 152)
        Me.FraQOrden.TabIndex = 5
        Me.FraQOrden.TabStop = False
        Me.FraQOrden.Text = "Cantidades de la Orden"
        '
        'LblQDudosa
        '
        Me.LblQDudosa.Location = New System.Drawing.Point(8, 96)
        Me.LblQDudosa.Name = "LblQDudosa"
        Me.LblQDudosa.Size = New System.Drawing.Size(111, 13)
        Me.LblQDudosa.TabIndex = 0
        Me.LblQDudosa.Text = "Cantidad Dudosas"
        Me.LblQDudosa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ntbQDudosa
        '
        Me.TryDataBinding(Me.ntbQDudosa, New System.Windows.Forms.Binding("Value", Me, "QDudosa", True))
        Me.ntbQDudosa.DisabledBackColor = System.Drawing.Color.White
        Me.ntbQDudosa.Enabled = False
        Me.ntbQDudosa.Location = New System.Drawing.Point(136, 96)
        Me.ntbQDudosa.Name = "ntbQDudosa"
        Me.ntbQDudosa.ReadOnly = True
        Me.ntbQDudosa.Size = New System.Drawing.Size(104, 21)
        Me.ntbQDudosa.TabIndex = 9
        '
        'LblQPendiente
        '
        Me.LblQPendiente.Location = New System.Drawing.Point(8, 120)
        Me.LblQPendiente.Name = "LblQPendiente"
        Me.LblQPendiente.Size = New System.Drawing.Size(118, 13)
        Me.LblQPendiente.TabIndex = 26
        Me.LblQPendiente.Text = "Cantidad Pendiente"
        Me.LblQPendiente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ntbQPendiente
        '
        Me.ntbQPendiente.DisabledBackColor = System.Drawing.Color.White
        Me.ntbQPendiente.Enabled = False
        Me.ntbQPendiente.Location = New System.Drawing.Point(136, 120)
        Me.ntbQPendiente.Name = "ntbQPendiente"
        Me.ntbQPendiente.ReadOnly = True
        Me.ntbQPendiente.Size = New System.Drawing.Size(104, 21)
        Me.ntbQPendiente.TabIndex = 10
        '
        'LblQFabricar
        '
        Me.LblQFabricar.Location = New System.Drawing.Point(8, 24)
        Me.LblQFabricar.Name = "LblQFabricar"
        Me.LblQFabricar.Size = New System.Drawing.Size(118, 13)
        Me.LblQFabricar.TabIndex = 27
        Me.LblQFabricar.Text = "Cantidad a Fabricar"
        Me.LblQFabricar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ntbQFabricar
        '
        Me.TryDataBinding(Me.ntbQFabricar, New System.Windows.Forms.Binding("Value", Me, "QFabricar", True))
        Me.ntbQFabricar.DisabledBackColor = System.Drawing.Color.White
        Me.ntbQFabricar.Enabled = False
        Me.ntbQFabricar.Location = New System.Drawing.Point(136, 24)
        Me.ntbQFabricar.Name = "ntbQFabricar"
        Me.ntbQFabricar.ReadOnly = True
        Me.ntbQFabricar.Size = New System.Drawing.Size(104, 21)
        Me.ntbQFabricar.TabIndex = 6
        '
        'LblQRechazada
        '
        Me.LblQRechazada.Location = New System.Drawing.Point(8, 72)
        Me.LblQRechazada.Name = "LblQRechazada"
        Me.LblQRechazada.Size = New System.Drawing.Size(124, 13)
        Me.LblQRechazada.TabIndex = 28
        Me.LblQRechazada.Text = "Cantidad Rechazada"
        Me.LblQRechazada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ntbQRechazada
        '
        Me.TryDataBinding(Me.ntbQRechazada, New System.Windows.Forms.Binding("Value", Me, "QRechazada", True))
        Me.ntbQRechazada.DisabledBackColor = System.Drawing.Color.White
        Me.ntbQRechazada.Enabled = False
        Me.ntbQRechazada.Location = New System.Drawing.Point(136, 72)
        Me.ntbQRechazada.Name = "ntbQRechazada"
        Me.ntbQRechazada.ReadOnly = True
        Me.ntbQRechazada.Size = New System.Drawing.Size(104, 21)
        Me.ntbQRechazada.TabIndex = 8
        '
        'LblQFabricada
        '
        Me.LblQFabricada.Location = New System.Drawing.Point(8, 48)
        Me.LblQFabricada.Name = "LblQFabricada"
        Me.LblQFabricada.Size = New System.Drawing.Size(116, 13)
        Me.LblQFabricada.TabIndex = 29
        Me.LblQFabricada.Text = "Cantidad Fabricada"
        Me.LblQFabricada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ntbQFabricada
        '
        Me.TryDataBinding(Me.ntbQFabricada, New System.Windows.Forms.Binding("Value", Me, "QFabricada", True))
        Me.ntbQFabricada.DisabledBackColor = System.Drawing.Color.White
        Me.ntbQFabricada.Enabled = False
        Me.ntbQFabricada.Location = New System.Drawing.Point(136, 48)
        Me.ntbQFabricada.Name = "ntbQFabricada"
        Me.ntbQFabricada.ReadOnly = True
        Me.ntbQFabricada.Size = New System.Drawing.Size(104, 21)
        Me.ntbQFabricada.TabIndex = 7
        '
        'TxtArticulo
        '
        Me.TryDataBinding(Me.TxtArticulo, New System.Windows.Forms.Binding("Text", Me, "IDArticulo", True))
        Me.TxtArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtArticulo.Enabled = False
        Me.TxtArticulo.Location = New System.Drawing.Point(88, 32)
        Me.TxtArticulo.Name = "TxtArticulo"
        Me.TxtArticulo.ReadOnly = True
        Me.TxtArticulo.Size = New System.Drawing.Size(136, 21)
        Me.TxtArticulo.TabIndex = 2
        '
        'TxtAlmacen
        '
        Me.TryDataBinding(Me.TxtAlmacen, New System.Windows.Forms.Binding("Text", Me, "IDAlmacen", True))
        Me.TxtAlmacen.DisabledBackColor = System.Drawing.Color.White
        Me.TxtAlmacen.Enabled = False
        Me.TxtAlmacen.Location = New System.Drawing.Point(88, 56)
        Me.TxtAlmacen.Name = "TxtAlmacen"
        Me.TxtAlmacen.ReadOnly = True
        Me.TxtAlmacen.Size = New System.Drawing.Size(136, 21)
        Me.TxtAlmacen.TabIndex = 3
        '
        'TxtNOrden
        '
        Me.TryDataBinding(Me.TxtNOrden, New System.Windows.Forms.Binding("Text", Me, "NOrden", True))
        Me.TxtNOrden.DisabledBackColor = System.Drawing.Color.White
        Me.TxtNOrden.Enabled = False
        Me.TxtNOrden.Location = New System.Drawing.Point(88, 8)
        Me.TxtNOrden.Name = "TxtNOrden"
        Me.TxtNOrden.ReadOnly = True
        Me.TxtNOrden.Size = New System.Drawing.Size(136, 21)
        Me.TxtNOrden.TabIndex = 0
        '
        'LblStockFisico
        '
        Me.LblStockFisico.Location = New System.Drawing.Point(536, 64)
        Me.LblStockFisico.Name = "LblStockFisico"
        Me.LblStockFisico.Size = New System.Drawing.Size(74, 13)
        Me.LblStockFisico.TabIndex = 23
        Me.LblStockFisico.Text = "Stock Físico"
        Me.LblStockFisico.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbStockFisico
        '
        Me.TryDataBinding(Me.NtbStockFisico, New System.Windows.Forms.Binding("Value", Me, "StockFisico", True))
        Me.NtbStockFisico.DisabledBackColor = System.Drawing.Color.White
        Me.NtbStockFisico.Enabled = False
        Me.NtbStockFisico.Location = New System.Drawing.Point(616, 64)
        Me.NtbStockFisico.Name = "NtbStockFisico"
        Me.NtbStockFisico.ReadOnly = True
        Me.NtbStockFisico.Size = New System.Drawing.Size(96, 21)
        Me.NtbStockFisico.TabIndex = 4
        '
        'grxMateriales
        '
        Me.grxMateriales.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDComponente", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDArticulo", "IDComponente")}), "advArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDAlmacen", "Almacen", "IDAlmacen", "advAlmacen")})
        GridEXLayout2.LayoutString = resources.GetString("grxMateriales_DesignTimeLayout.LayoutString")
        Me.grxMateriales.DesignTimeLayout = GridEXLayout2
        Me.grxMateriales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxMateriales.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grxMateriales.EntityName = "OrdenEstructura"
        Me.grxMateriales.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grxMateriales.FrozenColumns = 2
        Me.grxMateriales.Location = New System.Drawing.Point(0, 290)
        Me.grxMateriales.Name = "grxMateriales"
        Me.grxMateriales.PrimaryDataFields = "IDOrden"
        Me.grxMateriales.SecondaryDataFields = "IDOrden"
        Me.grxMateriales.Size = New System.Drawing.Size(800, 188)
        Me.grxMateriales.TabIndex = 25
        Me.grxMateriales.ViewName = "vFrmOrdenFabricacionListaMaterialesNoDescontados"
        '
        'MntCtlProdOFCompleta
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(808, 551)
        Me.EntityName = "OrdenFabricacion"
        Me.Name = "MntCtlProdOFCompleta"
        Me.NavigationFields = "NOrden"
        Me.ViewName = "frmMntCtlProdOFCompleta"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.PnlCabecera.ResumeLayout(False)
        Me.PnlCabecera.PerformLayout()
        Me.FraStockFisico.ResumeLayout(False)
        Me.FraStockFisico.PerformLayout()
        CType(Me.cboTipoMovimiento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraQProducidas.ResumeLayout(False)
        Me.FraQProducidas.PerformLayout()
        Me.FraQOrden.ResumeLayout(False)
        Me.FraQOrden.PerformLayout()
        CType(Me.grxMateriales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblBuenas2Ud As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbBuenas2UD As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblLote As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtLote As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblUbicacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtUbicacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents PnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents AdvOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblNOrden As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FraStockFisico As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FraQProducidas As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FraQOrden As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblQDudosa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblQPendiente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblQFabricar As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblQRechazada As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblQFabricada As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblPiezasCaja As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaProd As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaProd As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents TxtNOrden As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents UlblDescArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents TxtAlmacen As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents UlblDescAlmacen As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblAlmacen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblDudosas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblRechazadas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblBuenas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbStockFisico As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblStockFisico As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ChkGenerarEtiquetas As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents LblTipoMov As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbPiezasCaja As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents grxMateriales As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents cboTipoMovimiento As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents ntbQPendiente As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbDudosas As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbRechazadas As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbBuenas As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbQDudosa As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbQFabricar As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbQRechazada As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbQFabricada As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents iconos As System.Windows.Forms.ImageList
    Friend WithEvents LblEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtEstado As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents cmdRechazadas As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdDudosas As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ChkGenerarOFArticuloFinal As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ulDescOperario As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents cmdLoteSerieArticulo As Cyrinex.Expertis.Engine.UI.Button
End Class
