Imports Cyrinex.Expertis.Engine.UI

Partial Class BdgCIAnalisisVinoDetallada
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    Friend WithEvents lblIDVinoAnalisis As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDVinoAnalisis As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDAnalisis As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDAnalisis As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFechaAnalisis As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaAnalisis As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents clbFechaAnalisishasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaVinoHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents clbFechaVinoDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaVino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advCodigoFoss As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblCodigoFoss As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDEstadoVino As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDEstadoVino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDDeposito As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDDeposito As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDNave As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDNave As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDBarrica As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDMadera As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDSubfamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDSubfamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxTipoDep As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cbxUltimoAna As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents NumericTextBox1 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox2 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label6 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label7 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NumericTextBox4 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label8 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NumericTextBox3 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label9 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label10 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label11 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label12 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label13 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label14 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label15 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label16 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label17 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDBarrica As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDMadera As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIdArticuloHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents num420Mayor As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents num420menor As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents numAMMayor As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents numAMMenor As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents numIPTMayor As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents numIPTMenor As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents numGMayor As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents numGMenor As Cyrinex.Expertis.Engine.UI.NumericTextBox

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.lblIDVinoAnalisis = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDVinoAnalisis = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDAnalisis = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDAnalisis = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFechaAnalisis = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaAnalisis = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.clbFechaAnalisishasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdArticuloHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaVinoHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.clbFechaVinoDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaVino = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.advCodigoFoss = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCodigoFoss = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDEstadoVino = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDEstadoVino = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDDeposito = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDDeposito = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDNave = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDNave = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDBarrica = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDMadera = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxTipoDep = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDSubfamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDSubfamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxUltimoAna = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.NumericTextBox1 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NumericTextBox2 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label6 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label7 = New Cyrinex.Expertis.Engine.UI.Label
        Me.NumericTextBox4 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label8 = New Cyrinex.Expertis.Engine.UI.Label
        Me.NumericTextBox3 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label9 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label10 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label11 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label12 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label13 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label14 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label15 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label16 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label17 = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDBarrica = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDMadera = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.num420Mayor = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.num420menor = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.numAMMayor = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.numAMMenor = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.numIPTMayor = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.numIPTMenor = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.numGMayor = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.numGMenor = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.CIMntoGridPanel.suspendlayout()
        Me.FilterPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(872, 185)
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.numGMenor)
        Me.FilterPanel.Controls.Add(Me.numGMayor)
        Me.FilterPanel.Controls.Add(Me.numIPTMenor)
        Me.FilterPanel.Controls.Add(Me.numIPTMayor)
        Me.FilterPanel.Controls.Add(Me.numAMMenor)
        Me.FilterPanel.Controls.Add(Me.numAMMayor)
        Me.FilterPanel.Controls.Add(Me.num420menor)
        Me.FilterPanel.Controls.Add(Me.num420Mayor)
        Me.FilterPanel.Controls.Add(Me.advIDMadera)
        Me.FilterPanel.Controls.Add(Me.advIDBarrica)
        Me.FilterPanel.Controls.Add(Me.Label16)
        Me.FilterPanel.Controls.Add(Me.Label17)
        Me.FilterPanel.Controls.Add(Me.Label14)
        Me.FilterPanel.Controls.Add(Me.Label15)
        Me.FilterPanel.Controls.Add(Me.Label12)
        Me.FilterPanel.Controls.Add(Me.Label13)
        Me.FilterPanel.Controls.Add(Me.Label11)
        Me.FilterPanel.Controls.Add(Me.Label10)
        Me.FilterPanel.Controls.Add(Me.Label5)
        Me.FilterPanel.Controls.Add(Me.Label4)
        Me.FilterPanel.Controls.Add(Me.lblIDDeposito)
        Me.FilterPanel.Controls.Add(Me.lblIDEstadoVino)
        Me.FilterPanel.Controls.Add(Me.lblCodigoFoss)
        Me.FilterPanel.Controls.Add(Me.Label3)
        Me.FilterPanel.Controls.Add(Me.lblFechaVino)
        Me.FilterPanel.Controls.Add(Me.Label2)
        Me.FilterPanel.Controls.Add(Me.lblIDArticulo)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.lblIDVinoAnalisis)
        Me.FilterPanel.Controls.Add(Me.lblIDAnalisis)
        Me.FilterPanel.Controls.Add(Me.lblFechaAnalisis)
        Me.FilterPanel.Controls.Add(Me.lblIDNave)
        Me.FilterPanel.Controls.Add(Me.lblIDBarrica)
        Me.FilterPanel.Controls.Add(Me.lblIDMadera)
        Me.FilterPanel.Controls.Add(Me.lblIDTipo)
        Me.FilterPanel.Controls.Add(Me.lblIDFamilia)
        Me.FilterPanel.Controls.Add(Me.lblIDSubfamilia)
        Me.FilterPanel.Controls.Add(Me.Label8)
        Me.FilterPanel.Controls.Add(Me.Label9)
        Me.FilterPanel.Controls.Add(Me.NumericTextBox3)
        Me.FilterPanel.Controls.Add(Me.NumericTextBox4)
        Me.FilterPanel.Controls.Add(Me.Label7)
        Me.FilterPanel.Controls.Add(Me.Label6)
        Me.FilterPanel.Controls.Add(Me.NumericTextBox2)
        Me.FilterPanel.Controls.Add(Me.NumericTextBox1)
        Me.FilterPanel.Controls.Add(Me.cbxUltimoAna)
        Me.FilterPanel.Controls.Add(Me.advIDSubfamilia)
        Me.FilterPanel.Controls.Add(Me.advIDFamilia)
        Me.FilterPanel.Controls.Add(Me.advIDTipo)
        Me.FilterPanel.Controls.Add(Me.cbxTipoDep)
        Me.FilterPanel.Controls.Add(Me.advIDNave)
        Me.FilterPanel.Controls.Add(Me.advIDDeposito)
        Me.FilterPanel.Controls.Add(Me.advIDEstadoVino)
        Me.FilterPanel.Controls.Add(Me.advCodigoFoss)
        Me.FilterPanel.Controls.Add(Me.clbFechaVinoHasta)
        Me.FilterPanel.Controls.Add(Me.clbFechaVinoDesde)
        Me.FilterPanel.Controls.Add(Me.advIdArticuloHasta)
        Me.FilterPanel.Controls.Add(Me.advIDArticulo)
        Me.FilterPanel.Controls.Add(Me.clbFechaAnalisishasta)
        Me.FilterPanel.Controls.Add(Me.clbFechaAnalisis)
        Me.FilterPanel.Controls.Add(Me.advIDAnalisis)
        Me.FilterPanel.Controls.Add(Me.advIDVinoAnalisis)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 185)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(872, 176)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDVinoAna" & _
            "lisis""><Caption>IDVinoAnalisis</Caption><DataMember>IDVinoAnalisis</DataMember><K" & _
            "ey>IDVinoAnalisis</Key><Position>0</Position><Visible>False</Visible></Column0><" & _
            "Column1 ID=""NVinoAnalisis""><Caption>Análisis Vino</Caption><DataMember>NVinoAna" & _
            "lisis</DataMember><Key>NVinoAnalisis</Key><Position>1</Position><Width>142</Width" & _
            "></Column1><Column2 ID=""FechaAnalisis""><Caption>Fecha Análisis</Caption><DataMe" & _
            "mber>FechaAnalisis</DataMember><DefaultGroupFormatString>d</DefaultGroupFormatStr" & _
            "ing><EditType>CalendarCombo</EditType><Key>FechaAnalisis</Key><Position>2</Positi" & _
            "on></Column2><Column3 ID=""IDAnalisis""><Caption>Analisis</Caption><DataMember>ID" & _
            "Analisis</DataMember><Key>IDAnalisis</Key><Position>3</Position></Column3><Column" & _
            "4 ID=""IDVino""><Caption>IDVino</Caption><DataMember>IDVino</DataMember><Key>IDVi" & _
            "no</Key><Position>4</Position><Visible>False</Visible></Column4><Column5 ID=""ID" & _
            "Articulo""><Caption>Vino</Caption><DataMember>IDArticulo</DataMember><Key>IDArtic" & _
            "ulo</Key><Position>5</Position></Column5><Column6 ID=""DescArticulo""><Caption>De" & _
            "sc. Vino</Caption><DataMember>DescArticulo</DataMember><Key>DescArticulo</Key><Po" & _
            "sition>6</Position></Column6><Column7 ID=""CodigoFoss""><Caption>Código Foss</Cap" & _
            "tion><DataMember>CodigoFoss</DataMember><Key>CodigoFoss</Key><Position>7</Positio" & _
            "n></Column7><Column8 ID=""EsUltimoAnalisisDepArt""><Caption>Es Último Análisis</Ca" & _
            "ption><DataMember>EsUltimoAnalisisDepArt</DataMember><Key>EsUltimoAnalisisDepArt<" & _
            "/Key><Position>8</Position></Column8><Column9 ID=""ObservacionesAnalisis""><Captio" & _
            "n>Observaciones Análisis</Caption><DataMember>ObservacionesAnalisis</DataMember><" & _
            "Key>ObservacionesAnalisis</Key><Position>9</Position></Column9><Column10 ID=""IDD" & _
            "eposito""><Caption>Depósito</Caption><DataMember>IDDeposito</DataMember><Key>IDDe" & _
            "posito</Key><Position>10</Position></Column10><Column11 ID=""TipoDeposito""><Capti" & _
            "on>Tipo Depósito</Caption><DataMember>TipoDeposito</DataMember><DefaultGroupInter" & _
            "val>Text</DefaultGroupInterval><EditType>MultiColumnCombo</EditType><Key>TipoDepo" & _
            "sito</Key><Position>11</Position><CompareTarget>Text</CompareTarget></Column11><C" & _
            "olumn12 ID=""IDNave""><Caption>Nave</Caption><DataMember>IDNave</DataMember><Key>I" & _
            "DNave</Key><Position>12</Position></Column12><Column13 ID=""FechaVino""><Caption>F" & _
            "echa Vino</Caption><DataMember>FechaVino</DataMember><DefaultGroupFormatString>d<" & _
            "/DefaultGroupFormatString><EditType>CalendarCombo</EditType><Key>FechaVino</Key><" & _
            "Position>13</Position></Column13><Column14 ID=""IDEstadoVino""><Caption>Estado Vi" & _
            "no</Caption><DataMember>IDEstadoVino</DataMember><Key>IDEstadoVino</Key><Position" & _
            ">14</Position></Column14><Column15 ID=""IDTipo""><Caption>Tipo</Caption><DataMembe" & _
            "r>IDTipo</DataMember><Key>IDTipo</Key><Position>15</Position></Column15><Column16" & _
            " ID=""DescTipo""><Caption>Desc. Tipo</Caption><DataMember>DescTipo</DataMember><Ke" & _
            "y>DescTipo</Key><Position>16</Position></Column16><Column17 ID=""IDFamilia""><Capt" & _
            "ion>Familia</Caption><DataMember>IDFamilia</DataMember><Key>IDFamilia</Key><Positi" & _
            "on>17</Position></Column17><Column18 ID=""DescFamilia""><Caption>Desc. Familia</Ca" & _
            "ption><DataMember>DescFamilia</DataMember><Key>DescFamilia</Key><Position>18</Pos" & _
            "ition></Column18><Column19 ID=""IDSubfamilia""><Caption>Subfamilia</Caption><DataM" & _
            "ember>IDSubfamilia</DataMember><Key>IDSubfamilia</Key><Position>19</Position></Col" & _
            "umn19><Column20 ID=""DescSubfamilia""><Caption>Desc. Subfamilia</Caption><DataMemb" & _
            "er>DescSubfamilia</DataMember><Key>DescSubfamilia</Key><Position>20</Position></Co" & _
            "lumn20><Column21 ID=""IDBarrica""><Caption>Barrica</Caption><DataMember>IDBarrica<" & _
            "/DataMember><Key>IDBarrica</Key><Position>21</Position></Column21><Column22 ID=""D" & _
            "escBarrica""><Caption>Desc. Barrica</Caption><DataMember>DescBarrica</DataMember><" & _
            "Key>DescBarrica</Key><Position>22</Position></Column22><Column23 ID=""IDMadera""><" & _
            "Caption>Madera</Caption><DataMember>IDMadera</DataMember><Key>IDMadera</Key><Posit" & _
            "ion>23</Position></Column23><Column24 ID=""420""><Caption>420</Caption><DataMember" & _
            ">420</DataMember><Key>420</Key><Position>24</Position><TextAlignment>Far</TextAli" & _
            "gnment></Column24><Column25 ID=""520""><Caption>520</Caption><DataMember>520</Data" & _
            "Member><Key>520</Key><Position>25</Position><TextAlignment>Far</TextAlignment></C" & _
            "olumn25><Column26 ID=""620""><Caption>620</Caption><DataMember>620</DataMember><Ke" & _
            "y>620</Key><Position>26</Position><TextAlignment>Far</TextAlignment></Column26><C" & _
            "olumn27 ID=""AF""><Caption>AF</Caption><DataMember>AF</DataMember><Key>AF</Key><Po" & _
            "sition>27</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></C" & _
            "olumn27><Column28 ID=""AFE""><Caption>AFE</Caption><DataMember>AFE</DataMember><Ke" & _
            "y>AFE</Key><Position>28</Position><TextAlignment>Far</TextAlignment><Visible>Fals" & _
            "e</Visible></Column28><Column29 ID=""AG""><Caption>AG</Caption><DataMember>AG</Dat" & _
            "aMember><Key>AG</Key><Position>29</Position><TextAlignment>Far</TextAlignment><Vis" & _
            "ible>False</Visible></Column29><Column30 ID=""AL""><Caption>AL</Caption><DataMemb" & _
            "er>AL</DataMember><Key>AL</Key><Position>30</Position><TextAlignment>Far</TextAlig" & _
            "nment></Column30><Column31 ID=""ALM""><Caption>ALM</Caption><DataMember>ALM</DataM" & _
            "ember><Key>ALM</Key><Position>31</Position><TextAlignment>Far</TextAlignment><Visi" & _
            "ble>False</Visible></Column31><Column32 ID=""AM""><Caption>AM</Caption><DataMember" & _
            ">AM</DataMember><Key>AM</Key><Position>32</Position><TextAlignment>Far</TextAlignm" & _
            "ent></Column32><Column33 ID=""AMA""><Caption>AMA</Caption><DataMember>AMA</DataMem" & _
            "ber><Key>AMA</Key><Position>33</Position><TextAlignment>Far</TextAlignment><Visibl" & _
            "e>False</Visible></Column33><Column34 ID=""AMM""><Caption>AMM</Caption><DataMember" & _
            ">AMM</DataMember><Key>AMM</Key><Position>34</Position><TextAlignment>Far</TextAlig" & _
            "nment><Visible>False</Visible></Column34><Column35 ID=""ANT""><Caption>ANT</Caption" & _
            "><DataMember>ANT</DataMember><Key>ANT</Key><Position>35</Position><TextAlignment>" & _
            "Far</TextAlignment></Column35><Column36 ID=""AR""><Caption>AR</Caption><DataMember" & _
            ">AR</DataMember><Key>AR</Key><Position>36</Position><TextAlignment>Far</TextAlignm" & _
            "ent><Visible>False</Visible></Column36><Column37 ID=""AT""><Caption>AT</Caption><D" & _
            "ataMember>AT</DataMember><Key>AT</Key><Position>37</Position><TextAlignment>Far</T" & _
            "extAlignment><Visible>False</Visible></Column37><Column38 ID=""ATH""><Caption>ATH<" & _
            "/Caption><DataMember>ATH</DataMember><Key>ATH</Key><Position>38</Position><TextAl" & _
            "ignment>Far</TextAlignment><Visible>False</Visible></Column38><Column39 ID=""ATL"">" & _
            "<Caption>ATL</Caption><DataMember>ATL</DataMember><Key>ATL</Key><Position>39</Posi" & _
            "tion><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column39><Column" & _
            "40 ID=""ATM""><Caption>ATM</Caption><DataMember>ATM</DataMember><Key>ATM</Key><Pos" & _
            "ition>40</Position><TextAlignment>Far</TextAlignment></Column40><Column41 ID=""ATT" & _
            """><Caption>ATT</Caption><DataMember>ATT</DataMember><Key>ATT</Key><Position>41</" & _
            "Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column41><Co" & _
            "lumn42 ID=""AV""><Caption>AV</Caption><DataMember>AV</DataMember><Key>AV</Key><Pos" & _
            "ition>42</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Col" & _
            "umn42><Column43 ID=""AVM""><Caption>AVM</Caption><DataMember>AVM</DataMember><Key>A" & _
            "VM</Key><Position>43</Position><TextAlignment>Far</TextAlignment><Visible>False</V" & _
            "isible></Column43><Column44 ID=""AZ""><Caption>AZ</Caption><DataMember>AZ</DataMem" & _
            "ber><Key>AZ</Key><Position>44</Position><TextAlignment>Far</TextAlignment></Column" & _
            "44><Column45 ID=""AZA""><Caption>AZA</Caption><DataMember>AZA</DataMember><Key>AZA<" & _
            "/Key><Position>45</Position><TextAlignment>Far</TextAlignment><Visible>False</Visi" & _
            "ble></Column45><Column46 ID=""AZM""><Caption>AZM</Caption><DataMember>AZM</DataMem" & _
            "ber><Key>AZM</Key><Position>46</Position><TextAlignment>Far</TextAlignment><Visibl" & _
            "e>False</Visible></Column46><Column47 ID=""AZU""><Caption>AZU</Caption><DataMember" & _
            ">AZU</DataMember><Key>AZU</Key><Position>47</Position><TextAlignment>Far</TextAlig" & _
            "nment><Visible>False</Visible></Column47><Column48 ID=""B""><Caption>B</Caption><D" & _
            "ataMember>B</DataMember><Key>B</Key><Position>48</Position><TextAlignment>Far</Tex" & _
            "tAlignment><Visible>False</Visible></Column48><Column49 ID=""BIC""><Caption>BIC</Ca" & _
            "ption><DataMember>BIC</DataMember><Key>BIC</Key><Position>49</Position><TextAlignm" & _
            "ent>Far</TextAlignment><Visible>False</Visible></Column49><Column50 ID=""BL""><Cap" & _
            "tion>BL</Caption><DataMember>BL</DataMember><Key>BL</Key><Position>50</Position><T" & _
            "extAlignment>Far</TextAlignment><Visible>False</Visible></Column50><Column51 ID=""" & _
            "CA""><Caption>CA</Caption><DataMember>CA</DataMember><Key>CA</Key><Position>51</Po" & _
            "sition><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column51><Colum" & _
            "n52 ID=""CC""><Caption>CC</Caption><DataMember>CC</DataMember><Key>CC</Key><Positio" & _
            "n>52</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column5" & _
            "2><Column53 ID=""CD""><Caption>CD</Caption><DataMember>CD</DataMember><Key>CD</Key>" & _
            "<Position>53</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible><" & _
            "/Column53><Column54 ID=""CE""><Caption>CE</Caption><DataMember>CE</DataMember><Key>" & _
            "CE</Key><Position>54</Position><TextAlignment>Far</TextAlignment><Visible>False</V" & _
            "isible></Column54><Column55 ID=""CL""><Caption>CL</Caption><DataMember>CL</DataMem" & _
            "ber><Key>CL</Key><Position>55</Position><TextAlignment>Far</TextAlignment><Visible" & _
            ">False</Visible></Column55><Column56 ID=""CO""><Caption>CO</Caption><DataMember>CO" & _
            "</DataMember><Key>CO</Key><Position>56</Position><TextAlignment>Far</TextAlignment" & _
            "><Visible>False</Visible></Column56><Column57 ID=""CT""><Caption>CT</Caption><Data" & _
            "Member>CT</DataMember><Key>CT</Key><Position>57</Position><TextAlignment>Far</Text" & _
            "Alignment><Visible>False</Visible></Column57><Column58 ID=""CU""><Caption>CU</Capti" & _
            "on><DataMember>CU</DataMember><Key>CU</Key><Position>58</Position><TextAlignment>F" & _
            "ar</TextAlignment><Visible>False</Visible></Column58><Column59 ID=""CZ""><Caption>C" & _
            "Z</Caption><DataMember>CZ</DataMember><Key>CZ</Key><Position>59</Position><TextAli" & _
            "gnment>Far</TextAlignment><Visible>False</Visible></Column59><Column60 ID=""DE""><C" & _
            "aption>DE</Caption><DataMember>DE</DataMember><Key>DE</Key><Position>60</Position>" & _
            "<TextAlignment>Far</TextAlignment></Column60><Column61 ID=""DEM""><Caption>DEM</Ca" & _
            "ption><DataMember>DEM</DataMember><Key>DEM</Key><Position>61</Position><TextAlignm" & _
            "ent>Far</TextAlignment><Visible>False</Visible></Column61><Column62 ID=""EF""><Cap" & _
            "tion>EF</Caption><DataMember>EF</DataMember><Key>EF</Key><Position>62</Position><T" & _
            "extAlignment>Far</TextAlignment><Visible>False</Visible></Column62><Column63 ID=""" & _
            "EG""><Caption>EG</Caption><DataMember>EG</DataMember><Key>EG</Key><Position>63</Po" & _
            "sition><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column63><Colum" & _
            "n64 ID=""ENR""><Caption>ENR</Caption><DataMember>ENR</DataMember><Key>ENR</Key><Pos" & _
            "ition>64</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Col" & _
            "umn64><Column65 ID=""ENRM""><Caption>ENRM</Caption><DataMember>ENRM</DataMember><Ke" & _
            "y>ENRM</Key><Position>65</Position><TextAlignment>Far</TextAlignment><Visible>Fals" & _
            "e</Visible></Column65><Column66 ID=""ESC""><Caption>ESC</Caption><DataMember>ESC</D" & _
            "ataMember><Key>ESC</Key><Position>66</Position><TextAlignment>Far</TextAlignment>" & _
            "<Visible>False</Visible></Column66><Column67 ID=""ESP""><Caption>ESP</Caption><Data" & _
            "Member>ESP</DataMember><Key>ESP</Key><Position>67</Position><TextAlignment>Far</Te" & _
            "xtAlignment><Visible>False</Visible></Column67><Column68 ID=""EST""><Caption>EST</C" & _
            "aption><DataMember>EST</DataMember><Key>EST</Key><Position>68</Position><TextAlign" & _
            "ment>Far</TextAlignment></Column68><Column69 ID=""ESTB""><Caption>ESTB</Caption><Da" & _
            "taMember>ESTB</DataMember><Key>ESTB</Key><Position>69</Position><TextAlignment>Far" & _
            "</TextAlignment><Visible>False</Visible></Column69><Column70 ID=""ESTM""><Caption>E" & _
            "STM</Caption><DataMember>ESTM</DataMember><Key>ESTM</Key><Position>70</Position><T" & _
            "extAlignment>Far</TextAlignment><Visible>False</Visible></Column70><Column71 ID=""" & _
            "ESTT""><Caption>ESTT</Caption><DataMember>ESTT</DataMember><Key>ESTT</Key><Positio" & _
            "n>71</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column7" & _
            "1><Column72 ID=""EVT""><Caption>EVT</Caption><DataMember>EVT</DataMember><Key>EVT</" & _
            "Key><Position>72</Position><TextAlignment>Far</TextAlignment><Visible>False</Visib" & _
            "le></Column72><Column73 ID=""EX""><Caption>EX</Caption><DataMember>EX</DataMember>" & _
            "<Key>EX</Key><Position>73</Position><TextAlignment>Far</TextAlignment><Visible>Fal" & _
            "se</Visible></Column73><Column74 ID=""EXTM""><Caption>EXTM</Caption><DataMember>EX" & _
            "TM</DataMember><Key>EXTM</Key><Position>74</Position><TextAlignment>Far</TextAlign" & _
            "ment><Visible>False</Visible></Column74><Column75 ID=""FE""><Caption>FE</Caption><" & _
            "DataMember>FE</DataMember><Key>FE</Key><Position>75</Position><TextAlignment>Far</" & _
            "TextAlignment><Visible>False</Visible></Column75><Column76 ID=""G""><Caption>G</Cap" & _
            "tion><DataMember>G</DataMember><Key>G</Key><Position>76</Position><TextAlignment>F" & _
            "ar</TextAlignment><Visible>False</Visible></Column76><Column77 ID=""GB""><Caption>G" & _
            "B</Caption><DataMember>GB</DataMember><Key>GB</Key><Position>77</Position><TextAli" & _
            "gnment>Far</TextAlignment><Visible>False</Visible></Column77><Column78 ID=""GBM""><" & _
            "Caption>GBM</Caption><DataMember>GBM</DataMember><Key>GBM</Key><Position>78</Posit" & _
            "ion><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column78><Column7" & _
            "9 ID=""GM""><Caption>GM</Caption><DataMember>GM</DataMember><Key>GM</Key><Position" & _
            ">79</Position><TextAlignment>Far</TextAlignment></Column79><Column80 ID=""GR""><Cap" & _
            "tion>GR</Caption><DataMember>GR</DataMember><Key>GR</Key><Position>80</Position><T" & _
            "extAlignment>Far</TextAlignment><Visible>False</Visible></Column80><Column81 ID=""" & _
            "HG""><Caption>HG</Caption><DataMember>HG</DataMember><Key>HG</Key><Position>81</Po" & _
            "sition><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column81><Colum" & _
            "n82 ID=""HI""><Caption>HI</Caption><DataMember>HI</DataMember><Key>HI</Key><Positio" & _
            "n>82</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column8" & _
            "2><Column83 ID=""HIS""><Caption>HIS</Caption><DataMember>HIS</DataMember><Key>HIS</K" & _
            "ey><Position>83</Position><TextAlignment>Far</TextAlignment><Visible>False</Visibl" & _
            "e></Column83><Column84 ID=""HR""><Caption>HR</Caption><DataMember>HR</DataMember><K" & _
            "ey>HR</Key><Position>84</Position><TextAlignment>Far</TextAlignment><Visible>False" & _
            "</Visible></Column84><Column85 ID=""IC""><Caption>ICM</Caption><DataMember>IC</Data" & _
            "Member><Key>IC</Key><Position>85</Position><TextAlignment>Far</TextAlignment></Col" & _
            "umn85><Column86 ID=""INC""><Caption>INC</Caption><DataMember>INC</DataMember><Key>I" & _
            "NC</Key><Position>86</Position><TextAlignment>Far</TextAlignment><Visible>False</V" & _
            "isible></Column86><Column87 ID=""ION""><Caption>ION</Caption><DataMember>ION</DataM" & _
            "ember><Key>ION</Key><Position>87</Position><TextAlignment>Far</TextAlignment></Col" & _
            "umn87><Column88 ID=""IP""><Caption>IP</Caption><DataMember>IP</DataMember><Key>IP</" & _
            "Key><Position>88</Position><TextAlignment>Far</TextAlignment></Column88><Column89 " & _
            "ID=""IPT""><Caption>IPT</Caption><DataMember>IPT</DataMember><Key>IPT</Key><Position" & _
            ">89</Position><TextAlignment>Far</TextAlignment></Column89><Column90 ID=""K""><Capt" & _
            "ion>K</Caption><DataMember>K</DataMember><Key>K</Key><Position>90</Position><TextA" & _
            "lignment>Far</TextAlignment><Visible>False</Visible></Column90><Column91 ID=""LI""" & _
            "><Caption>LI</Caption><DataMember>LI</DataMember><Key>LI</Key><Position>91</Positi" & _
            "on><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column91><Column92" & _
            " ID=""MBA""><Caption>MBA</Caption><DataMember>MBA</DataMember><Key>MBA</Key><Posit" & _
            "ion>92</Position><Visible>False</Visible></Column92><Column93 ID=""MBAC""><Caption>" & _
            "MBAC</Caption><DataMember>MBAC</DataMember><Key>MBAC</Key><Position>93</Position><" & _
            "TextAlignment>Far</TextAlignment><Visible>False</Visible></Column93><Column94 ID=" & _
            """MBL""><Caption>MBL</Caption><DataMember>MBL</DataMember><Key>MBL</Key><Position>" & _
            "94</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column94>" & _
            "<Column95 ID=""MG""><Caption>MG</Caption><DataMember>MG</DataMember><Key>MG</Key><P" & _
            "osition>95</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></C" & _
            "olumn95><Column96 ID=""MML""><Caption>MML</Caption><DataMember>MML</DataMember><Key" & _
            ">MML</Key><Position>96</Position><TextAlignment>Far</TextAlignment><Visible>False<" & _
            "/Visible></Column96><Column97 ID=""MN""><Caption>MN</Caption><DataMember>MN</DataMe" & _
            "mber><Key>MN</Key><Position>97</Position><TextAlignment>Far</TextAlignment><Visibl" & _
            "e>False</Visible></Column97><Column98 ID=""MO""><Caption>MO</Caption><DataMember>MO" & _
            "</DataMember><Key>MO</Key><Position>98</Position><TextAlignment>Far</TextAlignment>" & _
            "<Visible>False</Visible></Column98><Column99 ID=""MOR""><Caption>MOR</Caption><Data" & _
            "Member>MOR</DataMember><Key>MOR</Key><Position>99</Position><TextAlignment>Far</Te" & _
            "xtAlignment><Visible>False</Visible></Column99><Column100 ID=""MP""><Caption>MP</Cap" & _
            "tion><DataMember>MP</DataMember><Key>MP</Key><Position>100</Position><TextAlignmen" & _
            "t>Far</TextAlignment><Visible>False</Visible></Column100><Column101 ID=""MV""><Capt" & _
            "ion>MV</Caption><DataMember>MV</DataMember><Key>MV</Key><Position>101</Position><T" & _
            "extAlignment>Far</TextAlignment><Visible>False</Visible></Column101><Column102 ID=" & _
            """MVM""><Caption>MVM</Caption><DataMember>MVM</DataMember><Key>MVM</Key><Position>1" & _
            "02</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column102" & _
            "><Column103 ID=""N""><Caption>N</Caption><DataMember>N</DataMember><Key>N</Key><Pos" & _
            "ition>103</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Co" & _
            "lumn103><Column104 ID=""N2""><Caption>N2</Caption><DataMember>N2</DataMember><Key>N2" & _
            "</Key><Position>104</Position><TextAlignment>Far</TextAlignment><Visible>False</Vi" & _
            "sible></Column104><Column105 ID=""NA""><Caption>NA</Caption><DataMember>NA</DataMem" & _
            "ber><Key>NA</Key><Position>105</Position><TextAlignment>Far</TextAlignment><Visibl" & _
            "e>False</Visible></Column105><Column106 ID=""NAT""><Caption>NAT</Caption><DataMemb" & _
            "er>NAT</DataMember><Key>NAT</Key><Position>106</Position><TextAlignment>Far</TextA" & _
            "lignment><Visible>False</Visible></Column106><Column107 ID=""NFA""><Caption>NFA</Ca" & _
            "ption><DataMember>NFA</DataMember><Key>NFA</Key><Position>107</Position><TextAlign" & _
            "ment>Far</TextAlignment><Visible>False</Visible></Column107><Column108 ID=""NG""><C" & _
            "aption>NG</Caption><DataMember>NG</DataMember><Key>NG</Key><Position>108</Position" & _
            "><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column108><Column109 " & _
            "ID=""NH3""><Caption>NH3</Caption><DataMember>NH3</DataMember><Key>NH3</Key><Positio" & _
            "n>109</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column" & _
            "109><Column110 ID=""NTU""><Caption>NTU</Caption><DataMember>NTU</DataMember><Key>NT" & _
            "U</Key><Position>110</Position><TextAlignment>Far</TextAlignment><Visible>False</V" & _
            "isible></Column110><Column111 ID=""OCRA""><Caption>OCRA</Caption><DataMember>OCRA<" & _
            "/DataMember><Key>OCRA</Key><Position>111</Position><TextAlignment>Far</TextAlignme" & _
            "nt><Visible>False</Visible></Column111><Column112 ID=""OD""><Caption>OD</Caption><" & _
            "DataMember>OD</DataMember><Key>OD</Key><Position>112</Position><TextAlignment>Far<" & _
            "/TextAlignment><Visible>False</Visible></Column112><Column113 ID=""P""><Caption>P</" & _
            "Caption><DataMember>P</DataMember><Key>P</Key><Position>113</Position><TextAlignme" & _
            "nt>Far</TextAlignment><Visible>False</Visible></Column113><Column114 ID=""P1""><Ca" & _
            "ption>P1</Caption><DataMember>P1</DataMember><Key>P1</Key><Position>114</Position>" & _
            "<TextAlignment>Far</TextAlignment><Visible>False</Visible></Column114><Column115 I" & _
            "D=""P2""><Caption>P2</Caption><DataMember>P2</DataMember><Key>P2</Key><Position>11" & _
            "5</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column115>" & _
            "<Column116 ID=""PA""><Caption>PA</Caption><DataMember>PA</DataMember><Key>PA</Key><" & _
            "Position>116</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></" & _
            "Column116><Column117 ID=""PAC""><Caption>PAC</Caption><DataMember>PAC</DataMember>" & _
            "<Key>PAC</Key><Position>117</Position><TextAlignment>Far</TextAlignment><Visible>F" & _
            "alse</Visible></Column117><Column118 ID=""PB""><Caption>PB</Caption><DataMember>PB<" & _
            "/DataMember><Key>PB</Key><Position>118</Position><TextAlignment>Far</TextAlignment>" & _
            "<Visible>False</Visible></Column118><Column119 ID=""PG""><Caption>PG</Caption><Data" & _
            "Member>PG</DataMember><Key>PG</Key><Position>119</Position><TextAlignment>Far</Tex" & _
            "tAlignment><Visible>False</Visible></Column119><Column120 ID=""PGL""><Caption>PGL</" & _
            "Caption><DataMember>PGL</DataMember><Key>PGL</Key><Position>120</Position><TextAli" & _
            "gnment>Far</TextAlignment><Visible>False</Visible></Column120><Column121 ID=""PH""><" & _
            "Caption>PH</Caption><DataMember>PH</DataMember><Key>PH</Key><Position>121</Positio" & _
            "n><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column121><Column122" & _
            " ID=""PHM""><Caption>PHM</Caption><DataMember>PHM</DataMember><Key>PHM</Key><Positi" & _
            "on>122</Position><TextAlignment>Far</TextAlignment></Column122><Column123 ID=""PHT" & _
            """><Caption>PHT</Caption><DataMember>PHT</DataMember><Key>PHT</Key><Position>123</" & _
            "Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column123><Co" & _
            "lumn124 ID=""PLU""><Caption>PLU</Caption><DataMember>PLU</DataMember><Key>PLU</Key>" & _
            "<Position>124</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible>" & _
            "</Column124><Column125 ID=""PSI""><Caption>PSI</Caption><DataMember>PSI</DataMember" & _
            "><Key>PSI</Key><Position>125</Position><TextAlignment>Far</TextAlignment><Visible>" & _
            "False</Visible></Column125><Column126 ID=""PU""><Caption>PU</Caption><DataMember>PU" & _
            "</DataMember><Key>PU</Key><Position>126</Position><TextAlignment>Far</TextAlignmen" & _
            "t><Visible>False</Visible></Column126><Column127 ID=""RAU""><Caption>RAU</Caption>" & _
            "<DataMember>RAU</DataMember><Key>RAU</Key><Position>127</Position><TextAlignment>F" & _
            "ar</TextAlignment><Visible>False</Visible></Column127><Column128 ID=""RCN""><Captio" & _
            "n>RCN</Caption><DataMember>RCN</DataMember><Key>RCN</Key><Position>128</Position><" & _
            "TextAlignment>Far</TextAlignment><Visible>False</Visible></Column128><Column129 ID" & _
            "=""ROJ""><Caption>ROJ</Caption><DataMember>ROJ</DataMember><Key>ROJ</Key><Position" & _
            ">129</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column1" & _
            "29><Column130 ID=""S""><Caption>S</Caption><DataMember>S</DataMember><Key>S</Key><P" & _
            "osition>130</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></" & _
            "Column130><Column131 ID=""SAL""><Caption>SAL</Caption><DataMember>SAL</DataMember><" & _
            "Key>SAL</Key><Position>131</Position><TextAlignment>Far</TextAlignment><Visible>Fa" & _
            "lse</Visible></Column131><Column132 ID=""SL""><Caption>SL</Caption><DataMember>SL</D" & _
            "ataMember><Key>SL</Key><Position>132</Position><TextAlignment>Far</TextAlignment>" & _
            "</Column132><Column133 ID=""ST""><Caption>ST</Caption><DataMember>ST</DataMember><Ke" & _
            "y>ST</Key><Position>133</Position><TextAlignment>Far</TextAlignment></Column133><C" & _
            "olumn134 ID=""T1""><Caption>T1</Caption><DataMember>T1</DataMember><Key>T1</Key><Pos" & _
            "ition>134</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Co" & _
            "lumn134><Column135 ID=""T2""><Caption>T2</Caption><DataMember>T2</DataMember><Key>T" & _
            "2</Key><Position>135</Position><TextAlignment>Far</TextAlignment><Visible>False</V" & _
            "isible></Column135><Column136 ID=""TA""><Caption>TA</Caption><DataMember>TA</DataMe" & _
            "mber><Key>TA</Key><Position>136</Position><TextAlignment>Far</TextAlignment><Visib" & _
            "le>False</Visible></Column136><Column137 ID=""TAN""><Caption>TAN</Caption><DataMemb" & _
            "er>TAN</DataMember><Key>TAN</Key><Position>137</Position><TextAlignment>Far</TextA" & _
            "lignment></Column137><Column138 ID=""TC""><Caption>T</Caption><DataMember>TC</DataM" & _
            "ember><Key>TC</Key><Position>138</Position><TextAlignment>Far</TextAlignment></Col" & _
            "umn138><Column139 ID=""TH""><Caption>TH</Caption><DataMember>TH</DataMember><Key>TH" & _
            "</Key><Position>139</Position><TextAlignment>Far</TextAlignment><Visible>False</Vi" & _
            "sible></Column139><Column140 ID=""THO""><Caption>THO</Caption><DataMember>THO</Data" & _
            "Member><Key>THO</Key><Position>140</Position><TextAlignment>Far</TextAlignment><Vis" & _
            "ible>False</Visible></Column140><Column141 ID=""TM""><Caption>TM</Caption><DataMemb" & _
            "er>TM</DataMember><Key>TM</Key><Position>141</Position><TextAlignment>Far</TextAlig" & _
            "nment><Visible>False</Visible></Column141><Column142 ID=""TPE""><Caption>TPE</Captio" & _
            "n><DataMember>TPE</DataMember><Key>TPE</Key><Position>142</Position><TextAlignment>" & _
            "Far</TextAlignment><Visible>False</Visible></Column142><Column143 ID=""TX""><Caption" & _
            ">TX</Caption><DataMember>TX</DataMember><Key>TX</Key><Position>143</Position><TextA" & _
            "lignment>Far</TextAlignment><Visible>False</Visible></Column143><Column144 ID=""X42" & _
            "0""><Caption>X420</Caption><DataMember>X420</DataMember><Key>X420</Key><Position>14" & _
            "4</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column144><" & _
            "Column145 ID=""X520""><Caption>X520</Caption><DataMember>X520</DataMember><Key>X520" & _
            "</Key><Position>145</Position><TextAlignment>Far</TextAlignment><Visible>False</Vi" & _
            "sible></Column145><Column146 ID=""X620""><Caption>X620</Caption><DataMember>X620</Da" & _
            "taMember><Key>X620</Key><Position>146</Position><TextAlignment>Far</TextAlignment>" & _
            "<Visible>False</Visible></Column146><Column147 ID=""XAL""><Caption>XAL</Caption><Da" & _
            "taMember>XAL</DataMember><Key>XAL</Key><Position>147</Position><TextAlignment>Far<" & _
            "/TextAlignment><Visible>False</Visible></Column147><Column148 ID=""XAM""><Caption>X" & _
            "AM</Caption><DataMember>XAM</DataMember><Key>XAM</Key><Position>148</Position><Tex" & _
            "tAlignment>Far</TextAlignment><Visible>False</Visible></Column148><Column149 ID=""X" & _
            "ANT""><Caption>XANT</Caption><DataMember>XANT</DataMember><Key>XANT</Key><Position>" & _
            "149</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column14" & _
            "9><Column150 ID=""XAT""><Caption>XAT</Caption><DataMember>XAT</DataMember><Key>XAT<" & _
            "/Key><Position>150</Position><TextAlignment>Far</TextAlignment><Visible>False</Vis" & _
            "ible></Column150><Column151 ID=""XAV""><Caption>XAV</Caption><DataMember>XAV</DataM" & _
            "ember><Key>XAV</Key><Position>151</Position><TextAlignment>Far</TextAlignment><Visi" & _
            "ble>False</Visible></Column151><Column152 ID=""XAZ""><Caption>XAZ</Caption><DataMem" & _
            "ber>XAZ</DataMember><Key>XAZ</Key><Position>152</Position><TextAlignment>Far</TextA" & _
            "lignment><Visible>False</Visible></Column152><Column153 ID=""XENR""><Caption>XENR</" & _
            "Caption><DataMember>XENR</DataMember><Key>XENR</Key><Position>153</Position><TextA" & _
            "lignment>Far</TextAlignment><Visible>False</Visible></Column153><Column154 ID=""XE" & _
            "ST""><Caption>XEST</Caption><DataMember>XEST</DataMember><Key>XEST</Key><Position>1" & _
            "54</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column154" & _
            "><Column155 ID=""XG""><Caption>XG</Caption><DataMember>XG</DataMember><Key>XG</Key>" & _
            "<Position>155</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible>" & _
            "</Column155><Column156 ID=""XIC""><Caption>XIC</Caption><DataMember>XIC</DataMember" & _
            "><Key>XIC</Key><Position>156</Position><TextAlignment>Far</TextAlignment><Visible>" & _
            "False</Visible></Column156><Column157 ID=""XIPT""><Caption>XIPT</Caption><DataMembe" & _
            "r>XIPT</DataMember><Key>XIPT</Key><Position>157</Position><TextAlignment>Far</TextA" & _
            "lignment><Visible>False</Visible></Column157><Column158 ID=""XMV""><Caption>XMV</Ca" & _
            "ption><DataMember>XMV</DataMember><Key>XMV</Key><Position>158</Position><TextAlign" & _
            "ment>Far</TextAlignment><Visible>False</Visible></Column158><Column159 ID=""XPH""><" & _
            "Caption>XPH</Caption><DataMember>XPH</DataMember><Key>XPH</Key><Position>159</Posi" & _
            "tion><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column159><Column" & _
            "160 ID=""XSL""><Caption>XSL</Caption><DataMember>XSL</DataMember><Key>XSL</Key><Pos" & _
            "ition>160</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Co" & _
            "lumn160><Column161 ID=""XST""><Caption>XST</Caption><DataMember>XST</DataMember><Ke" & _
            "y>XST</Key><Position>161</Position><TextAlignment>Far</TextAlignment><Visible>Fals" & _
            "e</Visible></Column161><Column162 ID=""XT""><Caption>XT</Caption><DataMember>XT</Da" & _
            "taMember><Key>XT</Key><Position>162</Position><TextAlignment>Far</TextAlignment><V" & _
            "isible>False</Visible></Column162><Column163 ID=""XTAN""><Caption>XTAN</Caption><D" & _
            "ataMember>XTAN</DataMember><Key>XTAN</Key><Position>163</Position><TextAlignment>F" & _
            "ar</TextAlignment><Visible>False</Visible></Column163><Column164 ID=""ZN""><Captio" & _
            "n>ZN</Caption><DataMember>ZN</DataMember><Key>ZN</Key><Position>164</Position><Tex" & _
            "tAlignment>Far</TextAlignment><Visible>False</Visible></Column164></Columns><Grou" & _
            "pCondition ID="""" /></RootTable><DropDowns Collection=""true""><DropDown0><RootTable>" & _
            "<Columns Collection=""true""><Column0 ID=""Deposito""><Caption>Deposito</Caption><Da" & _
            "taMember>Deposito</DataMember><Key>Deposito</Key><Position>0</Position></Column0>" & _
            "<Column1 ID=""Barricas""><Caption>Barricas</Caption><DataMember>Barricas</DataMemb" & _
            "er><Key>Barricas</Key><Position>1</Position></Column1><Column2 ID=""Botellero""><C" & _
            "aption>Botellero</Caption><DataMember>Botellero</DataMember><Key>Botellero</Key><P" & _
            "osition>2</Position></Column2><Column3 ID=""Almacen""><Caption>Almacen</Caption><D" & _
            "ataMember>Almacen</DataMember><Key>Almacen</Key><Position>3</Position></Column3></" & _
            "Columns><GroupCondition ID="""" /></RootTable><RowWithErrorsFormatStyle><PredefinedS" & _
            "tyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormatStyle><LinkFo" & _
            "rmatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle><Ca" & _
            "rdCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></Ca" & _
            "rdCaptionFormatStyle><GroupByBoxFormatStyle><PredefinedStyle>GroupByBoxFormatStyl" & _
            "e</PredefinedStyle></GroupByBoxFormatStyle><GroupByBoxInfoFormatStyle><Predefined" & _
            "Style>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><Gro" & _
            "upRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRow" & _
            "FormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyl" & _
            "e></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatSty" & _
            "le</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowF" & _
            "ormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedStyl" & _
            "e>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveForm" & _
            "atStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedIn" & _
            "activeFormatStyle><WatermarkImage /><Font>Verdana, 8.25pt</Font><ControlStyle /><V" & _
            "isualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdit><ExpandableGroups>Fal" & _
            "se</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Hi" & _
            "ghlight</HideSelection><Key>DropDown1</Key></DropDown0></DropDowns></GridEXLayoutD" & _
            "ata>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Flat
        Me.Grid.EntityName = "BdgVinoAnalisis"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(872, 185)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "frmBdgCIAnalisisVinoVble"
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(872, 361)
        '
        'Menubar
        '
        Me.Menubar.Name = "Menubar"
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(224, 26)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(872, 361)
        '
        'lblIDVinoAnalisis
        '
        Me.lblIDVinoAnalisis.Location = New System.Drawing.Point(8, 35)
        Me.lblIDVinoAnalisis.Name = "lblIDVinoAnalisis"
        Me.lblIDVinoAnalisis.Size = New System.Drawing.Size(76, 17)
        Me.lblIDVinoAnalisis.TabIndex = 0
        Me.lblIDVinoAnalisis.Text = "Análisis Vino"
        '
        'advIDVinoAnalisis
        '
        Me.TryDataBinding(Me.advIDVinoAnalisis, New System.Windows.Forms.Binding("Text", Me, "IDVinoAnalisis"))
        Me.advIDVinoAnalisis.DisplayField = "NVinoAnalisis"
        Me.advIDVinoAnalisis.EntityName = "BdgVinoAnalisis"
        Me.advIDVinoAnalisis.Location = New System.Drawing.Point(96, 32)
        Me.advIDVinoAnalisis.Name = "advIDVinoAnalisis"
        Me.advIDVinoAnalisis.PrimaryDataFields = "IDVinoAnalisis"
        Me.advIDVinoAnalisis.Size = New System.Drawing.Size(88, 23)
        Me.advIDVinoAnalisis.TabIndex = 1
        '
        'lblIDAnalisis
        '
        Me.lblIDAnalisis.Location = New System.Drawing.Point(192, 35)
        Me.lblIDAnalisis.Name = "lblIDAnalisis"
        Me.lblIDAnalisis.Size = New System.Drawing.Size(47, 17)
        Me.lblIDAnalisis.TabIndex = 2
        Me.lblIDAnalisis.Text = "Análisis"
        '
        'advIDAnalisis
        '
        Me.TryDataBinding(Me.advIDAnalisis, New System.Windows.Forms.Binding("Text", Me, "IDAnalisis"))
        Me.advIDAnalisis.DisplayField = "IDAnalisis"
        Me.advIDAnalisis.EntityName = "BdgAnalisis"
        Me.advIDAnalisis.Location = New System.Drawing.Point(248, 32)
        Me.advIDAnalisis.Name = "advIDAnalisis"
        Me.advIDAnalisis.PrimaryDataFields = "IDAnalisis"
        Me.advIDAnalisis.Size = New System.Drawing.Size(88, 23)
        Me.advIDAnalisis.TabIndex = 2
        '
        'lblFechaAnalisis
        '
        Me.lblFechaAnalisis.Location = New System.Drawing.Point(344, 35)
        Me.lblFechaAnalisis.Name = "lblFechaAnalisis"
        Me.lblFechaAnalisis.Size = New System.Drawing.Size(101, 17)
        Me.lblFechaAnalisis.TabIndex = 4
        Me.lblFechaAnalisis.Text = "F. Análisis Desde"
        '
        'clbFechaAnalisis
        '
        Me.TryDataBinding(Me.clbFechaAnalisis, New System.Windows.Forms.Binding("BindableValue", Me, "FechaAnalisis"))
        Me.clbFechaAnalisis.Location = New System.Drawing.Point(456, 32)
        Me.clbFechaAnalisis.Name = "clbFechaAnalisis"
        Me.clbFechaAnalisis.Size = New System.Drawing.Size(88, 21)
        Me.clbFechaAnalisis.TabIndex = 3
        '
        'clbFechaAnalisishasta
        '
        Me.TryDataBinding(Me.clbFechaAnalisishasta, New System.Windows.Forms.Binding("BindableValue", Me, "FechaAnalisis"))
        Me.clbFechaAnalisishasta.Location = New System.Drawing.Point(592, 32)
        Me.clbFechaAnalisishasta.Name = "clbFechaAnalisishasta"
        Me.clbFechaAnalisishasta.Size = New System.Drawing.Size(88, 21)
        Me.clbFechaAnalisishasta.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(544, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 17)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "- Hasta"
        '
        'advIDArticulo
        '
        Me.TryDataBinding(Me.advIDArticulo, New System.Windows.Forms.Binding("Text", Me, "IDArticulo"))
        Me.advIDArticulo.EntityName = "Articulo"
        Me.advIDArticulo.Location = New System.Drawing.Point(96, 58)
        Me.advIDArticulo.Name = "advIDArticulo"
        Me.advIDArticulo.PrimaryDataFields = "IDArticulo"
        Me.advIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.advIDArticulo.Size = New System.Drawing.Size(88, 23)
        Me.advIDArticulo.TabIndex = 6
        '
        'lblIDArticulo
        '
        Me.lblIDArticulo.Location = New System.Drawing.Point(8, 58)
        Me.lblIDArticulo.Name = "lblIDArticulo"
        Me.lblIDArticulo.Size = New System.Drawing.Size(68, 17)
        Me.lblIDArticulo.TabIndex = 8
        Me.lblIDArticulo.Text = "Vino Desde"
        '
        'advIdArticuloHasta
        '
        Me.TryDataBinding(Me.advIdArticuloHasta, New System.Windows.Forms.Binding("Text", Me, "IDArticulo"))
        Me.advIdArticuloHasta.EntityName = "Articulo"
        Me.advIdArticuloHasta.Location = New System.Drawing.Point(248, 56)
        Me.advIdArticuloHasta.Name = "advIdArticuloHasta"
        Me.advIdArticuloHasta.PrimaryDataFields = "IDArticulo"
        Me.advIdArticuloHasta.SecondaryDataFields = "IDArticulo"
        Me.advIdArticuloHasta.Size = New System.Drawing.Size(88, 23)
        Me.advIdArticuloHasta.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(192, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 17)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "- Hasta"
        '
        'clbFechaVinoHasta
        '
        Me.TryDataBinding(Me.clbFechaVinoHasta, New System.Windows.Forms.Binding("BindableValue", Me, "FechaVino"))
        Me.clbFechaVinoHasta.Location = New System.Drawing.Point(592, 58)
        Me.clbFechaVinoHasta.Name = "clbFechaVinoHasta"
        Me.clbFechaVinoHasta.Size = New System.Drawing.Size(88, 21)
        Me.clbFechaVinoHasta.TabIndex = 9
        '
        'clbFechaVinoDesde
        '
        Me.TryDataBinding(Me.clbFechaVinoDesde, New System.Windows.Forms.Binding("BindableValue", Me, "FechaVino"))
        Me.clbFechaVinoDesde.Location = New System.Drawing.Point(456, 58)
        Me.clbFechaVinoDesde.Name = "clbFechaVinoDesde"
        Me.clbFechaVinoDesde.Size = New System.Drawing.Size(88, 21)
        Me.clbFechaVinoDesde.TabIndex = 8
        '
        'lblFechaVino
        '
        Me.lblFechaVino.Location = New System.Drawing.Point(344, 60)
        Me.lblFechaVino.Name = "lblFechaVino"
        Me.lblFechaVino.Size = New System.Drawing.Size(109, 17)
        Me.lblFechaVino.TabIndex = 18
        Me.lblFechaVino.Text = "Fecha. Vino Desde"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(544, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 17)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "- Hasta"
        '
        'advCodigoFoss
        '
        Me.TryDataBinding(Me.advCodigoFoss, New System.Windows.Forms.Binding("Text", Me, "CodigoFoss"))
        Me.advCodigoFoss.DisplayField = "CodigoFoss"
        Me.advCodigoFoss.EntityName = "bdgVinoAnalisis"
        Me.advCodigoFoss.Location = New System.Drawing.Point(776, 32)
        Me.advCodigoFoss.Name = "advCodigoFoss"
        Me.advCodigoFoss.PrimaryDataFields = "CodigoFoss"
        Me.advCodigoFoss.SecondaryDataFields = "CodigoFoss"
        Me.advCodigoFoss.Size = New System.Drawing.Size(86, 23)
        Me.advCodigoFoss.TabIndex = 5
        '
        'lblCodigoFoss
        '
        Me.lblCodigoFoss.Location = New System.Drawing.Point(688, 32)
        Me.lblCodigoFoss.Name = "lblCodigoFoss"
        Me.lblCodigoFoss.Size = New System.Drawing.Size(84, 17)
        Me.lblCodigoFoss.TabIndex = 23
        Me.lblCodigoFoss.Text = "Cód Foss Vino"
        '
        'advIDEstadoVino
        '
        Me.TryDataBinding(Me.advIDEstadoVino, New System.Windows.Forms.Binding("Text", Me, "IDEstadoVino"))
        Me.advIDEstadoVino.EntityName = "bdgEstadoVino"
        Me.advIDEstadoVino.Location = New System.Drawing.Point(776, 56)
        Me.advIDEstadoVino.Name = "advIDEstadoVino"
        Me.advIDEstadoVino.PrimaryDataFields = "IDEstadoVino"
        Me.advIDEstadoVino.SecondaryDataFields = "IdEstadoVino"
        Me.advIDEstadoVino.Size = New System.Drawing.Size(86, 23)
        Me.advIDEstadoVino.TabIndex = 10
        '
        'lblIDEstadoVino
        '
        Me.lblIDEstadoVino.Location = New System.Drawing.Point(688, 60)
        Me.lblIDEstadoVino.Name = "lblIDEstadoVino"
        Me.lblIDEstadoVino.Size = New System.Drawing.Size(71, 17)
        Me.lblIDEstadoVino.TabIndex = 25
        Me.lblIDEstadoVino.Text = "Estado Vino"
        '
        'advIDDeposito
        '
        Me.TryDataBinding(Me.advIDDeposito, New System.Windows.Forms.Binding("Text", Me, "IDDeposito"))
        Me.advIDDeposito.EntityName = "BdgDeposito"
        Me.advIDDeposito.Location = New System.Drawing.Point(96, 86)
        Me.advIDDeposito.Name = "advIDDeposito"
        Me.advIDDeposito.PrimaryDataFields = "idDeposito"
        Me.advIDDeposito.SecondaryDataFields = "IdDeposito"
        Me.advIDDeposito.Size = New System.Drawing.Size(88, 23)
        Me.advIDDeposito.TabIndex = 11
        '
        'lblIDDeposito
        '
        Me.lblIDDeposito.Location = New System.Drawing.Point(8, 88)
        Me.lblIDDeposito.Name = "lblIDDeposito"
        Me.lblIDDeposito.Size = New System.Drawing.Size(54, 17)
        Me.lblIDDeposito.TabIndex = 27
        Me.lblIDDeposito.Text = "Depósito"
        '
        'lblIDNave
        '
        Me.lblIDNave.Location = New System.Drawing.Point(408, 88)
        Me.lblIDNave.Name = "lblIDNave"
        Me.lblIDNave.Size = New System.Drawing.Size(33, 17)
        Me.lblIDNave.TabIndex = 29
        Me.lblIDNave.Text = "Nave"
        '
        'advIDNave
        '
        Me.TryDataBinding(Me.advIDNave, New System.Windows.Forms.Binding("Text", Me, "IDNave"))
        Me.advIDNave.DisplayField = "IDNave"
        Me.advIDNave.EntityName = "BdgNave"
        Me.advIDNave.Location = New System.Drawing.Point(456, 86)
        Me.advIDNave.Name = "advIDNave"
        Me.advIDNave.PrimaryDataFields = "IDNave"
        Me.advIDNave.Size = New System.Drawing.Size(88, 23)
        Me.advIDNave.TabIndex = 13
        '
        'lblIDBarrica
        '
        Me.lblIDBarrica.Location = New System.Drawing.Point(560, 88)
        Me.lblIDBarrica.Name = "lblIDBarrica"
        Me.lblIDBarrica.Size = New System.Drawing.Size(44, 17)
        Me.lblIDBarrica.TabIndex = 31
        Me.lblIDBarrica.Text = "Barrica"
        '
        'lblIDMadera
        '
        Me.lblIDMadera.Location = New System.Drawing.Point(720, 88)
        Me.lblIDMadera.Name = "lblIDMadera"
        Me.lblIDMadera.Size = New System.Drawing.Size(46, 17)
        Me.lblIDMadera.TabIndex = 33
        Me.lblIDMadera.Text = "Madera"
        '
        'cbxTipoDep
        '
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable><RowWithErrors" & _
            "FormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithE" & _
            "rrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedSty" & _
            "le></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatSt" & _
            "yle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxFormatStyle><PredefinedS" & _
            "tyle>GroupByBoxFormatStyle</PredefinedStyle></GroupByBoxFormatStyle><GroupByBoxIn" & _
            "foFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupB" & _
            "yBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</Pre" & _
            "definedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderForm" & _
            "atStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedSty" & _
            "le>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle>" & _
            "<PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatS" & _
            "tyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><" & _
            "SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</Predefin" & _
            "edStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderS" & _
            "tyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearan" & _
            "ce>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><Allo" & _
            "wEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisib" & _
            "le>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection></GridEXLayout" & _
            "Data>"
        Me.cbxTipoDep.DesignTimeLayout = GridEXLayout2
        Me.cbxTipoDep.Location = New System.Drawing.Point(280, 86)
        Me.cbxTipoDep.Name = "cbxTipoDep"
        CType(Me.cbxTipoDep, Janus.Windows.GridEX.EditControls.MultiColumnCombo).SelectedIndex = -1
        CType(Me.cbxTipoDep, Janus.Windows.GridEX.EditControls.MultiColumnCombo).SelectedItem = Nothing
        Me.cbxTipoDep.Size = New System.Drawing.Size(104, 21)
        Me.cbxTipoDep.TabIndex = 12
        Me.cbxTipoDep.Value = Nothing
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(192, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 17)
        Me.Label4.TabIndex = 36
        Me.Label4.Text = "Tipo Depósito"
        '
        'lblIDTipo
        '
        Me.lblIDTipo.Location = New System.Drawing.Point(11, 117)
        Me.lblIDTipo.Name = "lblIDTipo"
        Me.lblIDTipo.Size = New System.Drawing.Size(28, 17)
        Me.lblIDTipo.TabIndex = 37
        Me.lblIDTipo.Text = "Tipo"
        '
        'advIDTipo
        '
        Me.TryDataBinding(Me.advIDTipo, New System.Windows.Forms.Binding("Text", Me, "IDTipo"))
        Me.advIDTipo.DisplayField = "IDTipo"
        Me.advIDTipo.EntityName = "TipoArticulo"
        Me.advIDTipo.Location = New System.Drawing.Point(96, 114)
        Me.advIDTipo.Name = "advIDTipo"
        Me.advIDTipo.PrimaryDataFields = "IDTipo"
        Me.advIDTipo.Size = New System.Drawing.Size(88, 23)
        Me.advIDTipo.TabIndex = 16
        '
        'lblIDFamilia
        '
        Me.lblIDFamilia.Location = New System.Drawing.Point(195, 117)
        Me.lblIDFamilia.Name = "lblIDFamilia"
        Me.lblIDFamilia.Size = New System.Drawing.Size(45, 17)
        Me.lblIDFamilia.TabIndex = 39
        Me.lblIDFamilia.Text = "Familia"
        '
        'advIDFamilia
        '
        Me.TryDataBinding(Me.advIDFamilia, New System.Windows.Forms.Binding("Text", Me, "IDFamilia"))
        Me.advIDFamilia.DisplayField = "IDFamilia"
        Me.advIDFamilia.EntityName = "Familia"
        Me.advIDFamilia.Location = New System.Drawing.Point(280, 114)
        Me.advIDFamilia.Name = "advIDFamilia"
        Me.advIDFamilia.PrimaryDataFields = "IDFamilia"
        Me.advIDFamilia.Size = New System.Drawing.Size(88, 23)
        Me.advIDFamilia.TabIndex = 17
        '
        'lblIDSubfamilia
        '
        Me.lblIDSubfamilia.Location = New System.Drawing.Point(384, 117)
        Me.lblIDSubfamilia.Name = "lblIDSubfamilia"
        Me.lblIDSubfamilia.Size = New System.Drawing.Size(64, 17)
        Me.lblIDSubfamilia.TabIndex = 41
        Me.lblIDSubfamilia.Text = "Subfamilia"
        '
        'advIDSubfamilia
        '
        Me.TryDataBinding(Me.advIDSubfamilia, New System.Windows.Forms.Binding("Text", Me, "IDSubfamilia"))
        Me.advIDSubfamilia.EntityName = "Subfamilia"
        Me.advIDSubfamilia.Location = New System.Drawing.Point(456, 114)
        Me.advIDSubfamilia.Name = "advIDSubfamilia"
        Me.advIDSubfamilia.PrimaryDataFields = "IDSubfamilia"
        Me.advIDSubfamilia.Size = New System.Drawing.Size(88, 23)
        Me.advIDSubfamilia.TabIndex = 18
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(560, 117)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(105, 17)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = "Es Último Análisis"
        '
        'cbxUltimoAna
        '
        GridEXLayout3.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable><RowWithErrors" & _
            "FormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithE" & _
            "rrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedSty" & _
            "le></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatSt" & _
            "yle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxFormatStyle><PredefinedS" & _
            "tyle>GroupByBoxFormatStyle</PredefinedStyle></GroupByBoxFormatStyle><GroupByBoxIn" & _
            "foFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupB" & _
            "yBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</Pre" & _
            "definedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderForm" & _
            "atStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedSty" & _
            "le>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle>" & _
            "<PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatS" & _
            "tyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><" & _
            "SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</Predefin" & _
            "edStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderS" & _
            "tyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearan" & _
            "ce>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><Allo" & _
            "wEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisib" & _
            "le>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection></GridEXLayout" & _
            "Data>"
        Me.cbxUltimoAna.DesignTimeLayout = GridEXLayout3
        Me.cbxUltimoAna.Location = New System.Drawing.Point(680, 114)
        Me.cbxUltimoAna.Name = "cbxUltimoAna"
        CType(Me.cbxUltimoAna, Janus.Windows.GridEX.EditControls.MultiColumnCombo).SelectedIndex = -1
        CType(Me.cbxUltimoAna, Janus.Windows.GridEX.EditControls.MultiColumnCombo).SelectedItem = Nothing
        Me.cbxUltimoAna.Size = New System.Drawing.Size(104, 21)
        Me.cbxUltimoAna.TabIndex = 19
        Me.cbxUltimoAna.Value = Nothing
        '
        'NumericTextBox1
        '
        Me.NumericTextBox1.Location = New System.Drawing.Point(0, 0)
        Me.NumericTextBox1.Name = "NumericTextBox1"
        Me.NumericTextBox1.Size = New System.Drawing.Size(0, 21)
        Me.NumericTextBox1.TabIndex = 7
        '
        'NumericTextBox2
        '
        Me.NumericTextBox2.Location = New System.Drawing.Point(0, 0)
        Me.NumericTextBox2.Name = "NumericTextBox2"
        Me.NumericTextBox2.Size = New System.Drawing.Size(0, 21)
        Me.NumericTextBox2.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(0, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(0, 17)
        Me.Label6.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(0, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(0, 17)
        Me.Label7.TabIndex = 4
        '
        'NumericTextBox4
        '
        Me.NumericTextBox4.Location = New System.Drawing.Point(0, 0)
        Me.NumericTextBox4.Name = "NumericTextBox4"
        Me.NumericTextBox4.Size = New System.Drawing.Size(0, 21)
        Me.NumericTextBox4.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(0, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(0, 17)
        Me.Label8.TabIndex = 0
        '
        'NumericTextBox3
        '
        Me.NumericTextBox3.Location = New System.Drawing.Point(0, 0)
        Me.NumericTextBox3.Name = "NumericTextBox3"
        Me.NumericTextBox3.Size = New System.Drawing.Size(0, 21)
        Me.NumericTextBox3.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(0, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(0, 17)
        Me.Label9.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(16, 147)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 17)
        Me.Label10.TabIndex = 45
        Me.Label10.Text = "420 >="
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(128, 147)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(23, 17)
        Me.Label11.TabIndex = 47
        Me.Label11.Text = "<="
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(352, 147)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(23, 17)
        Me.Label12.TabIndex = 51
        Me.Label12.Text = "<="
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(240, 147)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(44, 17)
        Me.Label13.TabIndex = 49
        Me.Label13.Text = "AM >="
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(568, 147)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(23, 17)
        Me.Label14.TabIndex = 55
        Me.Label14.Text = "<="
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(456, 147)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(49, 17)
        Me.Label15.TabIndex = 53
        Me.Label15.Text = "IPT >= "
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(776, 147)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(23, 17)
        Me.Label16.TabIndex = 59
        Me.Label16.Text = "<="
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(670, 147)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(35, 17)
        Me.Label17.TabIndex = 57
        Me.Label17.Text = "G >="
        '
        'advIDBarrica
        '
        Me.advIDBarrica.DisplayField = "IDBarrica"
        Me.advIDBarrica.EntityName = "BdgBarrica"
        Me.advIDBarrica.Location = New System.Drawing.Point(616, 86)
        Me.advIDBarrica.Name = "advIDBarrica"
        Me.advIDBarrica.Size = New System.Drawing.Size(86, 23)
        Me.advIDBarrica.TabIndex = 14
        '
        'advIDMadera
        '
        Me.advIDMadera.DisplayField = "IDMadera"
        Me.advIDMadera.EntityName = "bdgMadera"
        Me.advIDMadera.Location = New System.Drawing.Point(776, 86)
        Me.advIDMadera.Name = "advIDMadera"
        Me.advIDMadera.Size = New System.Drawing.Size(86, 23)
        Me.advIDMadera.TabIndex = 15
        '
        'num420Mayor
        '
        Me.num420Mayor.Location = New System.Drawing.Point(64, 144)
        Me.num420Mayor.Name = "num420Mayor"
        CType(Me.num420Mayor, Janus.Windows.GridEX.EditControls.NumericEditBox).NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.num420Mayor.Size = New System.Drawing.Size(64, 21)
        Me.num420Mayor.TabIndex = 20
        '
        'num420menor
        '
        Me.num420menor.Location = New System.Drawing.Point(152, 144)
        Me.num420menor.Name = "num420menor"
        CType(Me.num420menor, Janus.Windows.GridEX.EditControls.NumericEditBox).NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.num420menor.Size = New System.Drawing.Size(64, 21)
        Me.num420menor.TabIndex = 21
        '
        'numAMMayor
        '
        Me.numAMMayor.Location = New System.Drawing.Point(288, 144)
        Me.numAMMayor.Name = "numAMMayor"
        CType(Me.numAMMayor, Janus.Windows.GridEX.EditControls.NumericEditBox).NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.numAMMayor.Size = New System.Drawing.Size(64, 21)
        Me.numAMMayor.TabIndex = 22
        '
        'numAMMenor
        '
        Me.numAMMenor.Location = New System.Drawing.Point(376, 144)
        Me.numAMMenor.Name = "numAMMenor"
        CType(Me.numAMMenor, Janus.Windows.GridEX.EditControls.NumericEditBox).NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.numAMMenor.Size = New System.Drawing.Size(64, 21)
        Me.numAMMenor.TabIndex = 23
        '
        'numIPTMayor
        '
        Me.numIPTMayor.Location = New System.Drawing.Point(504, 144)
        Me.numIPTMayor.Name = "numIPTMayor"
        CType(Me.numIPTMayor, Janus.Windows.GridEX.EditControls.NumericEditBox).NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.numIPTMayor.Size = New System.Drawing.Size(64, 21)
        Me.numIPTMayor.TabIndex = 24
        '
        'numIPTMenor
        '
        Me.numIPTMenor.Location = New System.Drawing.Point(592, 144)
        Me.numIPTMenor.Name = "numIPTMenor"
        CType(Me.numIPTMenor, Janus.Windows.GridEX.EditControls.NumericEditBox).NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.numIPTMenor.Size = New System.Drawing.Size(64, 21)
        Me.numIPTMenor.TabIndex = 25
        '
        'numGMayor
        '
        Me.numGMayor.Location = New System.Drawing.Point(704, 144)
        Me.numGMayor.Name = "numGMayor"
        CType(Me.numGMayor, Janus.Windows.GridEX.EditControls.NumericEditBox).NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.numGMayor.Size = New System.Drawing.Size(64, 21)
        Me.numGMayor.TabIndex = 26
        '
        'numGMenor
        '
        Me.numGMenor.Location = New System.Drawing.Point(800, 144)
        Me.numGMenor.Name = "numGMenor"
        CType(Me.numGMenor, Janus.Windows.GridEX.EditControls.NumericEditBox).NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.numGMenor.Size = New System.Drawing.Size(64, 21)
        Me.numGMenor.TabIndex = 27
        '
        'BdgCIAnalisisVinoDetallada
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(880, 445)
        Me.EntityName = "BdgVinoAnalisis"
        Me.Name = "BdgCIAnalisisVinoDetallada"
        Me.ViewName = "frmBdgCIAnalisisVinoVble"
        Me.CIMntoGridPanel.ResumeLayout(False)
        Me.FilterPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
