Option Strict Off
Option Explicit On
Imports Cyrinex.Expertis.Engine.UI

Partial Class MntoPromocion
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Public WithEvents TabPagePicArticulos As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents GridArticuloRegalo As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents TabPagePicClientes As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents FraVigencia As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents Splitter1 As System.Windows.Forms.Splitter
    Public WithEvents lblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblOrden As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblTarifa As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblPromocion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents TabPromociones As Cyrinex.Expertis.Engine.UI.Tab
    Public WithEvents pnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents GridArticulos As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents cbxFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents cbxFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents chkPromocionGen As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents txtOrden As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents ulDescTarifa As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents AdvIDTarifa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents txtDescPromocion As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtIDPromocion As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Public WithEvents lblIDPromocion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents GridClientes As Cyrinex.Expertis.Engine.UI.Grid
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout
        Dim JanusLayoutReference1 As Janus.Windows.Common.Layouts.JanusLayoutReference
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim JanusLayoutReference2 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column2.ButtonImage")
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout
        Dim JanusLayoutReference3 As Janus.Windows.Common.Layouts.JanusLayoutReference
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoPromocion))
        GridEXLayout1 = New Janus.Windows.GridEX.GridEXLayout
        JanusLayoutReference1 = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column1.ButtonImage")
        GridEXLayout3 = New Janus.Windows.GridEX.GridEXLayout
        JanusLayoutReference3 = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column0.ButtonImage")
        Me.TabPromociones = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPagePicArticulos = New Janus.Windows.UI.Tab.UITabPage
        Me.GridArticulos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.GridArticuloRegalo = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPagePicClientes = New Janus.Windows.UI.Tab.UITabPage
        Me.GridClientes = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraVigencia = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.chkPromocionGen = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblOrden = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtOrden = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTarifa = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescTarifa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDTarifa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.txtDescPromocion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblPromocion = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDPromocion = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.lblIDPromocion = New Cyrinex.Expertis.Engine.UI.Label
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.TabPromociones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPromociones.SuspendLayout()
        Me.TabPagePicArticulos.SuspendLayout()
        CType(Me.GridArticulos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridArticuloRegalo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagePicClientes.SuspendLayout()
        CType(Me.GridClientes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCabecera.suspendlayout()
        Me.FraVigencia.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(720, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TabPromociones)
        Me.MainPanel.Controls.Add(Me.pnlCabecera)
        Me.MainPanel.Controls.Add(Me.lblIDPromocion)
        Me.MainPanel.Size = New System.Drawing.Size(712, 388)
        '
        'TabPromociones
        '
        Me.TabPromociones.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabPromociones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPromociones.Location = New System.Drawing.Point(0, 84)
        Me.TabPromociones.Name = "TabPromociones"
        Me.TabPromociones.Size = New System.Drawing.Size(712, 304)
        Me.TabPromociones.TabIndex = 0
        Me.TabPromociones.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPagePicArticulos, Me.TabPagePicClientes})
        Me.TabPromociones.Text = "Clientes"
        Me.TabPromociones.UseThemes = True
        '
        'TabPagePicArticulos
        '
        Me.TabPagePicArticulos.Controls.Add(Me.GridArticulos)
        Me.TabPagePicArticulos.Controls.Add(Me.Splitter1)
        Me.TabPagePicArticulos.Controls.Add(Me.GridArticuloRegalo)
        Me.TabPagePicArticulos.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicArticulos.Name = "TabPagePicArticulos"
        Me.TabPagePicArticulos.Size = New System.Drawing.Size(710, 282)
        Me.TabPagePicArticulos.TabStop = True
        Me.TabPagePicArticulos.Text = "Articulos"
        '
        'GridArticulos
        '
        Me.GridArticulos.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo")})
        JanusLayoutReference2.Instance = resources.GetObject("GridArticulos_DesignTimeLayout_Reference_0.Instance")
        GridEXLayout2.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference2})
        GridEXLayout2.LayoutString = resources.GetString("GridArticulos_DesignTimeLayout.LayoutString")
        Me.GridArticulos.DesignTimeLayout = GridEXLayout2
        Me.GridArticulos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridArticulos.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Default
        Me.GridArticulos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridArticulos.EntityName = "PromocionLinea"
        Me.GridArticulos.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridArticulos.Location = New System.Drawing.Point(0, 0)
        Me.GridArticulos.Name = "GridArticulos"
        Me.GridArticulos.PrimaryDataFields = "IDPromocion"
        Me.GridArticulos.SecondaryDataFields = "IDPromocion"
        Me.GridArticulos.Size = New System.Drawing.Size(710, 133)
        Me.GridArticulos.TabIndex = 12
        Me.GridArticulos.ViewName = "vFrmMntoPromocionLinea"
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter1.Location = New System.Drawing.Point(0, 133)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(710, 5)
        Me.Splitter1.TabIndex = 10
        Me.Splitter1.TabStop = False
        '
        'GridArticuloRegalo
        '
        Me.GridArticuloRegalo.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdArticuloRegalo", "Articulo", "IDArticulo")})
        JanusLayoutReference1.Instance = resources.GetObject("GridArticuloRegalo_DesignTimeLayout_Reference_0.Instance")
        GridEXLayout1.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference1})
        GridEXLayout1.LayoutString = resources.GetString("GridArticuloRegalo_DesignTimeLayout.LayoutString")
        Me.GridArticuloRegalo.DesignTimeLayout = GridEXLayout1
        Me.GridArticuloRegalo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GridArticuloRegalo.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Default
        Me.GridArticuloRegalo.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridArticuloRegalo.EntityName = "PromocionRegalo"
        Me.GridArticuloRegalo.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridArticuloRegalo.Location = New System.Drawing.Point(0, 138)
        Me.GridArticuloRegalo.Name = "GridArticuloRegalo"
        Me.GridArticuloRegalo.PrimaryDataFields = Nothing
        Me.GridArticuloRegalo.RelationMode = Cyrinex.Expertis.Engine.RelationMode.Join
        Me.GridArticuloRegalo.RequeryManually = True
        Me.GridArticuloRegalo.SecondaryDataFields = Nothing
        Me.GridArticuloRegalo.Size = New System.Drawing.Size(710, 144)
        Me.GridArticuloRegalo.TabIndex = 9
        Me.GridArticuloRegalo.ViewName = "vFrmMntoPromocionRegalo"
        '
        'TabPagePicClientes
        '
        Me.TabPagePicClientes.Controls.Add(Me.GridClientes)
        Me.TabPagePicClientes.Location = New System.Drawing.Point(1, 22)
        Me.TabPagePicClientes.Name = "TabPagePicClientes"
        Me.TabPagePicClientes.Size = New System.Drawing.Size(710, 254)
        Me.TabPagePicClientes.TabStop = True
        Me.TabPagePicClientes.Text = "Clientes"
        '
        'GridClientes
        '
        Me.GridClientes.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCliente", "Cliente", "IDCliente")})
        JanusLayoutReference3.Instance = resources.GetObject("GridClientes_DesignTimeLayout_Reference_0.Instance")
        GridEXLayout3.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference3})
        GridEXLayout3.LayoutString = resources.GetString("GridClientes_DesignTimeLayout.LayoutString")
        Me.GridClientes.DesignTimeLayout = GridEXLayout3
        Me.GridClientes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridClientes.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridClientes.EntityName = "ClientePromocion"
        Me.GridClientes.Location = New System.Drawing.Point(0, 0)
        Me.GridClientes.Name = "GridClientes"
        Me.GridClientes.PrimaryDataFields = "IDPromocion"
        Me.GridClientes.SecondaryDataFields = "IDPromocion"
        Me.GridClientes.Size = New System.Drawing.Size(710, 254)
        Me.GridClientes.TabIndex = 10
        Me.GridClientes.ViewName = "vFrmMntoPromocionCliente"
        '
        'pnlCabecera
        '
        Me.pnlCabecera.Controls.Add(Me.FraVigencia)
        Me.pnlCabecera.Controls.Add(Me.chkPromocionGen)
        Me.pnlCabecera.Controls.Add(Me.lblOrden)
        Me.pnlCabecera.Controls.Add(Me.txtOrden)
        Me.pnlCabecera.Controls.Add(Me.lblTarifa)
        Me.pnlCabecera.Controls.Add(Me.ulDescTarifa)
        Me.pnlCabecera.Controls.Add(Me.AdvIDTarifa)
        Me.pnlCabecera.Controls.Add(Me.txtDescPromocion)
        Me.pnlCabecera.Controls.Add(Me.lblPromocion)
        Me.pnlCabecera.Controls.Add(Me.txtIDPromocion)
        Me.pnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.pnlCabecera.Name = "pnlCabecera"
        Me.pnlCabecera.Size = New System.Drawing.Size(712, 84)
        Me.pnlCabecera.TabIndex = 1
        '
        'FraVigencia
        '
        Me.FraVigencia.Controls.Add(Me.lblFechaHasta)
        Me.FraVigencia.Controls.Add(Me.cbxFechaHasta)
        Me.FraVigencia.Controls.Add(Me.lblFechaDesde)
        Me.FraVigencia.Controls.Add(Me.cbxFechaDesde)
        Me.FraVigencia.Location = New System.Drawing.Point(504, 3)
        Me.FraVigencia.Name = "FraVigencia"
        Me.FraVigencia.Size = New System.Drawing.Size(200, 77)
        Me.FraVigencia.TabIndex = 14
        Me.FraVigencia.TabStop = False
        Me.FraVigencia.Text = "Vigencia"
        '
        'lblFechaHasta
        '
        Me.lblFechaHasta.Location = New System.Drawing.Point(12, 46)
        Me.lblFechaHasta.Name = "lblFechaHasta"
        Me.lblFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.lblFechaHasta.TabIndex = 0
        Me.lblFechaHasta.Text = "Fecha Hasta"
        '
        'cbxFechaHasta
        '
        Me.TryDataBinding(Me.cbxFechaHasta, New System.Windows.Forms.Binding("BindableValue", Me, "FechaHasta", True))
        Me.cbxFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaHasta.Location = New System.Drawing.Point(95, 44)
        Me.cbxFechaHasta.Name = "cbxFechaHasta"
        Me.cbxFechaHasta.Size = New System.Drawing.Size(93, 21)
        Me.cbxFechaHasta.TabIndex = 6
        '
        'lblFechaDesde
        '
        Me.lblFechaDesde.Location = New System.Drawing.Point(12, 21)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.lblFechaDesde.TabIndex = 7
        Me.lblFechaDesde.Text = "Fecha Desde"
        '
        'cbxFechaDesde
        '
        Me.TryDataBinding(Me.cbxFechaDesde, New System.Windows.Forms.Binding("BindableValue", Me, "FechaDesde", True))
        Me.cbxFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaDesde.Location = New System.Drawing.Point(95, 19)
        Me.cbxFechaDesde.Name = "cbxFechaDesde"
        Me.cbxFechaDesde.Size = New System.Drawing.Size(93, 21)
        Me.cbxFechaDesde.TabIndex = 5
        '
        'chkPromocionGen
        '
        Me.TryDataBinding(Me.chkPromocionGen, New System.Windows.Forms.Binding("BindableValue", Me, "PromocionGeneral", True))
        Me.chkPromocionGen.Enabled = False
        Me.chkPromocionGen.Location = New System.Drawing.Point(195, 56)
        Me.chkPromocionGen.Name = "chkPromocionGen"
        Me.chkPromocionGen.Size = New System.Drawing.Size(304, 19)
        Me.chkPromocionGen.TabIndex = 3
        Me.chkPromocionGen.Text = "Promoción en Curso (General)"
        '
        'lblOrden
        '
        Me.lblOrden.Location = New System.Drawing.Point(5, 58)
        Me.lblOrden.Name = "lblOrden"
        Me.lblOrden.Size = New System.Drawing.Size(42, 13)
        Me.lblOrden.TabIndex = 15
        Me.lblOrden.Text = "Orden"
        '
        'txtOrden
        '
        Me.TryDataBinding(Me.txtOrden, New System.Windows.Forms.Binding("Text", Me, "Orden", True))
        Me.txtOrden.DisabledBackColor = System.Drawing.Color.White
        Me.txtOrden.Enabled = False
        Me.txtOrden.Location = New System.Drawing.Point(74, 56)
        Me.txtOrden.Name = "txtOrden"
        Me.txtOrden.Size = New System.Drawing.Size(118, 21)
        Me.txtOrden.TabIndex = 4
        '
        'lblTarifa
        '
        Me.lblTarifa.Location = New System.Drawing.Point(5, 34)
        Me.lblTarifa.Name = "lblTarifa"
        Me.lblTarifa.Size = New System.Drawing.Size(39, 13)
        Me.lblTarifa.TabIndex = 16
        Me.lblTarifa.Text = "Tarifa"
        '
        'ulDescTarifa
        '
        Me.TryDataBinding(Me.ulDescTarifa, New System.Windows.Forms.Binding("Text", Me.AdvIDTarifa, "DescTarifa", True))
        Me.ulDescTarifa.Location = New System.Drawing.Point(195, 32)
        Me.ulDescTarifa.Name = "ulDescTarifa"
        Me.ulDescTarifa.Size = New System.Drawing.Size(304, 21)
        Me.ulDescTarifa.TabIndex = 17
        '
        'AdvIDTarifa
        '
        Me.TryDataBinding(Me.AdvIDTarifa, New System.Windows.Forms.Binding("Text", Me, "IdTarifa", True))
        Me.AdvIDTarifa.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDTarifa.EntityName = "Tarifa"
        Me.AdvIDTarifa.Location = New System.Drawing.Point(74, 32)
        Me.AdvIDTarifa.Name = "AdvIDTarifa"
        Me.AdvIDTarifa.PrimaryDataFields = "IdTarifa"
        Me.AdvIDTarifa.SecondaryDataFields = "IDTarifa"
        Me.AdvIDTarifa.Size = New System.Drawing.Size(118, 23)
        Me.AdvIDTarifa.TabIndex = 2
        '
        'txtDescPromocion
        '
        Me.TryDataBinding(Me.txtDescPromocion, New System.Windows.Forms.Binding("Text", Me, "DescPromocion", True))
        Me.txtDescPromocion.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescPromocion.Location = New System.Drawing.Point(195, 8)
        Me.txtDescPromocion.Name = "txtDescPromocion"
        Me.txtDescPromocion.Size = New System.Drawing.Size(304, 21)
        Me.txtDescPromocion.TabIndex = 1
        '
        'lblPromocion
        '
        Me.lblPromocion.Location = New System.Drawing.Point(5, 10)
        Me.lblPromocion.Name = "lblPromocion"
        Me.lblPromocion.Size = New System.Drawing.Size(67, 13)
        Me.lblPromocion.TabIndex = 18
        Me.lblPromocion.Text = "Promoción"
        '
        'txtIDPromocion
        '
        Me.TryDataBinding(Me.txtIDPromocion, New System.Windows.Forms.Binding("Text", Me, "IDPromocion", True))
        Me.txtIDPromocion.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDPromocion.Location = New System.Drawing.Point(74, 8)
        Me.txtIDPromocion.Name = "txtIDPromocion"
        Me.txtIDPromocion.Size = New System.Drawing.Size(118, 23)
        Me.txtIDPromocion.TabIndex = 0
        '
        'lblIDPromocion
        '
        Me.lblIDPromocion.Location = New System.Drawing.Point(299, 68)
        Me.lblIDPromocion.Name = "lblIDPromocion"
        Me.lblIDPromocion.Size = New System.Drawing.Size(81, 13)
        Me.lblIDPromocion.TabIndex = 2
        Me.lblIDPromocion.Text = "IDPromocion"
        '
        'MntoPromocion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(720, 461)
        Me.EntityName = "PromocionCabecera"
        Me.Name = "MntoPromocion"
        Me.NavigationFields = "IDPromocion"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.txtIDPromocion})
        Me.ViewName = "frmMntoPromocion"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanel.PerformLayout()
        CType(Me.TabPromociones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPromociones.ResumeLayout(False)
        Me.TabPagePicArticulos.ResumeLayout(False)
        CType(Me.GridArticulos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridArticuloRegalo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePicClientes.ResumeLayout(False)
        CType(Me.GridClientes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCabecera.ResumeLayout(False)
        Me.pnlCabecera.PerformLayout()
        Me.FraVigencia.ResumeLayout(False)
        Me.FraVigencia.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
