<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DisponibilidadBase
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    Friend WithEvents Toggle As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents DisponibilidadArticuloAlmacen As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents DisponibilidadPedidoVenta As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents DisponibilidadObra As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Toggle1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents DisponibilidadArticulo1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents DisponibilidadArticuloAlmacen1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents DisponibilidadPedidoVenta1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents DisponibilidadObra1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents DisponibilidadArticulo As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents BottomPanel As Cyrinex.Expertis.Engine.UI.Frame
    Protected WithEvents Grid As Cyrinex.Expertis.Engine.UI.Grid
    Protected WithEvents TopPanel As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents clbFecha As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents Label7 As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents advArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected Friend WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents advTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected Friend WithEvents advSubfamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected Friend WithEvents advFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected Friend WithEvents Label6 As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents txtDisponible As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents DisponibilidadPedidoCompra As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents DisponibilidadPedidoCompra1 As Janus.Windows.UI.CommandBars.UICommand

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DisponibilidadBase))
        Me.Toggle = New Janus.Windows.UI.CommandBars.UICommand("Toggle")
        Me.DisponibilidadArticulo1 = New Janus.Windows.UI.CommandBars.UICommand("DisponibilidadArticulo")
        Me.DisponibilidadArticuloAlmacen1 = New Janus.Windows.UI.CommandBars.UICommand("DisponibilidadArticuloAlmacen")
        Me.DisponibilidadPedidoVenta1 = New Janus.Windows.UI.CommandBars.UICommand("DisponibilidadPedidoVenta")
        Me.DisponibilidadObra1 = New Janus.Windows.UI.CommandBars.UICommand("DisponibilidadObra")
        Me.DisponibilidadPedidoCompra1 = New Janus.Windows.UI.CommandBars.UICommand("DisponibilidadPedidoCompra")
        Me.DisponibilidadArticulo = New Janus.Windows.UI.CommandBars.UICommand("DisponibilidadArticulo")
        Me.DisponibilidadArticuloAlmacen = New Janus.Windows.UI.CommandBars.UICommand("DisponibilidadArticuloAlmacen")
        Me.DisponibilidadPedidoVenta = New Janus.Windows.UI.CommandBars.UICommand("DisponibilidadPedidoVenta")
        Me.DisponibilidadObra = New Janus.Windows.UI.CommandBars.UICommand("DisponibilidadObra")
        Me.Toggle1 = New Janus.Windows.UI.CommandBars.UICommand("Toggle")
        Me.Separator2 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.BottomPanel = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Label6 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDisponible = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.advTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advSubfamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.TopPanel = New Cyrinex.Expertis.Engine.UI.Panel
        Me.clbFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.Label7 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Grid = New Cyrinex.Expertis.Engine.UI.Grid
        Me.DisponibilidadPedidoCompra = New Janus.Windows.UI.CommandBars.UICommand("DisponibilidadPedidoCompra")
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.BottomPanel.SuspendLayout()
        Me.TopPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Toggle, Me.DisponibilidadArticulo, Me.DisponibilidadArticuloAlmacen, Me.DisponibilidadPedidoVenta, Me.DisponibilidadObra, Me.DisponibilidadPedidoCompra})
        '
        'Toolbar
        '
        Me.Toolbar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Separator2, Me.Toggle1})
        Me.Toolbar.Size = New System.Drawing.Size(338, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Grid)
        Me.MainPanel.Controls.Add(Me.TopPanel)
        Me.MainPanel.Controls.Add(Me.BottomPanel)
        Me.MainPanel.Size = New System.Drawing.Size(704, 350)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(704, 350)
        '
        'Toggle
        '
        Me.Toggle.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.DisponibilidadArticulo1, Me.DisponibilidadArticuloAlmacen1, Me.DisponibilidadPedidoVenta1, Me.DisponibilidadObra1, Me.DisponibilidadPedidoCompra1})
        Me.Toggle.Icon = CType(resources.GetObject("Toggle.Icon"), System.Drawing.Icon)
        Me.Toggle.Key = "Toggle"
        Me.Toggle.Name = "Toggle"
        '
        'DisponibilidadArticulo1
        '
        Me.DisponibilidadArticulo1.Key = "DisponibilidadArticulo"
        Me.DisponibilidadArticulo1.Name = "DisponibilidadArticulo1"
        '
        'DisponibilidadArticuloAlmacen1
        '
        Me.DisponibilidadArticuloAlmacen1.Key = "DisponibilidadArticuloAlmacen"
        Me.DisponibilidadArticuloAlmacen1.Name = "DisponibilidadArticuloAlmacen1"
        '
        'DisponibilidadPedidoVenta1
        '
        Me.DisponibilidadPedidoVenta1.Key = "DisponibilidadPedidoVenta"
        Me.DisponibilidadPedidoVenta1.Name = "DisponibilidadPedidoVenta1"
        '
        'DisponibilidadObra1
        '
        Me.DisponibilidadObra1.Key = "DisponibilidadObra"
        Me.DisponibilidadObra1.Name = "DisponibilidadObra1"
        '
        'DisponibilidadPedidoCompra1
        '
        Me.DisponibilidadPedidoCompra1.Key = "DisponibilidadPedidoCompra"
        Me.DisponibilidadPedidoCompra1.Name = "DisponibilidadPedidoCompra1"
        '
        'DisponibilidadArticulo
        '
        Me.DisponibilidadArticulo.Key = "DisponibilidadArticulo"
        Me.DisponibilidadArticulo.Name = "DisponibilidadArticulo"
        Me.DisponibilidadArticulo.Text = "Disponibilidad por artículo"
        '
        'DisponibilidadArticuloAlmacen
        '
        Me.DisponibilidadArticuloAlmacen.Key = "DisponibilidadArticuloAlmacen"
        Me.DisponibilidadArticuloAlmacen.Name = "DisponibilidadArticuloAlmacen"
        Me.DisponibilidadArticuloAlmacen.Text = "Disponibilidad por artículo-almacén"
        '
        'DisponibilidadPedidoVenta
        '
        Me.DisponibilidadPedidoVenta.Key = "DisponibilidadPedidoVenta"
        Me.DisponibilidadPedidoVenta.Name = "DisponibilidadPedidoVenta"
        Me.DisponibilidadPedidoVenta.Text = "Disponibilidad desde pedidos de venta pendientes de servir"
        '
        'DisponibilidadObra
        '
        Me.DisponibilidadObra.Key = "DisponibilidadObra"
        Me.DisponibilidadObra.Name = "DisponibilidadObra"
        Me.DisponibilidadObra.Text = "Disponibilidad desde expediciones de obra pendientes"
        '
        'Toggle1
        '
        Me.Toggle1.Key = "Toggle"
        Me.Toggle1.Name = "Toggle1"
        '
        'Separator2
        '
        Me.Separator2.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator2.Key = "Separator"
        Me.Separator2.Name = "Separator2"
        '
        'BottomPanel
        '
        Me.BottomPanel.Controls.Add(Me.Label6)
        Me.BottomPanel.Controls.Add(Me.txtDisponible)
        Me.BottomPanel.Controls.Add(Me.Label4)
        Me.BottomPanel.Controls.Add(Me.Label3)
        Me.BottomPanel.Controls.Add(Me.Label2)
        Me.BottomPanel.Controls.Add(Me.Label1)
        Me.BottomPanel.Controls.Add(Me.advTipo)
        Me.BottomPanel.Controls.Add(Me.advSubfamilia)
        Me.BottomPanel.Controls.Add(Me.advFamilia)
        Me.BottomPanel.Controls.Add(Me.advArticulo)
        Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomPanel.Location = New System.Drawing.Point(0, 210)
        Me.BottomPanel.Name = "BottomPanel"
        Me.BottomPanel.Size = New System.Drawing.Size(704, 140)
        Me.BottomPanel.TabIndex = 0
        Me.BottomPanel.TabStop = False
        Me.BottomPanel.Text = " Criterios de Selección  "
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(459, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(79, 13)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Disponible <"
        '
        'txtDisponible
        '
        Me.txtDisponible.DisabledBackColor = System.Drawing.Color.White
        Me.txtDisponible.Location = New System.Drawing.Point(571, 21)
        Me.txtDisponible.Name = "txtDisponible"
        Me.txtDisponible.Size = New System.Drawing.Size(120, 21)
        Me.txtDisponible.TabIndex = 50
        Me.txtDisponible.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 102)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 13)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Subfamilia"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Familia"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Tipo"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Artículo"
        '
        'advTipo
        '
        Me.advTipo.DisabledBackColor = System.Drawing.Color.White
        Me.advTipo.EntityName = "TipoArticulo"
        Me.advTipo.Location = New System.Drawing.Point(79, 48)
        Me.advTipo.Name = "advTipo"
        Me.advTipo.PrimaryDataFields = "IDTipo"
        Me.advTipo.SecondaryDataFields = "IDTipo"
        Me.advTipo.Size = New System.Drawing.Size(120, 23)
        Me.advTipo.TabIndex = 2
        '
        'advSubfamilia
        '
        Me.advSubfamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advSubfamilia.EntityName = "Subfamilia"
        Me.advSubfamilia.Location = New System.Drawing.Point(79, 102)
        Me.advSubfamilia.Name = "advSubfamilia"
        Me.advSubfamilia.PrimaryDataFields = "IDSubfamilia"
        Me.advSubfamilia.SecondaryDataFields = "IDSubfamilia"
        Me.advSubfamilia.Size = New System.Drawing.Size(120, 23)
        Me.advSubfamilia.TabIndex = 4
        '
        'advFamilia
        '
        Me.advFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advFamilia.EntityName = "Familia"
        Me.advFamilia.Location = New System.Drawing.Point(79, 75)
        Me.advFamilia.Name = "advFamilia"
        Me.advFamilia.PrimaryDataFields = "IDFamilia"
        Me.advFamilia.SecondaryDataFields = "IDFamilia"
        Me.advFamilia.Size = New System.Drawing.Size(120, 23)
        Me.advFamilia.TabIndex = 3
        '
        'advArticulo
        '
        Me.advArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.advArticulo.EntityName = "Articulo"
        Me.advArticulo.Location = New System.Drawing.Point(79, 21)
        Me.advArticulo.Name = "advArticulo"
        Me.advArticulo.PrimaryDataFields = "IDArticulo"
        Me.advArticulo.SecondaryDataFields = "IDArticulo"
        Me.advArticulo.Size = New System.Drawing.Size(120, 23)
        Me.advArticulo.TabIndex = 1
        '
        'TopPanel
        '
        Me.TopPanel.Controls.Add(Me.clbFecha)
        Me.TopPanel.Controls.Add(Me.Label7)
        Me.TopPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopPanel.Location = New System.Drawing.Point(0, 0)
        Me.TopPanel.Name = "TopPanel"
        Me.TopPanel.Size = New System.Drawing.Size(704, 40)
        Me.TopPanel.TabIndex = 2
        '
        'clbFecha
        '
        Me.clbFecha.DisabledBackColor = System.Drawing.Color.White
        Me.clbFecha.Location = New System.Drawing.Point(72, 10)
        Me.clbFecha.Name = "clbFecha"
        Me.clbFecha.Size = New System.Drawing.Size(96, 21)
        Me.clbFecha.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(24, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 13)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Fecha"
        '
        'Grid
        '
        Me.Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.Grid.EntityName = Nothing
        Me.Grid.HideColumnsWhenGrouped = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.Grid.Location = New System.Drawing.Point(0, 40)
        Me.Grid.Name = "Grid"
        Me.Grid.PrimaryDataFields = Nothing
        Me.Grid.RequeryManually = True
        Me.Grid.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.Grid.SecondaryDataFields = Nothing
        Me.Grid.Size = New System.Drawing.Size(704, 170)
        Me.Grid.TabIndex = 3
        Me.Grid.ViewName = Nothing
        '
        'DisponibilidadPedidoCompra
        '
        Me.DisponibilidadPedidoCompra.Key = "DisponibilidadPedidoCompra"
        Me.DisponibilidadPedidoCompra.Name = "DisponibilidadPedidoCompra"
        Me.DisponibilidadPedidoCompra.Text = "Disponibilidad desde pedidos de compra pendientes de recibir"
        '
        'DisponibilidadBase
        '
        Me.AllowDynamicFilter = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(712, 438)
        Me.Name = "DisponibilidadBase"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.BottomPanel.ResumeLayout(False)
        Me.BottomPanel.PerformLayout()
        Me.TopPanel.ResumeLayout(False)
        Me.TopPanel.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
