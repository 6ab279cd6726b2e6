<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EstArtFC
#Region "Código generado por el Diseñador de Windows Forms "

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents fwiMonedaB As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents fwiMonedaA As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents fwiTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiTipo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiProveedor As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiFamilia As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiCantidad As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents fwiImporte As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents lblMonedaB As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblMonedaA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label6 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label7 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label9 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label10 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label11 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label12 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label13 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Line1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents lblAbrMoneda As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label8 As Cyrinex.Expertis.Engine.UI.Label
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

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.fwiMonedaB = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.fwiMonedaA = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.fwiTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiTipo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiFamilia = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiCantidad = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.fwiImporte = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.lblMonedaB = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblMonedaA = New Cyrinex.Expertis.Engine.UI.Label
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label6 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label7 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label9 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label10 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label11 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label12 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label13 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Line1 = New Janus.Windows.EditControls.UIGroupBox
        Me.lblAbrMoneda = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label8 = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiEnero = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiFebrero = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiMarzo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiAbril = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiMayo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiJunio = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiJulio = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiAgosto = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiSeptiembre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiOctubre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiNoviembre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiDiciembre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblMonedaB)
        Me.FilterPanel.Controls.Add(Me.lblMonedaA)
        Me.FilterPanel.Controls.Add(Me.fwiMonedaB)
        Me.FilterPanel.Controls.Add(Me.fwiMonedaA)
        Me.FilterPanel.Controls.Add(Me.lblfwiTipo)
        Me.FilterPanel.Controls.Add(Me.lblcfwiTipo)
        Me.FilterPanel.Controls.Add(Me.fwiTipo)
        Me.FilterPanel.Controls.Add(Me.lblfwiProveedor)
        Me.FilterPanel.Controls.Add(Me.lblcfwiProveedor)
        Me.FilterPanel.Controls.Add(Me.fwiProveedor)
        Me.FilterPanel.Controls.Add(Me.lblfwiFamilia)
        Me.FilterPanel.Controls.Add(Me.lblcfwiFamilia)
        Me.FilterPanel.Controls.Add(Me.fwiFamilia)
        Me.FilterPanel.Controls.Add(Me.lblfwiArticulo)
        Me.FilterPanel.Controls.Add(Me.lblcfwiArticulo)
        Me.FilterPanel.Controls.Add(Me.fwiArticulo)
        Me.FilterPanel.Controls.Add(Me.fwiCantidad)
        Me.FilterPanel.Controls.Add(Me.fwiImporte)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 229)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(696, 128)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(696, 229)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDArticul" & _
            "o""><Caption>Articulo</Caption><DataMember>IDArticulo</DataMember><Key>IDArticulo<" & _
            "/Key><Position>0</Position><TextAlignment>Near</TextAlignment><Width>60</Width><" & _
            "/Column0><Column1 ID=""DescArticulo""><Caption>DescArticulo</Caption><DataMember>" & _
            "DescArticulo</DataMember><Key>DescArticulo</Key><Position>1</Position><TextAlign" & _
            "ment>Near</TextAlignment><Visible>False</Visible><Width>333</Width></Column1><Co" & _
            "lumn2 ID=""MFechaFactura""><Caption>FechaFactura</Caption><DataMember>MFechaFactu" & _
            "ra</DataMember><Key>MFechaFactura</Key><Position>2</Position><TextAlignment>Near" & _
            "</TextAlignment><Visible>False</Visible></Column2><Column3 ID=""MIDTipo""><Captio" & _
            "n>IDTipo</Caption><DataMember>MIDTipo</DataMember><Key>MIDTipo</Key><Position>3<" & _
            "/Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column3><" & _
            "Column4 ID=""MIDFamilia""><Caption>IDFamilia</Caption><DataMember>MIDFamilia</Dat" & _
            "aMember><Key>MIDFamilia</Key><Position>4</Position><TextAlignment>Near</TextAlig" & _
            "nment><Visible>False</Visible></Column4><Column5 ID=""MIdArticulo2""><Caption>Art" & _
            "iculo</Caption><DataMember>MIdArticulo2</DataMember><Key>MIdArticulo2</Key><Posi" & _
            "tion>5</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></Co" & _
            "lumn5><Column6 ID=""MIDProveedor""><Caption>IDProveedor</Caption><DataMember>MIDP" & _
            "roveedor</DataMember><Key>MIDProveedor</Key><Position>6</Position><TextAlignment" & _
            ">Near</TextAlignment><Visible>False</Visible></Column6><Column7 ID=""SEnero""><Ca" & _
            "ption>Ene</Caption><DataMember>SEnero</DataMember><Key>SEnero</Key><Position>7</" & _
            "Position><TextAlignment>Far</TextAlignment><Width>60</Width></Column7><Column8 I" & _
            "D=""SFebrero""><Caption>Feb</Caption><DataMember>SFebrero</DataMember><Key>SFebre" & _
            "ro</Key><Position>8</Position><TextAlignment>Far</TextAlignment><Width>60</Width" & _
            "></Column8><Column9 ID=""SMarzo""><Caption>Mar</Caption><DataMember>SMarzo</DataM" & _
            "ember><Key>SMarzo</Key><Position>9</Position><TextAlignment>Far</TextAlignment><" & _
            "Width>60</Width></Column9><Column10 ID=""SAbril""><Caption>Abr</Caption><DataMemb" & _
            "er>SAbril</DataMember><Key>SAbril</Key><Position>10</Position><TextAlignment>Far<" & _
            "/TextAlignment><Width>60</Width></Column10><Column11 ID=""SMayo""><Caption>May</C" & _
            "aption><DataMember>SMayo</DataMember><Key>SMayo</Key><Position>11</Position><Text" & _
            "Alignment>Far</TextAlignment><Width>60</Width></Column11><Column12 ID=""SJunio""><" & _
            "Caption>Jun</Caption><DataMember>SJunio</DataMember><Key>SJunio</Key><Position>12" & _
            "</Position><TextAlignment>Far</TextAlignment><Width>60</Width></Column12><Column" & _
            "13 ID=""SJulio""><Caption>Jul</Caption><DataMember>SJulio</DataMember><Key>SJulio<" & _
            "/Key><Position>13</Position><TextAlignment>Far</TextAlignment><Width>60</Width><" & _
            "/Column13><Column14 ID=""SAgosto""><Caption>Ago</Caption><DataMember>SAgosto</Dat" & _
            "aMember><Key>SAgosto</Key><Position>14</Position><TextAlignment>Far</TextAlignmen" & _
            "t><Width>60</Width></Column14><Column15 ID=""SSeptiembre""><Caption>Sep</Caption>" & _
            "<DataMember>SSeptiembre</DataMember><Key>SSeptiembre</Key><Position>15</Position>" & _
            "<TextAlignment>Far</TextAlignment><Width>60</Width></Column15><Column16 ID=""SOct" & _
            "ubre""><Caption>Oct</Caption><DataMember>SOctubre</DataMember><Key>SOctubre</Key" & _
            "><Position>16</Position><TextAlignment>Far</TextAlignment><Width>60</Width></Col" & _
            "umn16><Column17 ID=""SNoviembre""><Caption>Nov</Caption><DataMember>SNoviembre</D" & _
            "ataMember><Key>SNoviembre</Key><Position>17</Position><TextAlignment>Far</TextAli" & _
            "gnment><Width>60</Width></Column17><Column18 ID=""SDiciembre""><Caption>Dic</Capti" & _
            "on><DataMember>SDiciembre</DataMember><Key>SDiciembre</Key><Position>18</Position" & _
            "><TextAlignment>Far</TextAlignment><Width>60</Width></Column18><Column19 ID=""STo" & _
            "tal""><Caption>Total</Caption><DataMember>STotal</DataMember><Key>STotal</Key><Po" & _
            "sition>19</Position><TextAlignment>Far</TextAlignment><Width>67</Width></Column19" & _
            "><Column20 ID=""SImporteA""><DataMember>SImporteA</DataMember><Key>SImporteA</Key" & _
            "><Position>20</Position><TextAlignment>Near</TextAlignment><Visible>False</Visibl" & _
            "e></Column20><Column21 ID=""SImporteB""><DataMember>SImporteB</DataMember><Key>SIm" & _
            "porteB</Key><Position>21</Position><TextAlignment>Near</TextAlignment><Visible>Fa" & _
            "lse</Visible></Column21></Columns><GroupCondition ID="""" /></RootTable></GridEXL" & _
            "ayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "FacturaVentaLinea"
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(696, 229)
        Me.Grid.ViewName = "VFrmEstadisticaArtFactCompraA"
        '
        'MainPanel
        '
        Me.MainPanel.Location = New System.Drawing.Point(0, 152)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(696, 357)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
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
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'fwiMonedaB
        '
        Me.fwiMonedaB.Location = New System.Drawing.Point(472, 64)
        Me.fwiMonedaB.Name = "fwiMonedaB"
        Me.fwiMonedaB.Size = New System.Drawing.Size(84, 19)
        Me.fwiMonedaB.TabIndex = 5
        Me.fwiMonedaB.Text = "Moneda B"
        '
        'fwiMonedaA
        '
        Me.fwiMonedaA.Location = New System.Drawing.Point(472, 40)
        Me.fwiMonedaA.Name = "fwiMonedaA"
        Me.fwiMonedaA.Size = New System.Drawing.Size(84, 19)
        Me.fwiMonedaA.TabIndex = 4
        Me.fwiMonedaA.Text = "Moneda A"
        '
        'fwiTipo
        '
        Me.fwiTipo.EntityName = "TipoArticulo"
        Me.fwiTipo.Location = New System.Drawing.Point(88, 40)
        Me.fwiTipo.Name = "fwiTipo"
        Me.fwiTipo.PrimaryDataFields = "IDTipo"
        Me.fwiTipo.SecondaryDataFields = "IDTipo"
        Me.fwiTipo.Size = New System.Drawing.Size(74, 21)
        Me.fwiTipo.TabIndex = 0
        Me.fwiTipo.ViewName = "tbMaestroTipoArticulo"
        '
        'lblfwiTipo
        '
        Me.lblfwiTipo.Location = New System.Drawing.Point(16, 40)
        Me.lblfwiTipo.Name = "lblfwiTipo"
        Me.lblfwiTipo.Size = New System.Drawing.Size(28, 17)
        Me.lblfwiTipo.TabIndex = 6
        Me.lblfwiTipo.Text = "Tipo"
        '
        'lblcfwiTipo
        '
        Me.TryDataBinding(Me.lblcfwiTipo, New System.Windows.Forms.Binding("Text", Me.fwiTipo, "DescTipo"))
        Me.lblcfwiTipo.Location = New System.Drawing.Point(160, 40)
        Me.lblcfwiTipo.Name = "lblcfwiTipo"
        Me.lblcfwiTipo.Size = New System.Drawing.Size(257, 19)
        Me.lblcfwiTipo.TabIndex = 7
        '
        'fwiProveedor
        '
        Me.fwiProveedor.EntityName = "Proveedor"
        Me.fwiProveedor.Location = New System.Drawing.Point(88, 96)
        Me.fwiProveedor.Name = "fwiProveedor"
        Me.fwiProveedor.PrimaryDataFields = "IDProveedor"
        Me.fwiProveedor.SecondaryDataFields = "IDProveedor"
        Me.fwiProveedor.Size = New System.Drawing.Size(74, 21)
        Me.fwiProveedor.TabIndex = 3
        Me.fwiProveedor.ViewName = "tbMaestroProveedor"
        '
        'lblfwiProveedor
        '
        Me.lblfwiProveedor.Location = New System.Drawing.Point(16, 96)
        Me.lblfwiProveedor.Name = "lblfwiProveedor"
        Me.lblfwiProveedor.Size = New System.Drawing.Size(62, 17)
        Me.lblfwiProveedor.TabIndex = 8
        Me.lblfwiProveedor.Text = "Proveedor"
        '
        'lblcfwiProveedor
        '
        Me.TryDataBinding(Me.lblcfwiProveedor, New System.Windows.Forms.Binding("Text", Me.fwiProveedor, "DescProveedor"))
        Me.lblcfwiProveedor.Location = New System.Drawing.Point(160, 96)
        Me.lblcfwiProveedor.Name = "lblcfwiProveedor"
        Me.lblcfwiProveedor.Size = New System.Drawing.Size(257, 19)
        Me.lblcfwiProveedor.TabIndex = 9
        '
        'fwiFamilia
        '
        Me.fwiFamilia.EntityName = "Familia"
        Me.fwiFamilia.Location = New System.Drawing.Point(88, 56)
        Me.fwiFamilia.Name = "fwiFamilia"
        Me.fwiFamilia.PrimaryDataFields = "IDFamilia"
        Me.fwiFamilia.SecondaryDataFields = "IDFamilia"
        Me.fwiFamilia.Size = New System.Drawing.Size(74, 21)
        Me.fwiFamilia.TabIndex = 1
        Me.fwiFamilia.ViewName = "tbMaestroFamilia"
        '
        'lblfwiFamilia
        '
        Me.lblfwiFamilia.Location = New System.Drawing.Point(16, 56)
        Me.lblfwiFamilia.Name = "lblfwiFamilia"
        Me.lblfwiFamilia.Size = New System.Drawing.Size(45, 17)
        Me.lblfwiFamilia.TabIndex = 10
        Me.lblfwiFamilia.Text = "Familia"
        '
        'lblcfwiFamilia
        '
        Me.TryDataBinding(Me.lblcfwiFamilia, New System.Windows.Forms.Binding("Text", Me.fwiFamilia, "DescFamilia"))
        Me.lblcfwiFamilia.Location = New System.Drawing.Point(160, 56)
        Me.lblcfwiFamilia.Name = "lblcfwiFamilia"
        Me.lblcfwiFamilia.Size = New System.Drawing.Size(257, 19)
        Me.lblcfwiFamilia.TabIndex = 11
        '
        'fwiArticulo
        '
        Me.fwiArticulo.EntityName = "Articulo"
        Me.fwiArticulo.Location = New System.Drawing.Point(88, 80)
        Me.fwiArticulo.Name = "fwiArticulo"
        Me.fwiArticulo.PrimaryDataFields = "IDArticulo"
        Me.fwiArticulo.SecondaryDataFields = "IDArticulo"
        Me.fwiArticulo.Size = New System.Drawing.Size(74, 21)
        Me.fwiArticulo.TabIndex = 2
        Me.fwiArticulo.ViewName = "tbMaestroArticulo"
        '
        'lblfwiArticulo
        '
        Me.lblfwiArticulo.Location = New System.Drawing.Point(16, 80)
        Me.lblfwiArticulo.Name = "lblfwiArticulo"
        Me.lblfwiArticulo.Size = New System.Drawing.Size(47, 17)
        Me.lblfwiArticulo.TabIndex = 12
        Me.lblfwiArticulo.Text = "Artículo"
        '
        'lblcfwiArticulo
        '
        Me.TryDataBinding(Me.lblcfwiArticulo, New System.Windows.Forms.Binding("Text", Me.fwiArticulo, "DescArticulo"))
        Me.lblcfwiArticulo.Location = New System.Drawing.Point(160, 80)
        Me.lblcfwiArticulo.Name = "lblcfwiArticulo"
        Me.lblcfwiArticulo.Size = New System.Drawing.Size(257, 19)
        Me.lblcfwiArticulo.TabIndex = 13
        '
        'fwiCantidad
        '
        Me.fwiCantidad.Location = New System.Drawing.Point(568, 96)
        Me.fwiCantidad.Name = "fwiCantidad"
        Me.fwiCantidad.Size = New System.Drawing.Size(84, 19)
        Me.fwiCantidad.TabIndex = 39
        Me.fwiCantidad.Text = "Cantidad"
        '
        'fwiImporte
        '
        Me.fwiImporte.Location = New System.Drawing.Point(472, 96)
        Me.fwiImporte.Name = "fwiImporte"
        Me.fwiImporte.Size = New System.Drawing.Size(84, 19)
        Me.fwiImporte.TabIndex = 40
        Me.fwiImporte.Text = "Importe"
        '
        'lblMonedaB
        '
        Me.lblMonedaB.Location = New System.Drawing.Point(576, 64)
        Me.lblMonedaB.Name = "lblMonedaB"
        Me.lblMonedaB.Size = New System.Drawing.Size(94, 17)
        Me.lblMonedaB.TabIndex = 41
        Me.lblMonedaB.Text = "Mon B"
        '
        'lblMonedaA
        '
        Me.lblMonedaA.Location = New System.Drawing.Point(576, 40)
        Me.lblMonedaA.Name = "lblMonedaA"
        Me.lblMonedaA.Size = New System.Drawing.Size(94, 17)
        Me.lblMonedaA.TabIndex = 42
        Me.lblMonedaA.Text = "Mon A"
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.Label6)
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.Controls.Add(Me.Label9)
        Me.Frame1.Controls.Add(Me.Label10)
        Me.Frame1.Controls.Add(Me.Label11)
        Me.Frame1.Controls.Add(Me.Label12)
        Me.Frame1.Controls.Add(Me.Label13)
        Me.Frame1.Controls.Add(Me.Line1)
        Me.Frame1.Controls.Add(Me.lblAbrMoneda)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.Label8)
        Me.Frame1.Controls.Add(Me.fwiEnero)
        Me.Frame1.Controls.Add(Me.fwiFebrero)
        Me.Frame1.Controls.Add(Me.fwiMarzo)
        Me.Frame1.Controls.Add(Me.fwiAbril)
        Me.Frame1.Controls.Add(Me.fwiMayo)
        Me.Frame1.Controls.Add(Me.fwiJunio)
        Me.Frame1.Controls.Add(Me.fwiJulio)
        Me.Frame1.Controls.Add(Me.fwiAgosto)
        Me.Frame1.Controls.Add(Me.fwiSeptiembre)
        Me.Frame1.Controls.Add(Me.fwiOctubre)
        Me.Frame1.Controls.Add(Me.fwiNoviembre)
        Me.Frame1.Controls.Add(Me.fwiDiciembre)
        Me.Frame1.Controls.Add(Me.fwiTotal)
        Me.Frame1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame1.Location = New System.Drawing.Point(0, 52)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(696, 100)
        Me.Frame1.TabIndex = 2
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Frame1"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 14)
        Me.Label2.TabIndex = 70
        Me.Label2.Text = "Enero"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 14)
        Me.Label3.TabIndex = 71
        Me.Label3.Text = "Febrero"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 14)
        Me.Label4.TabIndex = 72
        Me.Label4.Text = "Marzo"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(124, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 14)
        Me.Label5.TabIndex = 73
        Me.Label5.Text = "Abril"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(124, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 14)
        Me.Label6.TabIndex = 74
        Me.Label6.Text = "Mayo"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(124, 64)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(24, 14)
        Me.Label7.TabIndex = 75
        Me.Label7.Text = "Junio"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(236, 40)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 14)
        Me.Label9.TabIndex = 76
        Me.Label9.Text = "Agosto"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(236, 64)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 14)
        Me.Label10.TabIndex = 77
        Me.Label10.Text = "Septiembre"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(348, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(24, 14)
        Me.Label11.TabIndex = 78
        Me.Label11.Text = "Octubre"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(348, 40)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(24, 14)
        Me.Label12.TabIndex = 79
        Me.Label12.Text = "Noviembre"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(348, 64)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(24, 14)
        Me.Label13.TabIndex = 80
        Me.Label13.Text = "Diciembre"
        '
        'Line1
        '
        Me.Line1.Location = New System.Drawing.Point(500, 80)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(184, 2)
        Me.Line1.TabIndex = 81
        '
        'lblAbrMoneda
        '
        Me.lblAbrMoneda.Location = New System.Drawing.Point(628, 56)
        Me.lblAbrMoneda.Name = "lblAbrMoneda"
        Me.lblAbrMoneda.Size = New System.Drawing.Size(34, 21)
        Me.lblAbrMoneda.TabIndex = 82
        Me.lblAbrMoneda.Text = "AbrM"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(492, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(27, 17)
        Me.Label1.TabIndex = 68
        Me.Label1.Text = "Año:"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(236, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 14)
        Me.Label8.TabIndex = 69
        Me.Label8.Text = "Julio"
        '
        'fwiEnero
        '
        Me.fwiEnero.Enabled = False
        Me.fwiEnero.Location = New System.Drawing.Point(44, 20)
        Me.fwiEnero.Name = "fwiEnero"
        Me.fwiEnero.Size = New System.Drawing.Size(78, 21)
        Me.fwiEnero.TabIndex = 55
        '
        'fwiFebrero
        '
        Me.fwiFebrero.Enabled = False
        Me.fwiFebrero.Location = New System.Drawing.Point(44, 41)
        Me.fwiFebrero.Name = "fwiFebrero"
        Me.fwiFebrero.Size = New System.Drawing.Size(78, 21)
        Me.fwiFebrero.TabIndex = 56
        '
        'fwiMarzo
        '
        Me.fwiMarzo.Enabled = False
        Me.fwiMarzo.Location = New System.Drawing.Point(44, 61)
        Me.fwiMarzo.Name = "fwiMarzo"
        Me.fwiMarzo.Size = New System.Drawing.Size(78, 21)
        Me.fwiMarzo.TabIndex = 57
        '
        'fwiAbril
        '
        Me.fwiAbril.Enabled = False
        Me.fwiAbril.Location = New System.Drawing.Point(156, 19)
        Me.fwiAbril.Name = "fwiAbril"
        Me.fwiAbril.Size = New System.Drawing.Size(78, 21)
        Me.fwiAbril.TabIndex = 58
        '
        'fwiMayo
        '
        Me.fwiMayo.Enabled = False
        Me.fwiMayo.Location = New System.Drawing.Point(156, 41)
        Me.fwiMayo.Name = "fwiMayo"
        Me.fwiMayo.Size = New System.Drawing.Size(78, 21)
        Me.fwiMayo.TabIndex = 59
        '
        'fwiJunio
        '
        Me.fwiJunio.Enabled = False
        Me.fwiJunio.Location = New System.Drawing.Point(156, 61)
        Me.fwiJunio.Name = "fwiJunio"
        Me.fwiJunio.Size = New System.Drawing.Size(78, 21)
        Me.fwiJunio.TabIndex = 60
        '
        'fwiJulio
        '
        Me.fwiJulio.Enabled = False
        Me.fwiJulio.Location = New System.Drawing.Point(268, 20)
        Me.fwiJulio.Name = "fwiJulio"
        Me.fwiJulio.Size = New System.Drawing.Size(78, 21)
        Me.fwiJulio.TabIndex = 61
        '
        'fwiAgosto
        '
        Me.fwiAgosto.Enabled = False
        Me.fwiAgosto.Location = New System.Drawing.Point(268, 40)
        Me.fwiAgosto.Name = "fwiAgosto"
        Me.fwiAgosto.Size = New System.Drawing.Size(78, 21)
        Me.fwiAgosto.TabIndex = 62
        '
        'fwiSeptiembre
        '
        Me.fwiSeptiembre.Enabled = False
        Me.fwiSeptiembre.Location = New System.Drawing.Point(268, 61)
        Me.fwiSeptiembre.Name = "fwiSeptiembre"
        Me.fwiSeptiembre.Size = New System.Drawing.Size(78, 21)
        Me.fwiSeptiembre.TabIndex = 63
        '
        'fwiOctubre
        '
        Me.fwiOctubre.Enabled = False
        Me.fwiOctubre.Location = New System.Drawing.Point(380, 19)
        Me.fwiOctubre.Name = "fwiOctubre"
        Me.fwiOctubre.Size = New System.Drawing.Size(78, 21)
        Me.fwiOctubre.TabIndex = 64
        '
        'fwiNoviembre
        '
        Me.fwiNoviembre.Enabled = False
        Me.fwiNoviembre.Location = New System.Drawing.Point(380, 41)
        Me.fwiNoviembre.Name = "fwiNoviembre"
        Me.fwiNoviembre.Size = New System.Drawing.Size(78, 21)
        Me.fwiNoviembre.TabIndex = 65
        '
        'fwiDiciembre
        '
        Me.fwiDiciembre.Enabled = False
        Me.fwiDiciembre.Location = New System.Drawing.Point(380, 61)
        Me.fwiDiciembre.Name = "fwiDiciembre"
        Me.fwiDiciembre.Size = New System.Drawing.Size(78, 21)
        Me.fwiDiciembre.TabIndex = 66
        '
        'fwiTotal
        '
        Me.fwiTotal.Enabled = False
        Me.fwiTotal.Location = New System.Drawing.Point(500, 47)
        Me.fwiTotal.Name = "fwiTotal"
        Me.fwiTotal.Size = New System.Drawing.Size(115, 21)
        Me.fwiTotal.TabIndex = 67
        '
        'EstArtFC
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.Controls.Add(Me.Frame1)
        Me.EntityName = "FacturaVentaLinea"
        Me.Name = "EstArtFC"
        Me.ViewName = "VFrmEstadisticaArtFactCompraA"
        Me.Controls.SetChildIndex(Me.Frame1, 0)
        Me.MainPanel.Parent.Controls.SetChildIndex(Me.MainPanel, 0)
        Me.FilterPanel.ResumeLayout(False)
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
