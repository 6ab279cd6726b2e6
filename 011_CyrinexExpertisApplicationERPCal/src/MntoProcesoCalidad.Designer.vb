<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoProcesoCalidad
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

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
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim JanusLayoutReference3 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoProcesoCalidad))
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim JanusLayoutReference5 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.pnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtRuta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblRuta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblUbicacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtUbicacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblLote = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtLote = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtEstado = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulblDescAlmacen = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblAlmacen = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulblDescArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNOrden = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtArticulo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtAlmacen = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtNOrden = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblStockFisico = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbStockFisico = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fraQOrden = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblQDudosa = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbQDudosa = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblQPendiente = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbQPendiente = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblQFabricar = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbQFabricar = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblQRechazada = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbQRechazada = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblQFabricada = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbQFabricada = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.grdAvance = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.FrmAtributos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.grdAtributos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.FrmVariables = New Cyrinex.Expertis.Engine.UI.Frame
        Me.grdVariables = New Cyrinex.Expertis.Engine.UI.Grid
        Me.grdControlProceso = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.pnlCabecera.suspendlayout()
        Me.fraQOrden.SuspendLayout()
        CType(Me.grdAvance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.suspendlayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.FrmAtributos.SuspendLayout()
        CType(Me.grdAtributos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmVariables.SuspendLayout()
        CType(Me.grdVariables, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdControlProceso, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(716, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Panel1)
        Me.MainPanel.Controls.Add(Me.grdAvance)
        Me.MainPanel.Controls.Add(Me.pnlCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(708, 451)
        '
        'pnlCabecera
        '
        Me.pnlCabecera.Controls.Add(Me.txtRuta)
        Me.pnlCabecera.Controls.Add(Me.lblRuta)
        Me.pnlCabecera.Controls.Add(Me.lblUbicacion)
        Me.pnlCabecera.Controls.Add(Me.txtUbicacion)
        Me.pnlCabecera.Controls.Add(Me.lblLote)
        Me.pnlCabecera.Controls.Add(Me.txtLote)
        Me.pnlCabecera.Controls.Add(Me.txtEstado)
        Me.pnlCabecera.Controls.Add(Me.lblEstado)
        Me.pnlCabecera.Controls.Add(Me.ulblDescAlmacen)
        Me.pnlCabecera.Controls.Add(Me.lblAlmacen)
        Me.pnlCabecera.Controls.Add(Me.ulblDescArticulo)
        Me.pnlCabecera.Controls.Add(Me.lblArticulo)
        Me.pnlCabecera.Controls.Add(Me.lblNOrden)
        Me.pnlCabecera.Controls.Add(Me.txtArticulo)
        Me.pnlCabecera.Controls.Add(Me.txtAlmacen)
        Me.pnlCabecera.Controls.Add(Me.txtNOrden)
        Me.pnlCabecera.Controls.Add(Me.lblStockFisico)
        Me.pnlCabecera.Controls.Add(Me.ntbStockFisico)
        Me.pnlCabecera.Controls.Add(Me.fraQOrden)
        Me.pnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.pnlCabecera.Name = "pnlCabecera"
        Me.pnlCabecera.Size = New System.Drawing.Size(708, 145)
        Me.pnlCabecera.TabIndex = 0
        '
        'txtRuta
        '
        Me.TryDataBinding(Me.txtRuta, New System.Windows.Forms.Binding("Text", Me, "IDRuta", True))
        Me.txtRuta.DisabledBackColor = System.Drawing.Color.White
        Me.txtRuta.Enabled = False
        Me.txtRuta.Location = New System.Drawing.Point(349, 89)
        Me.txtRuta.Name = "txtRuta"
        Me.txtRuta.ReadOnly = True
        Me.txtRuta.Size = New System.Drawing.Size(121, 21)
        Me.txtRuta.TabIndex = 18
        '
        'lblRuta
        '
        Me.lblRuta.Location = New System.Drawing.Point(282, 93)
        Me.lblRuta.Name = "lblRuta"
        Me.lblRuta.Size = New System.Drawing.Size(33, 13)
        Me.lblRuta.TabIndex = 17
        Me.lblRuta.Text = "Ruta"
        '
        'lblUbicacion
        '
        Me.lblUbicacion.Location = New System.Drawing.Point(282, 120)
        Me.lblUbicacion.Name = "lblUbicacion"
        Me.lblUbicacion.Size = New System.Drawing.Size(61, 13)
        Me.lblUbicacion.TabIndex = 14
        Me.lblUbicacion.Text = "Ubicación"
        Me.lblUbicacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtUbicacion
        '
        Me.TryDataBinding(Me.txtUbicacion, New System.Windows.Forms.Binding("Text", Me, "IDUbicacion", True))
        Me.txtUbicacion.DisabledBackColor = System.Drawing.Color.White
        Me.txtUbicacion.Enabled = False
        Me.txtUbicacion.Location = New System.Drawing.Point(349, 116)
        Me.txtUbicacion.Name = "txtUbicacion"
        Me.txtUbicacion.ReadOnly = True
        Me.txtUbicacion.Size = New System.Drawing.Size(121, 21)
        Me.txtUbicacion.TabIndex = 15
        '
        'lblLote
        '
        Me.lblLote.Location = New System.Drawing.Point(8, 120)
        Me.lblLote.Name = "lblLote"
        Me.lblLote.Size = New System.Drawing.Size(31, 13)
        Me.lblLote.TabIndex = 12
        Me.lblLote.Text = "Lote"
        Me.lblLote.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLote
        '
        Me.TryDataBinding(Me.txtLote, New System.Windows.Forms.Binding("Text", Me, "Lote", True))
        Me.txtLote.DisabledBackColor = System.Drawing.Color.White
        Me.txtLote.Enabled = False
        Me.txtLote.Location = New System.Drawing.Point(88, 116)
        Me.txtLote.Name = "txtLote"
        Me.txtLote.ReadOnly = True
        Me.txtLote.Size = New System.Drawing.Size(136, 21)
        Me.txtLote.TabIndex = 13
        '
        'txtEstado
        '
        Me.TryDataBinding(Me.txtEstado, New System.Windows.Forms.Binding("Text", Me, "Estado", True))
        Me.txtEstado.DisabledBackColor = System.Drawing.Color.White
        Me.txtEstado.Enabled = False
        Me.txtEstado.Location = New System.Drawing.Point(349, 8)
        Me.txtEstado.Name = "txtEstado"
        Me.txtEstado.ReadOnly = True
        Me.txtEstado.Size = New System.Drawing.Size(121, 21)
        Me.txtEstado.TabIndex = 3
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(282, 12)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblEstado.TabIndex = 2
        Me.lblEstado.Text = "Estado"
        '
        'ulblDescAlmacen
        '
        Me.TryDataBinding(Me.ulblDescAlmacen, New System.Windows.Forms.Binding("Text", Me, "DescAlmacen", True))
        Me.ulblDescAlmacen.Location = New System.Drawing.Point(230, 61)
        Me.ulblDescAlmacen.Name = "ulblDescAlmacen"
        Me.ulblDescAlmacen.Size = New System.Drawing.Size(240, 23)
        Me.ulblDescAlmacen.TabIndex = 9
        Me.ulblDescAlmacen.UseMnemonic = False
        '
        'lblAlmacen
        '
        Me.lblAlmacen.Location = New System.Drawing.Point(8, 66)
        Me.lblAlmacen.Name = "lblAlmacen"
        Me.lblAlmacen.Size = New System.Drawing.Size(56, 13)
        Me.lblAlmacen.TabIndex = 7
        Me.lblAlmacen.Text = "Almacén"
        Me.lblAlmacen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ulblDescArticulo
        '
        Me.TryDataBinding(Me.ulblDescArticulo, New System.Windows.Forms.Binding("Text", Me, "DescArticulo", True))
        Me.ulblDescArticulo.Location = New System.Drawing.Point(230, 34)
        Me.ulblDescArticulo.Name = "ulblDescArticulo"
        Me.ulblDescArticulo.Size = New System.Drawing.Size(240, 23)
        Me.ulblDescArticulo.TabIndex = 6
        Me.ulblDescArticulo.UseMnemonic = False
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(8, 39)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblArticulo.TabIndex = 4
        Me.lblArticulo.Text = "Artículo"
        Me.lblArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNOrden
        '
        Me.lblNOrden.Location = New System.Drawing.Point(8, 12)
        Me.lblNOrden.Name = "lblNOrden"
        Me.lblNOrden.Size = New System.Drawing.Size(76, 13)
        Me.lblNOrden.TabIndex = 0
        Me.lblNOrden.Text = "Núm. Orden"
        Me.lblNOrden.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtArticulo
        '
        Me.TryDataBinding(Me.txtArticulo, New System.Windows.Forms.Binding("Text", Me, "IDArticulo", True))
        Me.txtArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.txtArticulo.Enabled = False
        Me.txtArticulo.Location = New System.Drawing.Point(88, 35)
        Me.txtArticulo.Name = "txtArticulo"
        Me.txtArticulo.ReadOnly = True
        Me.txtArticulo.Size = New System.Drawing.Size(136, 21)
        Me.txtArticulo.TabIndex = 5
        '
        'txtAlmacen
        '
        Me.TryDataBinding(Me.txtAlmacen, New System.Windows.Forms.Binding("Text", Me, "IDAlmacen", True))
        Me.txtAlmacen.DisabledBackColor = System.Drawing.Color.White
        Me.txtAlmacen.Enabled = False
        Me.txtAlmacen.Location = New System.Drawing.Point(88, 62)
        Me.txtAlmacen.Name = "txtAlmacen"
        Me.txtAlmacen.ReadOnly = True
        Me.txtAlmacen.Size = New System.Drawing.Size(136, 21)
        Me.txtAlmacen.TabIndex = 8
        '
        'txtNOrden
        '
        Me.TryDataBinding(Me.txtNOrden, New System.Windows.Forms.Binding("Text", Me, "NOrden", True))
        Me.txtNOrden.DisabledBackColor = System.Drawing.Color.White
        Me.txtNOrden.Enabled = False
        Me.txtNOrden.Location = New System.Drawing.Point(88, 8)
        Me.txtNOrden.Name = "txtNOrden"
        Me.txtNOrden.ReadOnly = True
        Me.txtNOrden.Size = New System.Drawing.Size(136, 21)
        Me.txtNOrden.TabIndex = 1
        '
        'lblStockFisico
        '
        Me.lblStockFisico.Location = New System.Drawing.Point(8, 93)
        Me.lblStockFisico.Name = "lblStockFisico"
        Me.lblStockFisico.Size = New System.Drawing.Size(74, 13)
        Me.lblStockFisico.TabIndex = 10
        Me.lblStockFisico.Text = "Stock Físico"
        Me.lblStockFisico.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ntbStockFisico
        '
        Me.TryDataBinding(Me.ntbStockFisico, New System.Windows.Forms.Binding("Value", Me, "StockFisico", True))
        Me.ntbStockFisico.DisabledBackColor = System.Drawing.Color.White
        Me.ntbStockFisico.Enabled = False
        Me.ntbStockFisico.Location = New System.Drawing.Point(88, 89)
        Me.ntbStockFisico.Name = "ntbStockFisico"
        Me.ntbStockFisico.ReadOnly = True
        Me.ntbStockFisico.Size = New System.Drawing.Size(136, 21)
        Me.ntbStockFisico.TabIndex = 11
        '
        'fraQOrden
        '
        Me.fraQOrden.Controls.Add(Me.lblQDudosa)
        Me.fraQOrden.Controls.Add(Me.ntbQDudosa)
        Me.fraQOrden.Controls.Add(Me.lblQPendiente)
        Me.fraQOrden.Controls.Add(Me.ntbQPendiente)
        Me.fraQOrden.Controls.Add(Me.lblQFabricar)
        Me.fraQOrden.Controls.Add(Me.ntbQFabricar)
        Me.fraQOrden.Controls.Add(Me.lblQRechazada)
        Me.fraQOrden.Controls.Add(Me.ntbQRechazada)
        Me.fraQOrden.Controls.Add(Me.lblQFabricada)
        Me.fraQOrden.Controls.Add(Me.ntbQFabricada)
        Me.fraQOrden.Dock = System.Windows.Forms.DockStyle.Right
        Me.fraQOrden.Location = New System.Drawing.Point(476, 0)
        Me.fraQOrden.Name = "fraQOrden"
        Me.fraQOrden.Size = New System.Drawing.Size(232, 145)
        Me.fraQOrden.TabIndex = 16
        Me.fraQOrden.TabStop = False
        Me.fraQOrden.Text = "Cantidades de la Orden"
        '
        'lblQDudosa
        '
        Me.lblQDudosa.Location = New System.Drawing.Point(8, 96)
        Me.lblQDudosa.Name = "lblQDudosa"
        Me.lblQDudosa.Size = New System.Drawing.Size(111, 13)
        Me.lblQDudosa.TabIndex = 6
        Me.lblQDudosa.Text = "Cantidad Dudosas"
        Me.lblQDudosa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ntbQDudosa
        '
        Me.TryDataBinding(Me.ntbQDudosa, New System.Windows.Forms.Binding("Value", Me, "QDudosa", True))
        Me.ntbQDudosa.DisabledBackColor = System.Drawing.Color.White
        Me.ntbQDudosa.Enabled = False
        Me.ntbQDudosa.Location = New System.Drawing.Point(134, 92)
        Me.ntbQDudosa.Name = "ntbQDudosa"
        Me.ntbQDudosa.ReadOnly = True
        Me.ntbQDudosa.Size = New System.Drawing.Size(92, 21)
        Me.ntbQDudosa.TabIndex = 7
        '
        'lblQPendiente
        '
        Me.lblQPendiente.Location = New System.Drawing.Point(8, 120)
        Me.lblQPendiente.Name = "lblQPendiente"
        Me.lblQPendiente.Size = New System.Drawing.Size(118, 13)
        Me.lblQPendiente.TabIndex = 8
        Me.lblQPendiente.Text = "Cantidad Pendiente"
        Me.lblQPendiente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ntbQPendiente
        '
        Me.TryDataBinding(Me.ntbQPendiente, New System.Windows.Forms.Binding("Value", Me, "QPendiente", True))
        Me.ntbQPendiente.DisabledBackColor = System.Drawing.Color.White
        Me.ntbQPendiente.Enabled = False
        Me.ntbQPendiente.Location = New System.Drawing.Point(134, 116)
        Me.ntbQPendiente.Name = "ntbQPendiente"
        Me.ntbQPendiente.ReadOnly = True
        Me.ntbQPendiente.Size = New System.Drawing.Size(92, 21)
        Me.ntbQPendiente.TabIndex = 9
        '
        'lblQFabricar
        '
        Me.lblQFabricar.Location = New System.Drawing.Point(8, 24)
        Me.lblQFabricar.Name = "lblQFabricar"
        Me.lblQFabricar.Size = New System.Drawing.Size(118, 13)
        Me.lblQFabricar.TabIndex = 0
        Me.lblQFabricar.Text = "Cantidad a Fabricar"
        Me.lblQFabricar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ntbQFabricar
        '
        Me.TryDataBinding(Me.ntbQFabricar, New System.Windows.Forms.Binding("Value", Me, "QFabricar", True))
        Me.ntbQFabricar.DisabledBackColor = System.Drawing.Color.White
        Me.ntbQFabricar.Enabled = False
        Me.ntbQFabricar.Location = New System.Drawing.Point(134, 20)
        Me.ntbQFabricar.Name = "ntbQFabricar"
        Me.ntbQFabricar.ReadOnly = True
        Me.ntbQFabricar.Size = New System.Drawing.Size(92, 21)
        Me.ntbQFabricar.TabIndex = 1
        '
        'lblQRechazada
        '
        Me.lblQRechazada.Location = New System.Drawing.Point(8, 72)
        Me.lblQRechazada.Name = "lblQRechazada"
        Me.lblQRechazada.Size = New System.Drawing.Size(124, 13)
        Me.lblQRechazada.TabIndex = 4
        Me.lblQRechazada.Text = "Cantidad Rechazada"
        Me.lblQRechazada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ntbQRechazada
        '
        Me.TryDataBinding(Me.ntbQRechazada, New System.Windows.Forms.Binding("Value", Me, "QRechazada", True))
        Me.ntbQRechazada.DisabledBackColor = System.Drawing.Color.White
        Me.ntbQRechazada.Enabled = False
        Me.ntbQRechazada.Location = New System.Drawing.Point(134, 68)
        Me.ntbQRechazada.Name = "ntbQRechazada"
        Me.ntbQRechazada.ReadOnly = True
        Me.ntbQRechazada.Size = New System.Drawing.Size(92, 21)
        Me.ntbQRechazada.TabIndex = 5
        '
        'lblQFabricada
        '
        Me.lblQFabricada.Location = New System.Drawing.Point(8, 48)
        Me.lblQFabricada.Name = "lblQFabricada"
        Me.lblQFabricada.Size = New System.Drawing.Size(116, 13)
        Me.lblQFabricada.TabIndex = 2
        Me.lblQFabricada.Text = "Cantidad Fabricada"
        Me.lblQFabricada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ntbQFabricada
        '
        Me.TryDataBinding(Me.ntbQFabricada, New System.Windows.Forms.Binding("Value", Me, "QFabricada", True))
        Me.ntbQFabricada.DisabledBackColor = System.Drawing.Color.White
        Me.ntbQFabricada.Enabled = False
        Me.ntbQFabricada.Location = New System.Drawing.Point(134, 44)
        Me.ntbQFabricada.Name = "ntbQFabricada"
        Me.ntbQFabricada.ReadOnly = True
        Me.ntbQFabricada.Size = New System.Drawing.Size(92, 21)
        Me.ntbQFabricada.TabIndex = 3
        '
        'grdAvance
        '
        Me.grdAvance.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdAvance.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdAvance.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        GridEXLayout1.LayoutString = resources.GetString("grdAvance_DesignTimeLayout.LayoutString")
        Me.grdAvance.DesignTimeLayout = GridEXLayout1
        Me.grdAvance.Dock = System.Windows.Forms.DockStyle.Top
        Me.grdAvance.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grdAvance.EntityName = "OrdenRuta"
        Me.grdAvance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grdAvance.Location = New System.Drawing.Point(0, 145)
        Me.grdAvance.Name = "grdAvance"
        Me.grdAvance.PrimaryDataFields = "IDOrden"
        Me.grdAvance.SecondaryDataFields = "IDOrden"
        Me.grdAvance.Size = New System.Drawing.Size(708, 117)
        Me.grdAvance.TabIndex = 1
        Me.grdAvance.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grdAvance.ViewName = "vFrmOrdenFabricacionOperacionesAvance"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.SplitContainer1)
        Me.Panel1.Controls.Add(Me.grdControlProceso)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 262)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(708, 189)
        Me.Panel1.TabIndex = 21
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(250, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.FrmAtributos)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.FrmVariables)
        Me.SplitContainer1.Size = New System.Drawing.Size(458, 189)
        Me.SplitContainer1.SplitterDistance = 96
        Me.SplitContainer1.TabIndex = 1
        '
        'FrmAtributos
        '
        Me.FrmAtributos.Controls.Add(Me.grdAtributos)
        Me.FrmAtributos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmAtributos.Location = New System.Drawing.Point(0, 0)
        Me.FrmAtributos.Name = "FrmAtributos"
        Me.FrmAtributos.Size = New System.Drawing.Size(458, 96)
        Me.FrmAtributos.TabIndex = 18
        Me.FrmAtributos.TabStop = False
        Me.FrmAtributos.Text = "Controles por Atributos Tamaño Muestra"
        '
        'grdAtributos
        '
        Me.grdAtributos.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCaracteristica", "Caracteristica", "IDCaracteristica", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDCaracteristica", "IDCaracteristica")}), "tbMaestroCaracteristica")})
        Me.grdAtributos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdAtributos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdAtributos.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        JanusLayoutReference3.Instance = CType(resources.GetObject("grdAtributos_DesignTimeLayout_Reference_0.Instance"), Object)
        GridEXLayout2.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference3})
        GridEXLayout2.LayoutString = resources.GetString("grdAtributos_DesignTimeLayout.LayoutString")
        Me.grdAtributos.DesignTimeLayout = GridEXLayout2
        Me.grdAtributos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdAtributos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grdAtributos.EntityName = ""
        Me.grdAtributos.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grdAtributos.ImageList = Me.ImageList1
        Me.grdAtributos.Location = New System.Drawing.Point(3, 17)
        Me.grdAtributos.Name = "grdAtributos"
        Me.grdAtributos.PrimaryDataFields = Nothing
        Me.grdAtributos.RelationMode = Cyrinex.Expertis.Engine.RelationMode.Columns
        Me.grdAtributos.RequeryManually = True
        Me.grdAtributos.SecondaryDataFields = Nothing
        Me.grdAtributos.Size = New System.Drawing.Size(452, 76)
        Me.grdAtributos.TabIndex = 15
        Me.grdAtributos.ViewName = ""
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "note_edit.ico")
        Me.ImageList1.Images.SetKeyName(1, "potion_blue.ico")
        '
        'FrmVariables
        '
        Me.FrmVariables.Controls.Add(Me.grdVariables)
        Me.FrmVariables.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmVariables.Location = New System.Drawing.Point(0, 0)
        Me.FrmVariables.Name = "FrmVariables"
        Me.FrmVariables.Size = New System.Drawing.Size(458, 89)
        Me.FrmVariables.TabIndex = 19
        Me.FrmVariables.TabStop = False
        Me.FrmVariables.Text = "Controles por Variables Tamaño Muestra"
        '
        'grdVariables
        '
        Me.grdVariables.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCaracteristica", "Caracteristica", "IDCaracteristica", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDCaracteristica", "IDCaracteristica")}), "tbMaestroCaracteristica")})
        Me.grdVariables.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdVariables.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdVariables.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        JanusLayoutReference5.Instance = CType(resources.GetObject("grdVariables_DesignTimeLayout_Reference_0.Instance"), Object)
        GridEXLayout4.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference5})
        GridEXLayout4.LayoutString = resources.GetString("grdVariables_DesignTimeLayout.LayoutString")
        Me.grdVariables.DesignTimeLayout = GridEXLayout4
        Me.grdVariables.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdVariables.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grdVariables.EntityName = ""
        Me.grdVariables.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grdVariables.ImageList = Me.ImageList1
        Me.grdVariables.Location = New System.Drawing.Point(3, 17)
        Me.grdVariables.Name = "grdVariables"
        Me.grdVariables.PrimaryDataFields = Nothing
        Me.grdVariables.RelationMode = Cyrinex.Expertis.Engine.RelationMode.Columns
        Me.grdVariables.RequeryManually = True
        Me.grdVariables.SecondaryDataFields = Nothing
        Me.grdVariables.Size = New System.Drawing.Size(452, 69)
        Me.grdVariables.TabIndex = 16
        Me.grdVariables.ViewName = ""
        '
        'grdControlProceso
        '
        Me.grdControlProceso.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdControlProceso.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdControlProceso.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        GridEXLayout3.LayoutString = resources.GetString("grdControlProceso_DesignTimeLayout.LayoutString")
        Me.grdControlProceso.DesignTimeLayout = GridEXLayout3
        Me.grdControlProceso.Dock = System.Windows.Forms.DockStyle.Left
        Me.grdControlProceso.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grdControlProceso.EntityName = Nothing
        Me.grdControlProceso.Location = New System.Drawing.Point(0, 0)
        Me.grdControlProceso.Name = "grdControlProceso"
        Me.grdControlProceso.PrimaryDataFields = Nothing
        Me.grdControlProceso.SecondaryDataFields = Nothing
        Me.grdControlProceso.Size = New System.Drawing.Size(250, 189)
        Me.grdControlProceso.TabIndex = 0
        Me.grdControlProceso.ViewName = Nothing
        '
        'MntoProcesoCalidad
        '
        Me.AllowDeleteCommand = False
        Me.AllowNewCommand = False
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(716, 524)
        Me.EntityName = "OrdenFabricacion"
        Me.FindTextField = "NOrden"
        Me.LastUsedDescFields = "NOrden"
        Me.Name = "MntoProcesoCalidad"
        Me.NavigationFields = "NOrden"
        Me.Text = "MntoPautaProceso"
        Me.ViewName = "vMntoProcesoCalidad"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.pnlCabecera.ResumeLayout(False)
        Me.pnlCabecera.PerformLayout()
        Me.fraQOrden.ResumeLayout(False)
        Me.fraQOrden.PerformLayout()
        CType(Me.grdAvance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.FrmAtributos.ResumeLayout(False)
        CType(Me.grdAtributos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmVariables.ResumeLayout(False)
        CType(Me.grdVariables, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdControlProceso, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblUbicacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtUbicacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblLote As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtLote As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtEstado As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulblDescAlmacen As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblAlmacen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulblDescArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblNOrden As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fraQOrden As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblQDudosa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbQDudosa As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblQPendiente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbQPendiente As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblQFabricar As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbQFabricar As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblQRechazada As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbQRechazada As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblQFabricada As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbQFabricada As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtAlmacen As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtNOrden As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblStockFisico As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbStockFisico As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents grdAvance As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents grdControlProceso As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Public WithEvents FrmAtributos As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents grdAtributos As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents FrmVariables As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents grdVariables As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents txtRuta As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblRuta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
End Class
