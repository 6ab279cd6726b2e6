Partial Class EstClteFV
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'El Diseñador de Windows Forms requiere el siguiente procedimiento
    Private components As System.ComponentModel.IContainer

    Friend WithEvents fwiMonedaB As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents fwiMonedaA As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents fwiTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiTipo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiFamilia As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiEnero As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiFebrero As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiMarzo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiAbril As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiMayo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiJunio As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiJulio As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiAgosto As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiSeptiembre As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiOctubre As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiNoviembre As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiDiciembre As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiCantidad As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents fwiImporte As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label13 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label12 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label11 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label10 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label9 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label7 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label6 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label8 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblMonedaB As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblMonedaA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Line1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents lblAbrMoneda As Cyrinex.Expertis.Engine.UI.Label

    'Requerido por el Diseñador de Windows Forms
    'No puede modificarse utilizando el Diseñador de Windows Forms.
    'Se puede modificar utilizando el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.fwiMonedaB = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.fwiMonedaA = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.fwiTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblfwiTipo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblcfwiTipo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.fwiCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblfwiCliente = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblcfwiCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.fwiFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblfwiFamilia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblcfwiFamilia = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.fwiArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblfwiArticulo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblcfwiArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.fwiEnero = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.fwiFebrero = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.fwiMarzo = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.fwiAbril = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.fwiMayo = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.fwiJunio = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.fwiJulio = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.fwiAgosto = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.fwiSeptiembre = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.fwiOctubre = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.fwiNoviembre = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.fwiDiciembre = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.fwiTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.fwiCantidad = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.fwiImporte = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label13 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label12 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label11 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label10 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label9 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label7 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label6 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label8 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblMonedaB = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblMonedaA = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Line1 = New Janus.Windows.EditControls.UIGroupBox()
        Me.lblAbrMoneda = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.fwiMonedaB)
        Me.FilterPanel.Controls.Add(Me.fwiMonedaA)
        Me.FilterPanel.Controls.Add(Me.lblfwiTipo)
        Me.FilterPanel.Controls.Add(Me.lblfwiCliente)
        Me.FilterPanel.Controls.Add(Me.lblfwiFamilia)
        Me.FilterPanel.Controls.Add(Me.lblfwiArticulo)
        Me.FilterPanel.Controls.Add(Me.lblcfwiTipo)
        Me.FilterPanel.Controls.Add(Me.fwiTipo)
        Me.FilterPanel.Controls.Add(Me.lblcfwiCliente)
        Me.FilterPanel.Controls.Add(Me.fwiCliente)
        Me.FilterPanel.Controls.Add(Me.lblcfwiFamilia)
        Me.FilterPanel.Controls.Add(Me.fwiFamilia)
        Me.FilterPanel.Controls.Add(Me.lblcfwiArticulo)
        Me.FilterPanel.Controls.Add(Me.fwiArticulo)
        Me.FilterPanel.Controls.Add(Me.fwiEnero)
        Me.FilterPanel.Controls.Add(Me.fwiFebrero)
        Me.FilterPanel.Controls.Add(Me.fwiMarzo)
        Me.FilterPanel.Controls.Add(Me.fwiAbril)
        Me.FilterPanel.Controls.Add(Me.fwiMayo)
        Me.FilterPanel.Controls.Add(Me.fwiJunio)
        Me.FilterPanel.Controls.Add(Me.fwiJulio)
        Me.FilterPanel.Controls.Add(Me.fwiAgosto)
        Me.FilterPanel.Controls.Add(Me.fwiSeptiembre)
        Me.FilterPanel.Controls.Add(Me.fwiOctubre)
        Me.FilterPanel.Controls.Add(Me.fwiNoviembre)
        Me.FilterPanel.Controls.Add(Me.fwiDiciembre)
        Me.FilterPanel.Controls.Add(Me.fwiTotal)
        Me.FilterPanel.Controls.Add(Me.fwiCantidad)
        Me.FilterPanel.Controls.Add(Me.fwiImporte)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 361)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(696, 96)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(696, 457)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true"">" & _
        "<Column0 ID=""IDCliente""><Caption>Cliente</Caption><DataMember>IdCliente</DataMember><Key>IDCliente</Key><Position>0</Position><TextAlignment>Near</TextAlignment><Width>60</Width></Column0>" & _
        "<Column1 ID=""RazonSocial""><Caption>RazonSocial</Caption><DataMember>RazonSocial</DataMember><Key>RazonSocial</Key><Position>1</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible><Width>333</Width></Column1>" & _
        "<Column2 ID=""MFechaFactura""><Caption>FechaFactura</Caption><DataMember>MFechaFactura</DataMember><Key>MFechaFactura</Key><Position>2</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column2>" & _
        "<Column3 ID=""MIDTipo""><Caption>IDTipo</Caption><DataMember>MIDTipo</DataMember><Key>MIDTipo</Key><Position>3</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column3>" & _
        "<Column4 ID=""MIDFamilia""><Caption>IDFamilia</Caption><DataMember>MIDFamilia</DataMember><Key>MIDFamilia</Key><Position>4</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column4>" & _
        "<Column5 ID=""MIdArticulo""><Caption>Articulo</Caption><DataMember>MIdArticulo</DataMember><Key>MIdArticulo</Key><Position>5</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column5>" & _
        "<Column6 ID=""MIDArticulo2""><Caption>IDArticulo</Caption><DataMember>MIDArticulo2</DataMember><Key>MIDArticulo2</Key><Position>6</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column6>" & _
        "<Column7 ID=""MIdCliente2""><Caption>IdCliente</Caption><DataMember>MIdCliente2</DataMember><Key>MIdCliente2</Key><Position>7</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column7>" & _
        "<Column8 ID=""SEnero""><Caption>Ene</Caption><DataMember>SEnero</DataMember><Key>SEnero</Key><Position>8</Position><TextAlignment>Far</TextAlignment><Width>60</Width></Column8>" & _
        "<Column9 ID=""SFebrero""><Caption>Feb</Caption><DataMember>SFebrero</DataMember><Key>SFebrero</Key><Position>9</Position><TextAlignment>Far</TextAlignment><Width>60</Width></Column9>" & _
        "<Column10 ID=""SMarzo""><Caption>Mar</Caption><DataMember>SMarzo</DataMember><Key>SMarzo</Key><Position>10</Position><TextAlignment>Far</TextAlignment><Width>60</Width></Column10>" & _
        "<Column11 ID=""SAbril""><Caption>Abr</Caption><DataMember>SAbril</DataMember><Key>SAbril</Key><Position>11</Position><TextAlignment>Far</TextAlignment><Width>60</Width></Column11>" & _
        "<Column12 ID=""SMayo""><Caption>May</Caption><DataMember>SMayo</DataMember><Key>SMayo</Key><Position>12</Position><TextAlignment>Far</TextAlignment><Width>60</Width></Column12>" & _
        "<Column13 ID=""SJunio""><Caption>Jun</Caption><DataMember>SJunio</DataMember><Key>SJunio</Key><Position>13</Position><TextAlignment>Far</TextAlignment><Width>60</Width></Column13>" & _
        "<Column14 ID=""SJulio""><Caption>Jul</Caption><DataMember>SJulio</DataMember><Key>SJulio</Key><Position>14</Position><TextAlignment>Far</TextAlignment><Width>60</Width></Column14>" & _
        "<Column15 ID=""SAgosto""><Caption>Ago</Caption><DataMember>SAgosto</DataMember><Key>SAgosto</Key><Position>15</Position><TextAlignment>Far</TextAlignment><Width>60</Width></Column15>" & _
        "<Column16 ID=""SSeptiembre""><Caption>Sep</Caption><DataMember>SSeptiembre</DataMember><Key>SSeptiembre</Key><Position>16</Position><TextAlignment>Far</TextAlignment><Width>60</Width></Column16>" & _
        "<Column17 ID=""SOctubre""><Caption>Oct</Caption><DataMember>SOctubre</DataMember><Key>SOctubre</Key><Position>17</Position><TextAlignment>Far</TextAlignment><Width>60</Width></Column17>" & _
        "<Column18 ID=""SNoviembre""><Caption>Nov</Caption><DataMember>SNoviembre</DataMember><Key>SNoviembre</Key><Position>18</Position><TextAlignment>Far</TextAlignment><Width>60</Width></Column18>" & _
        "<Column19 ID=""SDiciembre""><Caption>Dic</Caption><DataMember>SDiciembre</DataMember><Key>SDiciembre</Key><Position>19</Position><TextAlignment>Far</TextAlignment><Width>60</Width></Column19>" & _
        "<Column20 ID=""STotal""><Caption>Total</Caption><DataMember>STotal</DataMember><Key>STotal</Key><Position>20</Position><TextAlignment>Far</TextAlignment><Width>67</Width></Column20>" & _
        "<Column21 ID=""SImpTotalA""><DataMember>SImpTotalA</DataMember><Key>SImpTotalA</Key><Position>21</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column21>" & _
        "<Column22 ID=""SImpTotalB""><DataMember>SImpTotalB</DataMember><Key>SImpTotalB</Key><Position>22</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column22>" & _
        "</Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "FacturaVentaCabecera"
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(696, 457)
        Me.Grid.ViewName = "VFrmEstadisticaClteFactVentaA"
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Label12)
        Me.MainPanel.Controls.Add(Me.Label11)
        Me.MainPanel.Controls.Add(Me.Label10)
        Me.MainPanel.Controls.Add(Me.Label9)
        Me.MainPanel.Controls.Add(Me.Label7)
        Me.MainPanel.Controls.Add(Me.Label6)
        Me.MainPanel.Controls.Add(Me.Label5)
        Me.MainPanel.Controls.Add(Me.Label4)
        Me.MainPanel.Controls.Add(Me.Label3)
        Me.MainPanel.Controls.Add(Me.Label2)
        Me.MainPanel.Controls.Add(Me.Label8)
        Me.MainPanel.Controls.Add(Me.lblMonedaB)
        Me.MainPanel.Controls.Add(Me.lblMonedaA)
        Me.MainPanel.Controls.Add(Me.Line1)
        Me.MainPanel.Controls.Add(Me.lblAbrMoneda)
        Me.MainPanel.Controls.Add(Me.Label1)
        Me.MainPanel.Controls.Add(Me.Label13)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(696, 457)
        Me.MainPanel.Controls.SetChildIndex(Me.CIMntoGridPanel, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Label13, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Label1, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.lblAbrMoneda, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Line1, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.FilterPanel, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.lblMonedaA, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.lblMonedaB, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Label8, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Label2, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Label3, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Label4, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Label5, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Label6, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Label7, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Label9, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Label10, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Label11, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Label12, 0)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 26)
        Me.Menubar.Name = "Menubar"
        Me.Menubar.Size = New System.Drawing.Size(87, 26)
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(150, 26)
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'fwiMonedaB
        '
        Me.fwiMonedaB.Location = New System.Drawing.Point(479, 388)
        Me.fwiMonedaB.Name = "fwiMonedaB"
        Me.fwiMonedaB.Size = New System.Drawing.Size(84, 19)
        Me.fwiMonedaB.TabIndex = 5
        Me.fwiMonedaB.Text = "Moneda B"
        '
        'fwiMonedaA
        '
        Me.fwiMonedaA.Location = New System.Drawing.Point(479, 363)
        Me.fwiMonedaA.Name = "fwiMonedaA"
        Me.fwiMonedaA.Size = New System.Drawing.Size(84, 19)
        Me.fwiMonedaA.TabIndex = 4
        Me.fwiMonedaA.Text = "Moneda A"
        '
        'fwiTipo
        '
        Me.fwiTipo.EntityName = "TipoArticulo"
        Me.fwiTipo.Location = New System.Drawing.Point(91, 359)
        Me.fwiTipo.Name = "fwiTipo"
        Me.fwiTipo.PrimaryDataFields = "IDTipo"
        Me.fwiTipo.SecondaryDataFields = "IDTipo"
        Me.fwiTipo.Size = New System.Drawing.Size(74, 21)
        Me.fwiTipo.TabIndex = 0
        Me.fwiTipo.ViewName = "tbMaestroTipoArticulo"
        '
        'lblfwiTipo
        '
        Me.lblfwiTipo.Location = New System.Drawing.Point(24, 359)
        Me.lblfwiTipo.Name = "lblfwiTipo"
        Me.lblfwiTipo.Size = New System.Drawing.Size(28, 17)
        Me.lblfwiTipo.TabIndex = 6
        Me.lblfwiTipo.Text = "Tipo"
        '
        'lblcfwiTipo
        '
        Me.TryDataBinding(Me.lblcfwiTipo, New System.Windows.Forms.Binding("Text", Me.fwiTipo, "DescTipo"))
        Me.lblcfwiTipo.Location = New System.Drawing.Point(166, 359)
        Me.lblcfwiTipo.Name = "lblcfwiTipo"
        Me.lblcfwiTipo.Size = New System.Drawing.Size(257, 19)
        Me.lblcfwiTipo.TabIndex = 7
        '
        'fwiCliente
        '
        Me.fwiCliente.EntityName = "Cliente"
        Me.fwiCliente.Location = New System.Drawing.Point(91, 419)
        Me.fwiCliente.Name = "fwiCliente"
        Me.fwiCliente.PrimaryDataFields = "IDCliente"
        Me.fwiCliente.SecondaryDataFields = "IDCliente"
        Me.fwiCliente.Size = New System.Drawing.Size(74, 21)
        Me.fwiCliente.TabIndex = 3
        Me.fwiCliente.ViewName = "tbMaestroCliente"
        '
        'lblfwiCliente
        '
        Me.lblfwiCliente.Location = New System.Drawing.Point(24, 419)
        Me.lblfwiCliente.Name = "lblfwiCliente"
        Me.lblfwiCliente.Size = New System.Drawing.Size(43, 17)
        Me.lblfwiCliente.TabIndex = 8
        Me.lblfwiCliente.Text = "Cliente"
        '
        'lblcfwiCliente
        '
        Me.TryDataBinding(Me.lblcfwiCliente, New System.Windows.Forms.Binding("Text", Me.fwiCliente, "DescCliente"))
        Me.lblcfwiCliente.Location = New System.Drawing.Point(166, 419)
        Me.lblcfwiCliente.Name = "lblcfwiCliente"
        Me.lblcfwiCliente.Size = New System.Drawing.Size(257, 19)
        Me.lblcfwiCliente.TabIndex = 9
        '
        'fwiFamilia
        '
        Me.fwiFamilia.EntityName = "Familia"
        Me.fwiFamilia.Location = New System.Drawing.Point(91, 379)
        Me.fwiFamilia.Name = "fwiFamilia"
        Me.fwiFamilia.PrimaryDataFields = "IDFamilia"
        Me.fwiFamilia.SecondaryDataFields = "IDFamilia"
        Me.fwiFamilia.Size = New System.Drawing.Size(74, 21)
        Me.fwiFamilia.TabIndex = 1
        Me.fwiFamilia.ViewName = "tbMaestroFamilia"
        '
        'lblfwiFamilia
        '
        Me.lblfwiFamilia.Location = New System.Drawing.Point(24, 379)
        Me.lblfwiFamilia.Name = "lblfwiFamilia"
        Me.lblfwiFamilia.Size = New System.Drawing.Size(45, 17)
        Me.lblfwiFamilia.TabIndex = 10
        Me.lblfwiFamilia.Text = "Familia"
        '
        'lblcfwiFamilia
        '
        Me.TryDataBinding(Me.lblcfwiFamilia, New System.Windows.Forms.Binding("Text", Me.fwiFamilia, "DescFamilia"))
        Me.lblcfwiFamilia.Location = New System.Drawing.Point(166, 379)
        Me.lblcfwiFamilia.Name = "lblcfwiFamilia"
        Me.lblcfwiFamilia.Size = New System.Drawing.Size(257, 19)
        Me.lblcfwiFamilia.TabIndex = 11
        '
        'fwiArticulo
        '
        Me.fwiArticulo.EntityName = "Articulo"
        Me.fwiArticulo.Location = New System.Drawing.Point(91, 399)
        Me.fwiArticulo.Name = "fwiArticulo"
        Me.fwiArticulo.PrimaryDataFields = "IDArticulo"
        Me.fwiArticulo.SecondaryDataFields = "IDArticulo"
        Me.fwiArticulo.Size = New System.Drawing.Size(74, 21)
        Me.fwiArticulo.TabIndex = 2
        Me.fwiArticulo.ViewName = "tbMaestroArticulo"
        '
        'lblfwiArticulo
        '
        Me.lblfwiArticulo.Location = New System.Drawing.Point(24, 399)
        Me.lblfwiArticulo.Name = "lblfwiArticulo"
        Me.lblfwiArticulo.Size = New System.Drawing.Size(47, 17)
        Me.lblfwiArticulo.TabIndex = 12
        Me.lblfwiArticulo.Text = "Artículo"
        '
        'lblcfwiArticulo
        '
        Me.TryDataBinding(Me.lblcfwiArticulo, New System.Windows.Forms.Binding("Text", Me.fwiArticulo, "DescArticulo"))
        Me.lblcfwiArticulo.Location = New System.Drawing.Point(166, 399)
        Me.lblcfwiArticulo.Name = "lblcfwiArticulo"
        Me.lblcfwiArticulo.Size = New System.Drawing.Size(257, 19)
        Me.lblcfwiArticulo.TabIndex = 13
        '
        'fwiEnero
        '
        Me.fwiEnero.Enabled = False
        Me.fwiEnero.Location = New System.Drawing.Point(42, 18)
        Me.fwiEnero.Name = "fwiEnero"
        Me.fwiEnero.Size = New System.Drawing.Size(78, 21)
        Me.fwiEnero.TabIndex = 14
        '
        'fwiFebrero
        '
        Me.fwiFebrero.Enabled = False
        Me.fwiFebrero.Location = New System.Drawing.Point(42, 39)
        Me.fwiFebrero.Name = "fwiFebrero"
        Me.fwiFebrero.Size = New System.Drawing.Size(78, 21)
        Me.fwiFebrero.TabIndex = 15
        '
        'fwiMarzo
        '
        Me.fwiMarzo.Enabled = False
        Me.fwiMarzo.Location = New System.Drawing.Point(42, 59)
        Me.fwiMarzo.Name = "fwiMarzo"
        Me.fwiMarzo.Size = New System.Drawing.Size(78, 21)
        Me.fwiMarzo.TabIndex = 16
        '
        'fwiAbril
        '
        Me.fwiAbril.Enabled = False
        Me.fwiAbril.Location = New System.Drawing.Point(157, 17)
        Me.fwiAbril.Name = "fwiAbril"
        Me.fwiAbril.Size = New System.Drawing.Size(78, 21)
        Me.fwiAbril.TabIndex = 17
        '
        'fwiMayo
        '
        Me.fwiMayo.Enabled = False
        Me.fwiMayo.Location = New System.Drawing.Point(156, 39)
        Me.fwiMayo.Name = "fwiMayo"
        Me.fwiMayo.Size = New System.Drawing.Size(78, 21)
        Me.fwiMayo.TabIndex = 18
        '
        'fwiJunio
        '
        Me.fwiJunio.Enabled = False
        Me.fwiJunio.Location = New System.Drawing.Point(156, 59)
        Me.fwiJunio.Name = "fwiJunio"
        Me.fwiJunio.Size = New System.Drawing.Size(78, 21)
        Me.fwiJunio.TabIndex = 19
        '
        'fwiJulio
        '
        Me.fwiJulio.Enabled = False
        Me.fwiJulio.Location = New System.Drawing.Point(265, 18)
        Me.fwiJulio.Name = "fwiJulio"
        Me.fwiJulio.Size = New System.Drawing.Size(78, 21)
        Me.fwiJulio.TabIndex = 20
        '
        'fwiAgosto
        '
        Me.fwiAgosto.Enabled = False
        Me.fwiAgosto.Location = New System.Drawing.Point(265, 38)
        Me.fwiAgosto.Name = "fwiAgosto"
        Me.fwiAgosto.Size = New System.Drawing.Size(78, 21)
        Me.fwiAgosto.TabIndex = 21
        '
        'fwiSeptiembre
        '
        Me.fwiSeptiembre.Enabled = False
        Me.fwiSeptiembre.Location = New System.Drawing.Point(266, 59)
        Me.fwiSeptiembre.Name = "fwiSeptiembre"
        Me.fwiSeptiembre.Size = New System.Drawing.Size(78, 21)
        Me.fwiSeptiembre.TabIndex = 22
        '
        'fwiOctubre
        '
        Me.fwiOctubre.Enabled = False
        Me.fwiOctubre.Location = New System.Drawing.Point(376, 18)
        Me.fwiOctubre.Name = "fwiOctubre"
        Me.fwiOctubre.Size = New System.Drawing.Size(78, 21)
        Me.fwiOctubre.TabIndex = 23
        '
        'fwiNoviembre
        '
        Me.fwiNoviembre.Enabled = False
        Me.fwiNoviembre.Location = New System.Drawing.Point(376, 39)
        Me.fwiNoviembre.Name = "fwiNoviembre"
        Me.fwiNoviembre.Size = New System.Drawing.Size(78, 21)
        Me.fwiNoviembre.TabIndex = 24
        '
        'fwiDiciembre
        '
        Me.fwiDiciembre.Enabled = False
        Me.fwiDiciembre.Location = New System.Drawing.Point(376, 59)
        Me.fwiDiciembre.Name = "fwiDiciembre"
        Me.fwiDiciembre.Size = New System.Drawing.Size(78, 21)
        Me.fwiDiciembre.TabIndex = 25
        '
        'fwiTotal
        '
        Me.fwiTotal.Enabled = False
        Me.fwiTotal.Location = New System.Drawing.Point(500, 45)
        Me.fwiTotal.Name = "fwiTotal"
        Me.fwiTotal.Size = New System.Drawing.Size(115, 21)
        Me.fwiTotal.TabIndex = 26
        '
        'fwiCantidad
        '
        Me.fwiCantidad.Location = New System.Drawing.Point(580, 419)
        Me.fwiCantidad.Name = "fwiCantidad"
        Me.fwiCantidad.Size = New System.Drawing.Size(84, 19)
        Me.fwiCantidad.TabIndex = 39
        Me.fwiCantidad.Text = "Cantidad"
        '
        'fwiImporte
        '
        Me.fwiImporte.Location = New System.Drawing.Point(480, 419)
        Me.fwiImporte.Name = "fwiImporte"
        Me.fwiImporte.Size = New System.Drawing.Size(84, 19)
        Me.fwiImporte.TabIndex = 40
        Me.fwiImporte.Text = "Importe"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(505, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Año:"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(351, 59)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(24, 14)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Diciembre"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(351, 39)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(24, 14)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "Noviembre"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(351, 18)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(24, 14)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Octubre"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(236, 59)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 14)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "Septiembre"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(236, 39)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 14)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Agosto"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(129, 59)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(24, 14)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Junio"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(129, 39)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 14)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Mayo"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(129, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 14)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Abril"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 59)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 14)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Marzo"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 14)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Febrero"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 14)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Enero"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(236, 18)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 14)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Julio"
        '
        'lblMonedaB
        '
        Me.lblMonedaB.Location = New System.Drawing.Point(575, 388)
        Me.lblMonedaB.Name = "lblMonedaB"
        Me.lblMonedaB.Size = New System.Drawing.Size(94, 17)
        Me.lblMonedaB.TabIndex = 16
        Me.lblMonedaB.Text = "Mon B"
        '
        'lblMonedaA
        '
        Me.lblMonedaA.Location = New System.Drawing.Point(575, 363)
        Me.lblMonedaA.Name = "lblMonedaA"
        Me.lblMonedaA.Size = New System.Drawing.Size(94, 17)
        Me.lblMonedaA.TabIndex = 17
        Me.lblMonedaA.Text = "Mon A"
        '
        'Line1
        '
        Me.Line1.Location = New System.Drawing.Point(480, 72)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(184, 2)
        Me.Line1.TabIndex = 18
        '
        'lblAbrMoneda
        '
        Me.lblAbrMoneda.Location = New System.Drawing.Point(630, 49)
        Me.lblAbrMoneda.Name = "lblAbrMoneda"
        Me.lblAbrMoneda.Size = New System.Drawing.Size(33, 21)
        Me.lblAbrMoneda.TabIndex = 19
        Me.lblAbrMoneda.Text = "AbrM"
        '
        'EstClteFV
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "FacturaVentaCabecera"
        Me.Name = "EstClteFV"
        Me.ViewName = "VFrmEstadisticaClteFactVentaA"
        Me.FilterPanel.ResumeLayout(False)
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
