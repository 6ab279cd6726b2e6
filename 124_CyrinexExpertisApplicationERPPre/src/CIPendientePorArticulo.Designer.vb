Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Partial Public Class CIPendientePorArticulo
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto
#Region "Component Designer generated code "
    Private components As System.ComponentModel.IContainer
    Friend WithEvents FwIFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwIFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcFwIFamilia As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents FwITipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwITipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcFwITipo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents FwiFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFwiFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFwiFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiIDCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIDCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcFwiIDCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents FwiIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIDArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcFwiIDArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents WLCPedidos As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents WLCProgramas As Cyrinex.Expertis.Engine.UI.CheckBox

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Nota: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.FwIFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblcFwIFamilia = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblFwIFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwITipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblcFwITipo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblFwITipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFwiFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFwiFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIDCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblcFwiIDCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblFwiIDCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblcFwiIDArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblFwiIDArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.WLCPedidos = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.WLCProgramas = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.WLCProgramas)
        Me.FilterPanel.Controls.Add(Me.WLCPedidos)
        Me.FilterPanel.Controls.Add(Me.lblFwIFamilia)
        Me.FilterPanel.Controls.Add(Me.lblFwITipo)
        Me.FilterPanel.Controls.Add(Me.lblFwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDCliente)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDArticulo)
        Me.FilterPanel.Controls.Add(Me.lblcFwIFamilia)
        Me.FilterPanel.Controls.Add(Me.FwIFamilia)
        Me.FilterPanel.Controls.Add(Me.lblcFwITipo)
        Me.FilterPanel.Controls.Add(Me.FwITipo)
        Me.FilterPanel.Controls.Add(Me.FwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.FwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblcFwiIDCliente)
        Me.FilterPanel.Controls.Add(Me.FwiIDCliente)
        Me.FilterPanel.Controls.Add(Me.lblcFwiIDArticulo)
        Me.FilterPanel.Controls.Add(Me.FwiIDArticulo)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 329)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(848, 96)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(848, 329)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Articulo" & _
        """><Caption>Articulo</Caption><DataMember>Articulo</DataMember><Key>Articulo</Ke" & _
        "y><Position>0</Position><Width>144</Width></Column0><Column1 ID=""DescArticulo""" & _
        "><Caption>Denominación</Caption><DataMember>DescArticulo</DataMember><Key>DescAr" & _
        "ticulo</Key><Position>1</Position><TextAlignment>Near</TextAlignment><Width>267" & _
        "</Width></Column1><Column2 ID=""Precio""><Caption>Precio</Caption><DataMember>Pr" & _
        "ecio</DataMember><Key>Precio</Key><Position>2</Position><TextAlignment>Near</Tex" & _
        "tAlignment></Column2><Column3 ID=""Importe""><Caption>Importe</Caption><DataMemb" & _
        "er>Importe</DataMember><Key>Importe</Key><Position>3</Position><TextAlignment>Ne" & _
        "ar</TextAlignment></Column3><Column4 ID=""ImportePendiente""><Caption>Importe Pe" & _
        "ndiente</Caption><DataMember>ImportePendiente</DataMember><Key>ImportePendiente<" & _
        "/Key><Position>4</Position><TextAlignment>Near</TextAlignment><Width>121</Width>" & _
        "</Column4><Column5 ID=""ImportePrevisto""><Caption>Importe Previsto</Caption><Da" & _
        "taMember>ImportePrevisto</DataMember><Key>ImportePrevisto</Key><Position>5</Posi" & _
        "tion><TextAlignment>Near</TextAlignment><Width>115</Width></Column5><Column6 ID=" & _
        """Cliente""><Caption>Cliente</Caption><DataMember>Cliente</DataMember><Key>Clien" & _
        "te</Key><Position>6</Position></Column6><Column7 ID=""DescCliente""><Caption>Des" & _
        "c. Cliente</Caption><DataMember>DescCliente</DataMember><Key>DescCliente</Key><P" & _
        "osition>7</Position></Column7><Column8 ID=""Pedido""><Caption>Pedido</Caption><D" & _
        "ataMember>Pedido</DataMember><Key>Pedido</Key><Position>8</Position></Column8><C" & _
        "olumn9 ID=""Programa""><Caption>Programa</Caption><DataMember>Programa</DataMembe" & _
        "r><Key>Programa</Key><Position>9</Position></Column9><Column10 ID=""Stock""><Capt" & _
        "ion>Stock</Caption><DataMember>Stock</DataMember><Key>Stock</Key><Position>10</P" & _
        "osition></Column10><Column11 ID=""Pedida""><Caption>Pedida</Caption><DataMember>P" & _
        "edida</DataMember><Key>Pedida</Key><Position>11</Position></Column11><Column12 ID" & _
        "=""Servida""><Caption>Servida</Caption><DataMember>Servida</DataMember><Key>Servi" & _
        "da</Key><Position>12</Position></Column12><Column13 ID=""Pendiente""><Caption>Pen" & _
        "diente</Caption><DataMember>Pendiente</DataMember><Key>Pendiente</Key><Position>" & _
        "13</Position></Column13><Column14 ID=""Prevista""><Caption>Prevista</Caption><Dat" & _
        "aMember>Prevista</DataMember><Key>Prevista</Key><Position>14</Position></Column14" & _
        "><Column15 ID=""FechaEntrega""><Caption>Fecha Entrega</Caption><DataMember>FechaE" & _
        "ntrega</DataMember><Key>FechaEntrega</Key><Position>15</Position></Column15><Col" & _
        "umn16 ID=""Tipo""><Caption>Tipo Articulo</Caption><DataMember>Tipo</DataMember><K" & _
        "ey>Tipo</Key><Position>16</Position></Column16><Column17 ID=""DescTipo""><Caption" & _
        ">Desc. Tipo</Caption><DataMember>DescTipo</DataMember><Key>DescTipo</Key><Positi" & _
        "on>17</Position></Column17><Column18 ID=""Familia""><Caption>Familia Articulo</Ca" & _
        "ption><DataMember>Familia</DataMember><Key>Familia</Key><Position>18</Position><" & _
        "/Column18><Column19 ID=""DescFamilia""><Caption>Desc. Familia</Caption><DataMembe" & _
        "r>DescFamilia</DataMember><Key>DescFamilia</Key><Position>19</Position></Column1" & _
        "9><Column20 ID=""ProgramaPedido""><Caption>ProgramaPedido</Caption><DataMember>Pr" & _
        "ogramaPedido</DataMember><Key>ProgramaPedido</Key><Position>20</Position></Colum" & _
        "n20></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        '
        '
        '
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = ""
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IdLineaPrograma"
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(848, 329)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = ""
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(848, 425)
        '
        'Menubar
        '
        Me.Menubar.Name = "Menubar"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(184, 26)
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(848, 425)
        '
        'FwIFamilia
        '
        Me.FwIFamilia.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescFamilia", Me.lblcFwIFamilia)})
        Me.FwIFamilia.EntityName = "Familia"
        Me.FwIFamilia.Location = New System.Drawing.Point(498, 40)
        Me.FwIFamilia.Name = "FwIFamilia"
        Me.FwIFamilia.PrimaryDataFields = "IDFamilia"
        Me.FwIFamilia.SecondaryDataFields = "IDFamilia"
        Me.FwIFamilia.Size = New System.Drawing.Size(96, 21)
        Me.FwIFamilia.TabIndex = 7
        Me.FwIFamilia.ViewName = "tbMaestroFamilia"
        Me.TryDataBinding(Me.lblcFwIFamilia, New System.Windows.Forms.Binding("Text", Me.FwIFamilia, "DescFamilia"))
        '
        'lblcFwIFamilia
        '
        Me.lblcFwIFamilia.Location = New System.Drawing.Point(600, 40)
        Me.lblcFwIFamilia.Name = "lblcFwIFamilia"
        Me.lblcFwIFamilia.Size = New System.Drawing.Size(248, 21)
        Me.lblcFwIFamilia.TabIndex = 1
        '
        'lblFwIFamilia
        '
        Me.lblFwIFamilia.Location = New System.Drawing.Point(417, 41)
        Me.lblFwIFamilia.Name = "lblFwIFamilia"
        Me.lblFwIFamilia.Size = New System.Drawing.Size(45, 17)
        Me.lblFwIFamilia.TabIndex = 0
        Me.lblFwIFamilia.Text = "Familia"
        '
        'FwITipo
        '
        Me.FwITipo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescTipo", Me.lblcFwITipo)})
        Me.FwITipo.EntityName = "TipoArticulo"
        Me.FwITipo.Location = New System.Drawing.Point(498, 16)
        Me.FwITipo.Name = "FwITipo"
        Me.FwITipo.PrimaryDataFields = "IDTipo"
        Me.FwITipo.SecondaryDataFields = "IDTipo"
        Me.FwITipo.Size = New System.Drawing.Size(96, 21)
        Me.FwITipo.TabIndex = 6
        Me.FwITipo.ViewName = "tbMaestroTipoArticulo"
        Me.TryDataBinding(Me.lblcFwITipo, New System.Windows.Forms.Binding("Text", Me.FwITipo, "DescTipo"))
        '
        'lblcFwITipo
        '
        Me.lblcFwITipo.Location = New System.Drawing.Point(600, 16)
        Me.lblcFwITipo.Name = "lblcFwITipo"
        Me.lblcFwITipo.Size = New System.Drawing.Size(248, 21)
        Me.lblcFwITipo.TabIndex = 9
        '
        'lblFwITipo
        '
        Me.lblFwITipo.Location = New System.Drawing.Point(417, 19)
        Me.lblFwITipo.Name = "lblFwITipo"
        Me.lblFwITipo.Size = New System.Drawing.Size(28, 17)
        Me.lblFwITipo.TabIndex = 8
        Me.lblFwITipo.Text = "Tipo"
        '
        'FwiFechaHasta
        '
        Me.FwiFechaHasta.Location = New System.Drawing.Point(640, 64)
        Me.FwiFechaHasta.Name = "FwiFechaHasta"
        Me.FwiFechaHasta.Size = New System.Drawing.Size(96, 21)
        Me.FwiFechaHasta.TabIndex = 5
        '
        'lblFwiFechaHasta
        '
        Me.lblFwiFechaHasta.Location = New System.Drawing.Point(602, 67)
        Me.lblFwiFechaHasta.Name = "lblFwiFechaHasta"
        Me.lblFwiFechaHasta.Size = New System.Drawing.Size(26, 17)
        Me.lblFwiFechaHasta.TabIndex = 10
        Me.lblFwiFechaHasta.Text = "- H."
        '
        'FwiFechaDesde
        '
        Me.FwiFechaDesde.Location = New System.Drawing.Point(498, 64)
        Me.FwiFechaDesde.Name = "FwiFechaDesde"
        Me.FwiFechaDesde.Size = New System.Drawing.Size(96, 21)
        Me.FwiFechaDesde.TabIndex = 4
        '
        'lblFwiFechaDesde
        '
        Me.lblFwiFechaDesde.Location = New System.Drawing.Point(417, 66)
        Me.lblFwiFechaDesde.Name = "lblFwiFechaDesde"
        Me.lblFwiFechaDesde.Size = New System.Drawing.Size(76, 17)
        Me.lblFwiFechaDesde.TabIndex = 11
        Me.lblFwiFechaDesde.Text = "Fecha Desde"
        '
        'FwiIDCliente
        '
        Me.FwiIDCliente.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCliente", Me.lblcFwiIDCliente)})
        Me.FwiIDCliente.EntityName = "Cliente"
        Me.FwiIDCliente.Location = New System.Drawing.Point(78, 19)
        Me.FwiIDCliente.Name = "FwiIDCliente"
        Me.FwiIDCliente.PrimaryDataFields = "IDCliente"
        Me.FwiIDCliente.SecondaryDataFields = "IDCliente"
        Me.FwiIDCliente.Size = New System.Drawing.Size(78, 21)
        Me.FwiIDCliente.TabIndex = 3
        Me.FwiIDCliente.ViewName = "tbMaestroCliente"
        Me.TryDataBinding(Me.lblcFwiIDCliente, New System.Windows.Forms.Binding("Text", Me.FwiIDCliente, "DescCliente"))
        '
        'lblcFwiIDCliente
        '
        Me.lblcFwiIDCliente.Location = New System.Drawing.Point(168, 20)
        Me.lblcFwiIDCliente.Name = "lblcFwiIDCliente"
        Me.lblcFwiIDCliente.Size = New System.Drawing.Size(240, 21)
        Me.lblcFwiIDCliente.TabIndex = 13
        '
        'lblFwiIDCliente
        '
        Me.lblFwiIDCliente.Location = New System.Drawing.Point(24, 21)
        Me.lblFwiIDCliente.Name = "lblFwiIDCliente"
        Me.lblFwiIDCliente.Size = New System.Drawing.Size(43, 17)
        Me.lblFwiIDCliente.TabIndex = 12
        Me.lblFwiIDCliente.Text = "Cliente"
        '
        'FwiIDArticulo
        '
        Me.FwiIDArticulo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescArticulo", Me.lblcFwiIDArticulo)})
        Me.FwiIDArticulo.EntityName = "Articulo"
        Me.FwiIDArticulo.Location = New System.Drawing.Point(78, 43)
        Me.FwiIDArticulo.Name = "FwiIDArticulo"
        Me.FwiIDArticulo.PrimaryDataFields = "IDArticulo"
        Me.FwiIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.FwiIDArticulo.Size = New System.Drawing.Size(78, 21)
        Me.FwiIDArticulo.TabIndex = 2
        Me.FwiIDArticulo.ViewName = "tbMaestroArticulo"
        Me.TryDataBinding(Me.lblcFwiIDArticulo, New System.Windows.Forms.Binding("Text", Me.FwiIDArticulo, "DescArticulo"))
        '
        'lblcFwiIDArticulo
        '
        Me.lblcFwiIDArticulo.Location = New System.Drawing.Point(168, 43)
        Me.lblcFwiIDArticulo.Name = "lblcFwiIDArticulo"
        Me.lblcFwiIDArticulo.Size = New System.Drawing.Size(240, 21)
        Me.lblcFwiIDArticulo.TabIndex = 15
        '
        'lblFwiIDArticulo
        '
        Me.lblFwiIDArticulo.Location = New System.Drawing.Point(24, 44)
        Me.lblFwiIDArticulo.Name = "lblFwiIDArticulo"
        Me.lblFwiIDArticulo.Size = New System.Drawing.Size(47, 17)
        Me.lblFwiIDArticulo.TabIndex = 14
        Me.lblFwiIDArticulo.Text = "Articulo"
        '
        'WLCPedidos
        '
        Me.WLCPedidos.Checked = True
        Me.WLCPedidos.CheckState = System.Windows.Forms.CheckState.Checked
        Me.WLCPedidos.Location = New System.Drawing.Point(32, 72)
        Me.WLCPedidos.Name = "WLCPedidos"
        Me.WLCPedidos.Size = New System.Drawing.Size(128, 16)
        Me.WLCPedidos.TabIndex = 16
        Me.WLCPedidos.Text = "Mostrar Pedidos"
        '
        'WLCProgramas
        '
        Me.WLCProgramas.Checked = True
        Me.WLCProgramas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.WLCProgramas.Location = New System.Drawing.Point(168, 72)
        Me.WLCProgramas.Name = "WLCProgramas"
        Me.WLCProgramas.Size = New System.Drawing.Size(136, 16)
        Me.WLCProgramas.TabIndex = 17
        Me.WLCProgramas.Text = "Mostrar Programas"
        '
        'CIPendientePorArticulo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(856, 509)
        Me.EntityName = ""
        Me.KeyField = "IdLineaPrograma"
        Me.Name = "CIPendientePorArticulo"
        Me.ViewName = ""
        Me.FilterPanel.ResumeLayout(False)
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region
End Class
