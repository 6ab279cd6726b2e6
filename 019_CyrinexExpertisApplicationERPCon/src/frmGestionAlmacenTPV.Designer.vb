Imports System
Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGestionAlmacenTPV
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGestionAlmacenTPV))
        Dim GrdStock_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GrdTarifas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.ImgList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PnlGestionAlmacen = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.SplAlmTar = New System.Windows.Forms.SplitContainer()
        Me.FrmStockArticulos = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.GrdStock = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.pnlStockFisico = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.lblTotalStock = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtStockFisico = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.FrmTarifas = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.GrdTarifas = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.frmBusqueda = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.BtnCaract5 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.TxtCaract5 = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.BtnCaract4 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.TxtCaract4 = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.BtnCaract3 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.TxtCaract3 = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.BtnCaract2 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.TxtCaract2 = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.BtnCaract1 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.TxtCaract1 = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.BtnArticuloPadre = New Cyrinex.Expertis.Engine.UI.Button()
        Me.TxtArticuloPadre = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.BtnCodigo = New Cyrinex.Expertis.Engine.UI.Button()
        Me.TxtCodigo = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblCaract5 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblCaract3 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblCaract2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblCaract4 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblCaract1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblArticuloPadre = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FrmOpciones = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.FlowOpcionesStock = New System.Windows.Forms.FlowLayoutPanel()
        Me.PnlGestionAlmacen.SuspendLayout()
        Me.SplAlmTar.Panel1.SuspendLayout()
        Me.SplAlmTar.Panel2.SuspendLayout()
        Me.SplAlmTar.SuspendLayout()
        Me.FrmStockArticulos.SuspendLayout()
        CType(Me.GrdStock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlStockFisico.SuspendLayout()
        Me.FrmTarifas.SuspendLayout()
        CType(Me.GrdTarifas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmBusqueda.SuspendLayout()
        Me.FrmOpciones.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImgList1
        '
        Me.ImgList1.ImageStream = CType(resources.GetObject("ImgList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList1.Images.SetKeyName(0, "check2.ico")
        Me.ImgList1.Images.SetKeyName(1, "delete2.ico")
        Me.ImgList1.Images.SetKeyName(2, "businessmen.ico")
        Me.ImgList1.Images.SetKeyName(3, "find_again.ico")
        '
        'PnlGestionAlmacen
        '
        Me.PnlGestionAlmacen.Controls.Add(Me.SplAlmTar)
        Me.PnlGestionAlmacen.Controls.Add(Me.frmBusqueda)
        Me.PnlGestionAlmacen.Controls.Add(Me.FrmOpciones)
        Me.PnlGestionAlmacen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlGestionAlmacen.Location = New System.Drawing.Point(0, 0)
        Me.PnlGestionAlmacen.Name = "PnlGestionAlmacen"
        Me.PnlGestionAlmacen.Size = New System.Drawing.Size(1120, 628)
        Me.PnlGestionAlmacen.TabIndex = 3
        '
        'SplAlmTar
        '
        Me.SplAlmTar.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.SplAlmTar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplAlmTar.Location = New System.Drawing.Point(0, 224)
        Me.SplAlmTar.Name = "SplAlmTar"
        '
        'SplAlmTar.Panel1
        '
        Me.SplAlmTar.Panel1.Controls.Add(Me.FrmStockArticulos)
        '
        'SplAlmTar.Panel2
        '
        Me.SplAlmTar.Panel2.Controls.Add(Me.FrmTarifas)
        Me.SplAlmTar.Size = New System.Drawing.Size(1120, 404)
        Me.SplAlmTar.SplitterDistance = 619
        Me.SplAlmTar.TabIndex = 19
        '
        'FrmStockArticulos
        '
        Me.FrmStockArticulos.Controls.Add(Me.GrdStock)
        Me.FrmStockArticulos.Controls.Add(Me.pnlStockFisico)
        Me.FrmStockArticulos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmStockArticulos.Location = New System.Drawing.Point(0, 0)
        Me.FrmStockArticulos.Name = "FrmStockArticulos"
        Me.FrmStockArticulos.Size = New System.Drawing.Size(619, 404)
        Me.FrmStockArticulos.TabIndex = 13
        Me.FrmStockArticulos.TabStop = False
        Me.FrmStockArticulos.Text = "Almacenes"
        '
        'GrdStock
        '
        Me.GrdStock.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GrdStock.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        GrdStock_DesignTimeLayout.LayoutString = resources.GetString("GrdStock_DesignTimeLayout.LayoutString")
        Me.GrdStock.DesignTimeLayout = GrdStock_DesignTimeLayout
        Me.GrdStock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdStock.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GrdStock.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.Default
        Me.GrdStock.EntityName = ""
        Me.GrdStock.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdStock.Location = New System.Drawing.Point(3, 17)
        Me.GrdStock.Name = "GrdStock"
        Me.GrdStock.PrimaryDataFields = Nothing
        Me.GrdStock.RelationMode = Cyrinex.Expertis.Engine.RelationMode.[And]
        Me.GrdStock.SecondaryDataFields = Nothing
        Me.GrdStock.Size = New System.Drawing.Size(613, 353)
        Me.GrdStock.TabIndex = 14
        Me.GrdStock.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdStock.ViewName = ""
        '
        'pnlStockFisico
        '
        Me.pnlStockFisico.Controls.Add(Me.lblTotalStock)
        Me.pnlStockFisico.Controls.Add(Me.txtStockFisico)
        Me.pnlStockFisico.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlStockFisico.Location = New System.Drawing.Point(3, 370)
        Me.pnlStockFisico.Name = "pnlStockFisico"
        Me.pnlStockFisico.Size = New System.Drawing.Size(613, 31)
        Me.pnlStockFisico.TabIndex = 16
        '
        'lblTotalStock
        '
        Me.lblTotalStock.Location = New System.Drawing.Point(8, 9)
        Me.lblTotalStock.Name = "lblTotalStock"
        Me.lblTotalStock.Size = New System.Drawing.Size(123, 13)
        Me.lblTotalStock.TabIndex = 1
        Me.lblTotalStock.Text = "Total Almacén Físico"
        '
        'txtStockFisico
        '
        Me.txtStockFisico.DisabledBackColor = System.Drawing.Color.White
        Me.txtStockFisico.Enabled = False
        Me.txtStockFisico.Location = New System.Drawing.Point(137, 5)
        Me.txtStockFisico.Name = "txtStockFisico"
        Me.txtStockFisico.Size = New System.Drawing.Size(100, 21)
        Me.txtStockFisico.TabIndex = 16
        '
        'FrmTarifas
        '
        Me.FrmTarifas.Controls.Add(Me.GrdTarifas)
        Me.FrmTarifas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmTarifas.Location = New System.Drawing.Point(0, 0)
        Me.FrmTarifas.Name = "FrmTarifas"
        Me.FrmTarifas.Size = New System.Drawing.Size(497, 404)
        Me.FrmTarifas.TabIndex = 18
        Me.FrmTarifas.TabStop = False
        Me.FrmTarifas.Text = "Tarifas"
        '
        'GrdTarifas
        '
        Me.GrdTarifas.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDEstado", "TarifaEstado", "IDEstado", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescEstado", "DescEstado")}))})
        Me.GrdTarifas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GrdTarifas.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GrdTarifas.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        GrdTarifas_DesignTimeLayout.LayoutString = resources.GetString("GrdTarifas_DesignTimeLayout.LayoutString")
        Me.GrdTarifas.DesignTimeLayout = GrdTarifas_DesignTimeLayout
        Me.GrdTarifas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdTarifas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.Default
        Me.GrdTarifas.EntityName = Nothing
        Me.GrdTarifas.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdTarifas.Location = New System.Drawing.Point(3, 17)
        Me.GrdTarifas.Name = "GrdTarifas"
        Me.GrdTarifas.PrimaryDataFields = Nothing
        Me.GrdTarifas.SecondaryDataFields = Nothing
        Me.GrdTarifas.Size = New System.Drawing.Size(491, 384)
        Me.GrdTarifas.TabIndex = 17
        Me.GrdTarifas.ViewName = Nothing
        '
        'frmBusqueda
        '
        Me.frmBusqueda.Controls.Add(Me.BtnCaract5)
        Me.frmBusqueda.Controls.Add(Me.TxtCaract5)
        Me.frmBusqueda.Controls.Add(Me.BtnCaract4)
        Me.frmBusqueda.Controls.Add(Me.TxtCaract4)
        Me.frmBusqueda.Controls.Add(Me.BtnCaract3)
        Me.frmBusqueda.Controls.Add(Me.TxtCaract3)
        Me.frmBusqueda.Controls.Add(Me.BtnCaract2)
        Me.frmBusqueda.Controls.Add(Me.TxtCaract2)
        Me.frmBusqueda.Controls.Add(Me.BtnCaract1)
        Me.frmBusqueda.Controls.Add(Me.TxtCaract1)
        Me.frmBusqueda.Controls.Add(Me.BtnArticuloPadre)
        Me.frmBusqueda.Controls.Add(Me.TxtArticuloPadre)
        Me.frmBusqueda.Controls.Add(Me.BtnCodigo)
        Me.frmBusqueda.Controls.Add(Me.TxtCodigo)
        Me.frmBusqueda.Controls.Add(Me.LblCaract5)
        Me.frmBusqueda.Controls.Add(Me.LblCaract3)
        Me.frmBusqueda.Controls.Add(Me.LblCaract2)
        Me.frmBusqueda.Controls.Add(Me.LblCaract4)
        Me.frmBusqueda.Controls.Add(Me.LblCaract1)
        Me.frmBusqueda.Controls.Add(Me.LblArticuloPadre)
        Me.frmBusqueda.Controls.Add(Me.lblArticulo)
        Me.frmBusqueda.Dock = System.Windows.Forms.DockStyle.Top
        Me.frmBusqueda.Location = New System.Drawing.Point(0, 100)
        Me.frmBusqueda.Name = "frmBusqueda"
        Me.frmBusqueda.Size = New System.Drawing.Size(1120, 124)
        Me.frmBusqueda.TabIndex = 1
        Me.frmBusqueda.TabStop = False
        Me.frmBusqueda.Text = "Opciones de Búsqueda"
        '
        'BtnCaract5
        '
        Me.BtnCaract5.AccessibleDescription = "5"
        Me.BtnCaract5.ImageKey = "find_again.ico"
        Me.BtnCaract5.ImageList = Me.ImgList1
        Me.BtnCaract5.ImageSize = New System.Drawing.Size(20, 20)
        Me.BtnCaract5.Location = New System.Drawing.Point(709, 53)
        Me.BtnCaract5.Name = "BtnCaract5"
        Me.BtnCaract5.Size = New System.Drawing.Size(36, 31)
        Me.BtnCaract5.TabIndex = 15
        Me.BtnCaract5.Tag = "119"
        Me.BtnCaract5.ToolTipText = "CTRL+F8"
        Me.BtnCaract5.UseThemes = True
        Me.BtnCaract5.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'TxtCaract5
        '
        Me.TxtCaract5.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCaract5.Location = New System.Drawing.Point(592, 53)
        Me.TxtCaract5.Name = "TxtCaract5"
        Me.TxtCaract5.Size = New System.Drawing.Size(116, 21)
        Me.TxtCaract5.TabIndex = 14
        '
        'BtnCaract4
        '
        Me.BtnCaract4.AccessibleDescription = "4"
        Me.BtnCaract4.ImageKey = "find_again.ico"
        Me.BtnCaract4.ImageList = Me.ImgList1
        Me.BtnCaract4.ImageSize = New System.Drawing.Size(20, 20)
        Me.BtnCaract4.Location = New System.Drawing.Point(709, 17)
        Me.BtnCaract4.Name = "BtnCaract4"
        Me.BtnCaract4.Size = New System.Drawing.Size(36, 31)
        Me.BtnCaract4.TabIndex = 13
        Me.BtnCaract4.Tag = "118"
        Me.BtnCaract4.ToolTipText = "CTRL+F7"
        Me.BtnCaract4.UseThemes = True
        Me.BtnCaract4.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'TxtCaract4
        '
        Me.TxtCaract4.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCaract4.Location = New System.Drawing.Point(592, 18)
        Me.TxtCaract4.Name = "TxtCaract4"
        Me.TxtCaract4.Size = New System.Drawing.Size(116, 21)
        Me.TxtCaract4.TabIndex = 12
        '
        'BtnCaract3
        '
        Me.BtnCaract3.AccessibleDescription = "3"
        Me.BtnCaract3.ImageKey = "find_again.ico"
        Me.BtnCaract3.ImageList = Me.ImgList1
        Me.BtnCaract3.ImageSize = New System.Drawing.Size(20, 20)
        Me.BtnCaract3.Location = New System.Drawing.Point(472, 87)
        Me.BtnCaract3.Name = "BtnCaract3"
        Me.BtnCaract3.Size = New System.Drawing.Size(36, 31)
        Me.BtnCaract3.TabIndex = 11
        Me.BtnCaract3.Tag = "117"
        Me.BtnCaract3.ToolTipText = "CTRL+F6"
        Me.BtnCaract3.UseThemes = True
        Me.BtnCaract3.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'TxtCaract3
        '
        Me.TxtCaract3.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCaract3.Location = New System.Drawing.Point(356, 89)
        Me.TxtCaract3.Name = "TxtCaract3"
        Me.TxtCaract3.Size = New System.Drawing.Size(116, 21)
        Me.TxtCaract3.TabIndex = 10
        '
        'BtnCaract2
        '
        Me.BtnCaract2.AccessibleDescription = "2"
        Me.BtnCaract2.ImageKey = "find_again.ico"
        Me.BtnCaract2.ImageList = Me.ImgList1
        Me.BtnCaract2.ImageSize = New System.Drawing.Size(20, 20)
        Me.BtnCaract2.Location = New System.Drawing.Point(472, 52)
        Me.BtnCaract2.Name = "BtnCaract2"
        Me.BtnCaract2.Size = New System.Drawing.Size(36, 31)
        Me.BtnCaract2.TabIndex = 9
        Me.BtnCaract2.Tag = "116"
        Me.BtnCaract2.ToolTipText = "CTRL+F5"
        Me.BtnCaract2.UseThemes = True
        Me.BtnCaract2.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'TxtCaract2
        '
        Me.TxtCaract2.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCaract2.Location = New System.Drawing.Point(356, 53)
        Me.TxtCaract2.Name = "TxtCaract2"
        Me.TxtCaract2.Size = New System.Drawing.Size(116, 21)
        Me.TxtCaract2.TabIndex = 8
        '
        'BtnCaract1
        '
        Me.BtnCaract1.AccessibleDescription = "1"
        Me.BtnCaract1.ImageKey = "find_again.ico"
        Me.BtnCaract1.ImageList = Me.ImgList1
        Me.BtnCaract1.ImageSize = New System.Drawing.Size(20, 20)
        Me.BtnCaract1.Location = New System.Drawing.Point(472, 17)
        Me.BtnCaract1.Name = "BtnCaract1"
        Me.BtnCaract1.Size = New System.Drawing.Size(36, 31)
        Me.BtnCaract1.TabIndex = 7
        Me.BtnCaract1.Tag = "114"
        Me.BtnCaract1.ToolTipText = "CTRL+F3"
        Me.BtnCaract1.UseThemes = True
        Me.BtnCaract1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'TxtCaract1
        '
        Me.TxtCaract1.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCaract1.Location = New System.Drawing.Point(356, 18)
        Me.TxtCaract1.Name = "TxtCaract1"
        Me.TxtCaract1.Size = New System.Drawing.Size(116, 21)
        Me.TxtCaract1.TabIndex = 6
        '
        'BtnArticuloPadre
        '
        Me.BtnArticuloPadre.ImageKey = "find_again.ico"
        Me.BtnArticuloPadre.ImageList = Me.ImgList1
        Me.BtnArticuloPadre.ImageSize = New System.Drawing.Size(20, 20)
        Me.BtnArticuloPadre.Location = New System.Drawing.Point(236, 65)
        Me.BtnArticuloPadre.Name = "BtnArticuloPadre"
        Me.BtnArticuloPadre.Size = New System.Drawing.Size(36, 31)
        Me.BtnArticuloPadre.TabIndex = 5
        Me.BtnArticuloPadre.Tag = "113"
        Me.BtnArticuloPadre.ToolTipText = "CTRL+F2"
        Me.BtnArticuloPadre.UseThemes = True
        Me.BtnArticuloPadre.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'TxtArticuloPadre
        '
        Me.TxtArticuloPadre.DisabledBackColor = System.Drawing.Color.White
        Me.TxtArticuloPadre.Location = New System.Drawing.Point(121, 66)
        Me.TxtArticuloPadre.Name = "TxtArticuloPadre"
        Me.TxtArticuloPadre.Size = New System.Drawing.Size(116, 21)
        Me.TxtArticuloPadre.TabIndex = 4
        '
        'BtnCodigo
        '
        Me.BtnCodigo.ImageKey = "find_again.ico"
        Me.BtnCodigo.ImageList = Me.ImgList1
        Me.BtnCodigo.ImageSize = New System.Drawing.Size(20, 20)
        Me.BtnCodigo.Location = New System.Drawing.Point(236, 17)
        Me.BtnCodigo.Name = "BtnCodigo"
        Me.BtnCodigo.Size = New System.Drawing.Size(36, 31)
        Me.BtnCodigo.TabIndex = 3
        Me.BtnCodigo.Tag = "112"
        Me.BtnCodigo.ToolTipText = "CTRL+F1"
        Me.BtnCodigo.UseThemes = True
        Me.BtnCodigo.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'TxtCodigo
        '
        Me.TxtCodigo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCodigo.Location = New System.Drawing.Point(121, 18)
        Me.TxtCodigo.Name = "TxtCodigo"
        Me.TxtCodigo.Size = New System.Drawing.Size(116, 21)
        Me.TxtCodigo.TabIndex = 2
        '
        'LblCaract5
        '
        Me.LblCaract5.Location = New System.Drawing.Point(526, 57)
        Me.LblCaract5.Name = "LblCaract5"
        Me.LblCaract5.Size = New System.Drawing.Size(60, 13)
        Me.LblCaract5.TabIndex = 59
        Me.LblCaract5.Text = "Caract. 5"
        '
        'LblCaract3
        '
        Me.LblCaract3.Location = New System.Drawing.Point(290, 93)
        Me.LblCaract3.Name = "LblCaract3"
        Me.LblCaract3.Size = New System.Drawing.Size(60, 13)
        Me.LblCaract3.TabIndex = 57
        Me.LblCaract3.Text = "Caract. 3"
        '
        'LblCaract2
        '
        Me.LblCaract2.Location = New System.Drawing.Point(290, 57)
        Me.LblCaract2.Name = "LblCaract2"
        Me.LblCaract2.Size = New System.Drawing.Size(60, 13)
        Me.LblCaract2.TabIndex = 55
        Me.LblCaract2.Text = "Caract. 2"
        '
        'LblCaract4
        '
        Me.LblCaract4.Location = New System.Drawing.Point(526, 22)
        Me.LblCaract4.Name = "LblCaract4"
        Me.LblCaract4.Size = New System.Drawing.Size(60, 13)
        Me.LblCaract4.TabIndex = 53
        Me.LblCaract4.Text = "Caract. 4"
        '
        'LblCaract1
        '
        Me.LblCaract1.Location = New System.Drawing.Point(290, 22)
        Me.LblCaract1.Name = "LblCaract1"
        Me.LblCaract1.Size = New System.Drawing.Size(60, 13)
        Me.LblCaract1.TabIndex = 51
        Me.LblCaract1.Text = "Caract. 1"
        '
        'LblArticuloPadre
        '
        Me.LblArticuloPadre.Location = New System.Drawing.Point(8, 70)
        Me.LblArticuloPadre.Name = "LblArticuloPadre"
        Me.LblArticuloPadre.Size = New System.Drawing.Size(87, 13)
        Me.LblArticuloPadre.TabIndex = 49
        Me.LblArticuloPadre.Text = "Artículo Padre"
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(8, 22)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(103, 13)
        Me.lblArticulo.TabIndex = 1
        Me.lblArticulo.Text = "Artículo / Código"
        '
        'FrmOpciones
        '
        Me.FrmOpciones.Controls.Add(Me.FlowOpcionesStock)
        Me.FrmOpciones.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmOpciones.Location = New System.Drawing.Point(0, 0)
        Me.FrmOpciones.Name = "FrmOpciones"
        Me.FrmOpciones.Size = New System.Drawing.Size(1120, 100)
        Me.FrmOpciones.TabIndex = 16
        Me.FrmOpciones.TabStop = False
        Me.FrmOpciones.Text = "Opciones"
        '
        'FlowOpcionesStock
        '
        Me.FlowOpcionesStock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowOpcionesStock.Location = New System.Drawing.Point(3, 17)
        Me.FlowOpcionesStock.Name = "FlowOpcionesStock"
        Me.FlowOpcionesStock.Size = New System.Drawing.Size(1114, 80)
        Me.FlowOpcionesStock.TabIndex = 0
        '
        'frmGestionAlmacenTPV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1120, 628)
        Me.ControlBox = False
        Me.Controls.Add(Me.PnlGestionAlmacen)
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGestionAlmacenTPV"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Consulta de Stock"
        Me.PnlGestionAlmacen.ResumeLayout(False)
        Me.SplAlmTar.Panel1.ResumeLayout(False)
        Me.SplAlmTar.Panel2.ResumeLayout(False)
        Me.SplAlmTar.ResumeLayout(False)
        Me.FrmStockArticulos.ResumeLayout(False)
        CType(Me.GrdStock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlStockFisico.ResumeLayout(False)
        Me.pnlStockFisico.PerformLayout()
        Me.FrmTarifas.ResumeLayout(False)
        CType(Me.GrdTarifas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmBusqueda.ResumeLayout(False)
        Me.frmBusqueda.PerformLayout()
        Me.FrmOpciones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImgList1 As System.Windows.Forms.ImageList
    Friend WithEvents PnlGestionAlmacen As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents frmBusqueda As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblCaract5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCaract3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCaract2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCaract4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCaract1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblArticuloPadre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FrmStockArticulos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GrdStock As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TxtCodigo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FrmOpciones As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FlowOpcionesStock As System.Windows.Forms.FlowLayoutPanel
    Public WithEvents BtnCodigo As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnCaract1 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents TxtCaract1 As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents BtnArticuloPadre As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents TxtArticuloPadre As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents BtnCaract3 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents TxtCaract3 As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents BtnCaract2 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents TxtCaract2 As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents BtnCaract5 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents TxtCaract5 As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents BtnCaract4 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents TxtCaract4 As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents GrdTarifas As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents FrmTarifas As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents SplAlmTar As System.Windows.Forms.SplitContainer
    Friend WithEvents pnlStockFisico As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblTotalStock As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtStockFisico As Cyrinex.Expertis.Engine.UI.NumericTextBox
End Class
