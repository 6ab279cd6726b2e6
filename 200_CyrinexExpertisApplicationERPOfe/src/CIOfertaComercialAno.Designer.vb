Option Compare Text

Partial Class CIOfertaComercialAno
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto


    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer


    Public WithEvents FwiIDEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblFwiIDEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcFwiIDEmpresa As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents lblAño As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FwiIdCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblFwiIdCliente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcFwiIdCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents FwIOfertaDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblFwIOfertaDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcFwIOfertaDesde As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents FwiOfertaHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblFwiOfertaHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcFwiOfertaHasta As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents FwiTotalLineas As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblFwiTotalLineas As Cyrinex.Expertis.Engine.UI.Label


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.FwiIDEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIDEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcFwiIDEmpresa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblAño = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIdCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIdCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcFwiIdCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FwIOfertaDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwIOfertaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcFwIOfertaDesde = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FwiOfertaHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiOfertaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcFwiOfertaHasta = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FwiTotalLineas = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblFwiTotalLineas = New Cyrinex.Expertis.Engine.UI.Label
        CType(Me.FilterPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FilterPanel.SuspendLayout()
        Me.MainPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Grid.SuspendLayout()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblFwiIDEmpresa)
        Me.FilterPanel.Controls.Add(Me.lblcFwiIDEmpresa)
        Me.FilterPanel.Controls.Add(Me.FwiIDEmpresa)
        Me.FilterPanel.Controls.Add(Me.lblFwiIdCliente)
        Me.FilterPanel.Controls.Add(Me.lblcFwiIdCliente)
        Me.FilterPanel.Controls.Add(Me.FwiIdCliente)
        Me.FilterPanel.Controls.Add(Me.lblFwIOfertaDesde)
        Me.FilterPanel.Controls.Add(Me.lblcFwIOfertaDesde)
        Me.FilterPanel.Controls.Add(Me.FwIOfertaDesde)
        Me.FilterPanel.Controls.Add(Me.lblFwiOfertaHasta)
        Me.FilterPanel.Controls.Add(Me.lblcFwiOfertaHasta)
        Me.FilterPanel.Controls.Add(Me.FwiOfertaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFwiTotalLineas)
        Me.FilterPanel.Controls.Add(Me.FwiTotalLineas)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 361)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(696, 96)
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(696, 457)
        '
        'Grid
        '
        Me.Grid.Controls.Add(Me.lblAño)
        Me.Grid.Name = "Grid"
        Grid_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""DescCliente""><Caption>Cliente</Caption><Bound>True</Bound><DataMember>DescCliente</DataMember><Key>DescCliente</Key><Position>0</Position><Width>133</Width><TextAlignment>Near</TextAlignment></Column0><Column1 ID=""IDCliente""><Caption>IDCliente</Caption><Bound>True</Bound><DataMember>IDCliente</DataMember><Key>IDCliente</Key><Position>1</Position><Visible>False</Visible><Width>100</Width><TextAlignment>Near</TextAlignment></Column1><Column2 ID=""DescEmpresa""><Caption>Empresa</Caption><Bound>True</Bound><DataMember>DescEmpresa</DataMember><Key>DescEmpresa</Key><Position>2</Position><Width>133</Width><TextAlignment>Near</TextAlignment></Column2><Column3 ID=""IDEmpresa""><Caption>Empresa</Caption><Bound>True</Bound><DataMember>IDEmpresa</DataMember><Key>IDEmpresa</Key><Position>3</Position><Visible>False</Visible><Width>67</Width><TextAlignment>Near</TextAlignment></Column3><Column4 ID=""NumOferta""><Caption>Num. Oferta</Caption><Bound>True</Bound><DataMember>NumOferta</DataMember><Key>NumOferta</Key><Position>4</Position><Width>53</Width><TextAlignment>Near</TextAlignment></Column4><Column5 ID=""Año""><Caption>Año</Caption><Bound>True</Bound><DataMember>Año</DataMember><Key>Año</Key><Position>5</Position><Visible>False</Visible><Width>100</Width><TextAlignment>Far</TextAlignment></Column5><Column6 ID=""1""><Caption>Enero</Caption><Bound>True</Bound><DataMember>1</DataMember><Key>1</Key><Position>7</Position><Width>67</Width><TextAlignment>Far</TextAlignment></Column6><Column7 ID=""2""><Caption>Febrero</Caption><Bound>True</Bound><DataMember>2</DataMember><Key>2</Key><Position>8</Position><Width>67</Width><TextAlignment>Far</TextAlignment></Column7><Column8 ID=""3""><Caption>Marzo</Caption><Bound>True</Bound><DataMember>3</DataMember><Key>3</Key><Position>9</Position><Width>67</Width><TextAlignment>Far</TextAlignment></Column8><Column9 ID=""4""><Caption>Abril</Caption><Bound>True</Bound><DataMember>4</DataMember><Key>4</Key><Position>10</Position><Width>67</Width><TextAlignment>Far</TextAlignment></Column9><Column10 ID=""5""><Caption>Mayo</Caption><Bound>True</Bound><DataMember>5</DataMember><Key>5</Key><Position>11</Position><Width>67</Width><TextAlignment>Far</TextAlignment></Column10><Column11 ID=""6""><Caption>Junio</Caption><Bound>True</Bound><DataMember>6</DataMember><Key>6</Key><Position>12</Position><Width>67</Width><TextAlignment>Far</TextAlignment></Column11><Column12 ID=""7""><Caption>Julio</Caption><Bound>True</Bound><DataMember>7</DataMember><Key>7</Key><Position>13</Position><Width>67</Width><TextAlignment>Far</TextAlignment></Column12><Column13 ID=""8""><Caption>Agosto</Caption><Bound>True</Bound><DataMember>8</DataMember><Key>8</Key><Position>14</Position><Width>67</Width><TextAlignment>Far</TextAlignment></Column13><Column14 ID=""9""><Caption>Septiembre</Caption><Bound>True</Bound><DataMember>9</DataMember><Key>9</Key><Position>15</Position><Width>67</Width><TextAlignment>Far</TextAlignment></Column14><Column15 ID=""10""><Caption>Octubre</Caption><Bound>True</Bound><DataMember>10</DataMember><Key>10</Key><Position>16</Position><Width>67</Width><TextAlignment>Far</TextAlignment></Column15><Column16 ID=""11""><Caption>Noviembre</Caption><Bound>True</Bound><DataMember>11</DataMember><Key>11</Key><Position>17</Position><Width>67</Width><TextAlignment>Far</TextAlignment></Column16><Column17 ID=""12""><Caption>Diciembre</Caption><Bound>True</Bound><DataMember>12</DataMember><Key>12</Key><Position>18</Position><Width>67</Width><TextAlignment>Far</TextAlignment></Column17><Column18 ID=""Saldo""><Caption>Total</Caption><Bound>True</Bound><DataMember>Saldo</DataMember><Key>Saldo</Key><Position>6</Position><Width>80</Width><TextAlignment>Far</TextAlignment></Column18></Columns></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.Size = New System.Drawing.Size(696, 457)
        '
        'Menubar
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.Menubar.Location = New System.Drawing.Point(0, 26)
        Me.Menubar.Name = "Menubar"
        Me.Menubar.Size = New System.Drawing.Size(87, 26)
        '
        'Toolbar
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(106, 26)
        '
        'FwiIDEmpresa
        '
        Me.FwiIDEmpresa.EntityName = "Empresa"
        Me.FwiIDEmpresa.Location = New System.Drawing.Point(75, 43)
        Me.FwiIDEmpresa.Name = "FwiIDEmpresa"
        Me.FwiIDEmpresa.PredefinedFilter = Nothing
        Me.FwiIDEmpresa.PrimaryDataFields = "IDEmpresa"
        Me.FwiIDEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.FwiIDEmpresa.Size = New System.Drawing.Size(96, 22)
        Me.FwiIDEmpresa.TabIndex = 7
        Me.FwiIDEmpresa.ViewName = "tbMaestroEmpresa"
        '
        'lblFwiIDEmpresa
        '
        Me.lblFwiIDEmpresa.Location = New System.Drawing.Point(8, 43)
        Me.lblFwiIDEmpresa.Name = "lblFwiIDEmpresa"
        Me.lblFwiIDEmpresa.Size = New System.Drawing.Size(67, 21)
        Me.lblFwiIDEmpresa.TabIndex = 0
        Me.lblFwiIDEmpresa.Text = "Empresa"
        '
        'lblcFwiIDEmpresa
        '
        Me.lblcFwiIDEmpresa.Location = New System.Drawing.Point(171, 43)
        Me.lblcFwiIDEmpresa.Name = "lblcFwiIDEmpresa"
        Me.lblcFwiIDEmpresa.Size = New System.Drawing.Size(100, 21)
        Me.lblcFwiIDEmpresa.TabIndex = 1
        '
        'lblAño
        '
        Me.lblAño.Location = New System.Drawing.Point(435, 20)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Size = New System.Drawing.Size(27, 16)
        Me.lblAño.TabIndex = 2
        Me.lblAño.Tag = "IdRec=4639;"
        Me.lblAño.Text = "Año"
        '
        'FwiIdCliente
        '
        Me.FwiIdCliente.EntityName = "Cliente"
        Me.FwiIdCliente.Location = New System.Drawing.Point(75, 19)
        Me.FwiIdCliente.Name = "FwiIdCliente"
        Me.FwiIdCliente.PredefinedFilter = Nothing
        Me.FwiIdCliente.PrimaryDataFields = "IDCliente"
        Me.FwiIdCliente.SecondaryDataFields = "IDCliente"
        Me.FwiIdCliente.Size = New System.Drawing.Size(97, 22)
        Me.FwiIdCliente.TabIndex = 4
        Me.FwiIdCliente.ViewName = "tbMaestroCliente"
        '
        'lblFwiIdCliente
        '
        Me.lblFwiIdCliente.Location = New System.Drawing.Point(8, 19)
        Me.lblFwiIdCliente.Name = "lblFwiIdCliente"
        Me.lblFwiIdCliente.Size = New System.Drawing.Size(67, 21)
        Me.lblFwiIdCliente.TabIndex = 8
        Me.lblFwiIdCliente.Tag = "IdRec=4365;"
        Me.lblFwiIdCliente.Text = "Cliente"
        '
        'lblcFwiIdCliente
        '
        Me.lblcFwiIdCliente.Location = New System.Drawing.Point(172, 19)
        Me.lblcFwiIdCliente.Name = "lblcFwiIdCliente"
        Me.lblcFwiIdCliente.Size = New System.Drawing.Size(100, 21)
        Me.lblcFwiIdCliente.TabIndex = 9
        '
        'FwIOfertaDesde
        '
        Me.FwIOfertaDesde.EntityName = "OfertaComercialCabecera"
        Me.FwIOfertaDesde.Location = New System.Drawing.Point(302, 19)
        Me.FwIOfertaDesde.Name = "FwIOfertaDesde"
        Me.FwIOfertaDesde.PredefinedFilter = Nothing
        Me.FwIOfertaDesde.PrimaryDataFields = "NumOferta"
        Me.FwIOfertaDesde.SecondaryDataFields = "NumOferta"
        Me.FwIOfertaDesde.Size = New System.Drawing.Size(75, 22)
        Me.FwIOfertaDesde.TabIndex = 3
        Me.FwIOfertaDesde.ViewName = "tbOfertaComercialCabecera"
        '
        'lblFwIOfertaDesde
        '
        Me.lblFwIOfertaDesde.Location = New System.Drawing.Point(228, 19)
        Me.lblFwIOfertaDesde.Name = "lblFwIOfertaDesde"
        Me.lblFwIOfertaDesde.Size = New System.Drawing.Size(73, 21)
        Me.lblFwIOfertaDesde.TabIndex = 10
        Me.lblFwIOfertaDesde.Text = "Oferta Desde"
        '
        'lblcFwIOfertaDesde
        '
        Me.lblcFwIOfertaDesde.Location = New System.Drawing.Point(377, 19)
        Me.lblcFwIOfertaDesde.Name = "lblcFwIOfertaDesde"
        Me.lblcFwIOfertaDesde.Size = New System.Drawing.Size(100, 21)
        Me.lblcFwIOfertaDesde.TabIndex = 11
        '
        'FwiOfertaHasta
        '
        Me.FwiOfertaHasta.EntityName = "OfertaComercialCabecera"
        Me.FwiOfertaHasta.Location = New System.Drawing.Point(302, 43)
        Me.FwiOfertaHasta.Name = "FwiOfertaHasta"
        Me.FwiOfertaHasta.PredefinedFilter = Nothing
        Me.FwiOfertaHasta.PrimaryDataFields = "NumOferta"
        Me.FwiOfertaHasta.SecondaryDataFields = "NumOferta"
        Me.FwiOfertaHasta.Size = New System.Drawing.Size(75, 22)
        Me.FwiOfertaHasta.TabIndex = 2
        Me.FwiOfertaHasta.ViewName = "tbOfertaComercialCabecera"
        '
        'lblFwiOfertaHasta
        '
        Me.lblFwiOfertaHasta.Location = New System.Drawing.Point(228, 43)
        Me.lblFwiOfertaHasta.Name = "lblFwiOfertaHasta"
        Me.lblFwiOfertaHasta.Size = New System.Drawing.Size(73, 21)
        Me.lblFwiOfertaHasta.TabIndex = 12
        Me.lblFwiOfertaHasta.Text = "Oferta Hasta"
        '
        'lblcFwiOfertaHasta
        '
        Me.lblcFwiOfertaHasta.Location = New System.Drawing.Point(377, 43)
        Me.lblcFwiOfertaHasta.Name = "lblcFwiOfertaHasta"
        Me.lblcFwiOfertaHasta.Size = New System.Drawing.Size(100, 21)
        Me.lblcFwiOfertaHasta.TabIndex = 13
        '
        'FwiTotalLineas
        '
        Me.FwiTotalLineas.Enabled = False
        Me.FwiTotalLineas.Location = New System.Drawing.Point(568, 43)
        Me.FwiTotalLineas.Name = "FwiTotalLineas"
        Me.FwiTotalLineas.Size = New System.Drawing.Size(114, 22)
        Me.FwiTotalLineas.TabIndex = 6
        '
        'lblFwiTotalLineas
        '
        Me.lblFwiTotalLineas.Location = New System.Drawing.Point(568, 19)
        Me.lblFwiTotalLineas.Name = "lblFwiTotalLineas"
        Me.lblFwiTotalLineas.Size = New System.Drawing.Size(114, 22)
        Me.lblFwiTotalLineas.TabIndex = 14
        Me.lblFwiTotalLineas.Text = "Imp. Total Ofertas"
        '
        'CIOfertaComercialAno
        '
        Me.EntityName = "OfertaComercialCabecera"
        Me.ViewName = "vCIOfertaComercialPorEjercicio"
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.Name = "CIOfertaComercialAno"
        CType(Me.FilterPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FilterPanel.ResumeLayout(False)
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Grid.ResumeLayout(False)
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
