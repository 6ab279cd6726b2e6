Partial Class AltaArticulos

    Private components As System.ComponentModel.IContainer

    Public WithEvents cmdAceptar As Engine.UI.Button
    Public WithEvents cmdCancelar As Engine.UI.Button
    Public WithEvents grxArticulos As Engine.UI.Grid

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim layout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.grxArticulos = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        CType(Me.grxArticulos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grxArticulos
        '
        Me.grxArticulos.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTipo", "TipoArticulo", "IDTipo", "tbMaestroTipoArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDFamilia", "Familia", "IDFamilia"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDSubfamilia", "Subfamilia", "IDSubfamilia", "tbMaestroSubfamilia"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("CCVenta", "PlanContable", "IDCContable", "tbPlanContable")})
        Me.grxArticulos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        layout1.LayoutString = "<GridEXLayoutData><RootTable><Caption>Grid1</Caption><Columns Collection=""true"">" & _
            "<Column0 ID=""IDArticulo""><Caption>IDArticulo</Caption><DataMember>IDArticulo</Da" & _
            "taMember><Key>IDArticulo</Key><Position>0</Position></Column0><Column1 ID=""Desc" & _
            "Articulo""><Caption>DescArticulo</Caption><DataMember>DescArticulo</DataMember><K" & _
            "ey>DescArticulo</Key><Position>1</Position></Column1><Column2 ID=""IDContador""><" & _
            "Caption>IDContador</Caption><DataMember>IDContador</DataMember><Key>IDContador</K" & _
            "ey><Position>2</Position><Visible>False</Visible></Column2><Column3 ID=""FechaAl" & _
            "ta""><Caption>FechaAlta</Caption><DataMember>FechaAlta</DataMember><DefaultGroupF" & _
            "ormatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType><Format" & _
            "String>d</FormatString><Key>FechaAlta</Key><Position>3</Position><Visible>False<" & _
            "/Visible></Column3><Column4 ID=""IDEstado""><Caption>IDEstado</Caption><DataMembe" & _
            "r>IDEstado</DataMember><Key>IDEstado</Key><Position>4</Position><Visible>False</V" & _
            "isible></Column4><Column5 ID=""IDTipo""><Caption>IDTipo</Caption><DataMember>IDTi" & _
            "po</DataMember><Key>IDTipo</Key><Position>5</Position></Column5><Column6 ID=""IDF" & _
            "amilia""><Caption>IDFamilia</Caption><DataMember>IDFamilia</DataMember><Key>IDFam" & _
            "ilia</Key><Position>6</Position></Column6><Column7 ID=""IDSubfamilia""><Caption>I" & _
            "DSubfamilia</Caption><DataMember>IDSubfamilia</DataMember><Key>IDSubfamilia</Key>" & _
            "<Position>7</Position></Column7><Column8 ID=""GT_CoefMerma""><Caption>GT_CoefMerm" & _
            "a</Caption><DataMember>GT_CoefMerma</DataMember><FormatString>c</FormatString><Ke" & _
            "y>GT_CoefMerma</Key><Position>8</Position><TextAlignment>Far</TextAlignment><Visi" & _
            "ble>False</Visible></Column8><Column9 ID=""GT_Espesor""><Caption>GT_Espesor</Capt" & _
            "ion><DataMember>GT_Espesor</DataMember><FormatString>c</FormatString><Key>GT_Espe" & _
            "sor</Key><Position>9</Position><TextAlignment>Far</TextAlignment><Visible>False</" & _
            "Visible></Column9><Column10 ID=""GT_mmMin""><Caption>GT_mmMin</Caption><DataMembe" & _
            "r>GT_mmMin</DataMember><FormatString>c</FormatString><Key>GT_mmMin</Key><Position" & _
            ">10</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column1" & _
            "0><Column11 ID=""GT_PesoEspecifico""><Caption>GT_PesoEspecifico</Caption><DataMemb" & _
            "er>GT_PesoEspecifico</DataMember><FormatString>c</FormatString><Key>GT_PesoEspeci" & _
            "fico</Key><Position>11</Position><TextAlignment>Far</TextAlignment><Visible>False" & _
            "</Visible></Column11><Column12 ID=""GT_Cliente""><Caption>GT_Cliente</Caption><Da" & _
            "taMember>GT_Cliente</DataMember><FormatString>c</FormatString><Key>GT_Cliente</Ke" & _
            "y><Position>12</Position><TextAlignment>Far</TextAlignment><Visible>False</Visibl" & _
            "e></Column12><Column13 ID=""GT_Plano""><Caption>GT_Plano</Caption><DataMember>GT_" & _
            "Plano</DataMember><Key>GT_Plano</Key><Position>13</Position><Visible>False</Visib" & _
            "le></Column13><Column14 ID=""GT_Ancho""><Caption>GT_Ancho</Caption><DataMember>GT" & _
            "_Ancho</DataMember><FormatString>c</FormatString><Key>GT_Ancho</Key><Position>14<" & _
            "/Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column14><C" & _
            "olumn15 ID=""GT_Largo""><Caption>GT_Largo</Caption><DataMember>GT_Largo</DataMembe" & _
            "r><FormatString>c</FormatString><Key>GT_Largo</Key><Position>15</Position><TextAl" & _
            "ignment>Far</TextAlignment><Visible>False</Visible></Column15><Column16 ID=""GT_M" & _
            "inPieza""><Caption>GT_MinPieza</Caption><DataMember>GT_MinPieza</DataMember><Forma" & _
            "tString>c</FormatString><Key>GT_MinPieza</Key><Position>16</Position><TextAlignme" & _
            "nt>Far</TextAlignment><Visible>False</Visible></Column16><Column17 ID=""GT_Grupo""" & _
            "><Caption>GT_Grupo</Caption><DataMember>GT_Grupo</DataMember><Key>GT_Grupo</Key><" & _
            "Position>17</Position><Visible>False</Visible></Column17><Column18 ID=""GT_PiezasG" & _
            "rupo""><Caption>GT_PiezasGrupo</Caption><DataMember>GT_PiezasGrupo</DataMember><Fo" & _
            "rmatString>c</FormatString><Key>GT_PiezasGrupo</Key><Position>18</Position><TextA" & _
            "lignment>Far</TextAlignment><Visible>False</Visible></Column18><Column19 ID=""CCV" & _
            "enta""><Caption>CCVenta</Caption><DataMember>CCVenta</DataMember><Key>CCVenta</Key" & _
            "><Position>19</Position></Column19><Column20 ID=""CCExport""><Caption>CCExport</Ca" & _
            "ption><DataMember>CCExport</DataMember><Key>CCExport</Key><Position>20</Position>" & _
            "<Visible>False</Visible></Column20><Column21 ID=""CCCompra""><Caption>CCCompra</Ca" & _
            "ption><DataMember>CCCompra</DataMember><Key>CCCompra</Key><Position>21</Position><" & _
            "Visible>False</Visible></Column21><Column22 ID=""CCImport""><Caption>CCImport</Cap" & _
            "tion><DataMember>CCImport</DataMember><Key>CCImport</Key><Position>22</Position><V" & _
            "isible>False</Visible></Column22><Column23 ID=""CCVentaRegalo""><Caption>CCVentaRe" & _
            "galo</Caption><DataMember>CCVentaRegalo</DataMember><Key>CCVentaRegalo</Key><Posit" & _
            "ion>23</Position><Visible>False</Visible></Column23><Column24 ID=""CCGastoRegalo"">" & _
            "<Caption>CCGastoRegalo</Caption><DataMember>CCGastoRegalo</DataMember><Key>CCGasto" & _
            "Regalo</Key><Position>24</Position><Visible>False</Visible></Column24><Column25 ID" & _
            "=""CCStocks""><Caption>CCStocks</Caption><DataMember>CCStocks</DataMember><Key>CCS" & _
            "tocks</Key><Position>25</Position><Visible>False</Visible></Column25><Column26 ID" & _
            "=""IDTipoIva""><Caption>IDTipoIva</Caption><DataMember>IDTipoIva</DataMember><Key>" & _
            "IDTipoIva</Key><Position>26</Position><Visible>False</Visible></Column26><Column2" & _
            "7 ID=""IDPartidaEstadistica""><Caption>IDPartidaEstadistica</Caption><DataMember>I" & _
            "DPartidaEstadistica</DataMember><Key>IDPartidaEstadistica</Key><Position>27</Posit" & _
            "ion><Visible>False</Visible></Column27><Column28 ID=""IDUdInterna""><Caption>IDUdI" & _
            "nterna</Caption><DataMember>IDUdInterna</DataMember><Key>IDUdInterna</Key><Positio" & _
            "n>28</Position><Visible>False</Visible></Column28><Column29 ID=""IDUdVenta""><Capt" & _
            "ion>IDUdVenta</Caption><DataMember>IDUdVenta</DataMember><Key>IDUdVenta</Key><Posi" & _
            "tion>29</Position><Visible>False</Visible></Column29><Column30 ID=""IDUdCompra"">" & _
            "<Caption>IDUdCompra</Caption><DataMember>IDUdCompra</DataMember><Key>IDUdCompra</K" & _
            "ey><Position>30</Position><Visible>False</Visible></Column30><Column31 ID=""Preci" & _
            "oEstandarA""><Caption>PrecioEstandarA</Caption><DataMember>PrecioEstandarA</DataMe" & _
            "mber><FormatString>c</FormatString><Key>PrecioEstandarA</Key><Position>31</Positi" & _
            "on><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column31><Column32" & _
            " ID=""PrecioEstandarB""><Caption>PrecioEstandarB</Caption><DataMember>PrecioEstand" & _
            "arB</DataMember><FormatString>c</FormatString><Key>PrecioEstandarB</Key><Position>" & _
            "32</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column32" & _
            "><Column33 ID=""FechaEstandar""><Caption>FechaEstandar</Caption><DataMember>FechaE" & _
            "standar</DataMember><DefaultGroupFormatString>d</DefaultGroupFormatString><EditTyp" & _
            "e>CalendarCombo</EditType><FormatString>d</FormatString><Key>FechaEstandar</Key><P" & _
            "osition>33</Position><Visible>False</Visible></Column33><Column34 ID=""UdValorac" & _
            "ion""><Caption>UdValoracion</Caption><DataMember>UdValoracion</DataMember><Key>UdV" & _
            "aloracion</Key><Position>34</Position><Visible>False</Visible></Column34><Column3" & _
            "5 ID=""PesoNeto""><Caption>PesoNeto</Caption><DataMember>PesoNeto</DataMember><For" & _
            "matString>c</FormatString><Key>PesoNeto</Key><Position>35</Position><TextAlignmen" & _
            "t>Far</TextAlignment><Visible>False</Visible></Column35><Column36 ID=""PesoBruto""" & _
            "><Caption>PesoBruto</Caption><DataMember>PesoBruto</DataMember><FormatString>c</Fo" & _
            "rmatString><Key>PesoBruto</Key><Position>36</Position><TextAlignment>Far</TextAlig" & _
            "nment><Visible>False</Visible></Column36><Column37 ID=""TipoEstructura""><Caption>" & _
            "TipoEstructura</Caption><ColumnType>CheckBox</ColumnType><DataMember>TipoEstructu" & _
            "ra</DataMember><EditType>CheckBox</EditType><Key>TipoEstructura</Key><Position>37<" & _
            "/Position><Visible>False</Visible></Column37><Column38 ID=""IDTipoEstructura""><Ca" & _
            "ption>IDTipoEstructura</Caption><DataMember>IDTipoEstructura</DataMember><Key>IDTi" & _
            "poEstructura</Key><Position>38</Position><Visible>False</Visible></Column38><Colu" & _
            "mn39 ID=""TipoRuta""><Caption>TipoRuta</Caption><ColumnType>CheckBox</ColumnType><" & _
            "DataMember>TipoRuta</DataMember><EditType>CheckBox</EditType><Key>TipoRuta</Key><P" & _
            "osition>39</Position><Visible>False</Visible></Column39><Column40 ID=""IDTipoRuta" & _
            """><Caption>IDTipoRuta</Caption><DataMember>IDTipoRuta</DataMember><Key>IDTipoRuta" & _
            "</Key><Position>40</Position><Visible>False</Visible></Column40><Column41 ID=""Pun" & _
            "toVerde""><Caption>PuntoVerde</Caption><DataMember>PuntoVerde</DataMember><FormatS" & _
            "tring>c</FormatString><Key>PuntoVerde</Key><Position>41</Position><TextAlignment>F" & _
            "ar</TextAlignment><Visible>False</Visible></Column41><Column42 ID=""CodigoBarras"">" & _
            "<Caption>CodigoBarras</Caption><DataMember>CodigoBarras</DataMember><Key>CodigoBar" & _
            "ras</Key><Position>42</Position><Visible>False</Visible></Column42><Column43 ID=""" & _
            "PVPMinimo""><Caption>PVPMinimo</Caption><DataMember>PVPMinimo</DataMember><FormatS" & _
            "tring>c</FormatString><Key>PVPMinimo</Key><Position>43</Position><TextAlignment>F" & _
            "ar</TextAlignment><Visible>False</Visible></Column43><Column44 ID=""PorcentajeRech" & _
            "azo""><Caption>PorcentajeRechazo</Caption><DataMember>PorcentajeRechazo</DataMembe" & _
            "r><FormatString>c</FormatString><Key>PorcentajeRechazo</Key><Position>44</Positio" & _
            "n><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column44><Column45 " & _
            "ID=""Plazo""><Caption>Plazo</Caption><DataMember>Plazo</DataMember><FormatString>c<" & _
            "/FormatString><Key>Plazo</Key><Position>45</Position><TextAlignment>Far</TextAlign" & _
            "ment><Visible>False</Visible></Column45><Column46 ID=""Volumen""><Caption>Volumen<" & _
            "/Caption><DataMember>Volumen</DataMember><FormatString>c</FormatString><Key>Volume" & _
            "n</Key><Position>46</Position><TextAlignment>Far</TextAlignment><Visible>False</Vi" & _
            "sible></Column46><Column47 ID=""RecalcularValoracion""><Caption>RecalcularValoracio" & _
            "n</Caption><DataMember>RecalcularValoracion</DataMember><Key>RecalcularValoracion" & _
            "</Key><Position>47</Position><Visible>False</Visible></Column47><Column48 ID=""Cri" & _
            "terioValoracion""><Caption>CriterioValoracion</Caption><DataMember>CriterioValorac" & _
            "ion</DataMember><Key>CriterioValoracion</Key><Position>48</Position><Visible>False" & _
            "</Visible></Column48><Column49 ID=""GestionStockPorLotes""><Caption>GestionStockPo" & _
            "rLotes</Caption><ColumnType>CheckBox</ColumnType><DataMember>GestionStockPorLotes" & _
            "</DataMember><EditType>CheckBox</EditType><Key>GestionStockPorLotes</Key><Position" & _
            ">49</Position><Visible>False</Visible></Column49><Column50 ID=""PrecioUltimaCompra" & _
            "A""><Caption>PrecioUltimaCompraA</Caption><DataMember>PrecioUltimaCompraA</DataMem" & _
            "ber><FormatString>c</FormatString><Key>PrecioUltimaCompraA</Key><Position>50</Pos" & _
            "ition><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column50><Colum" & _
            "n51 ID=""PrecioUltimaCompraB""><Caption>PrecioUltimaCompraB</Caption><DataMember>Pr" & _
            "ecioUltimaCompraB</DataMember><FormatString>c</FormatString><Key>PrecioUltimaComp" & _
            "raB</Key><Position>51</Position><TextAlignment>Far</TextAlignment><Visible>False</" & _
            "Visible></Column51><Column52 ID=""FechaUltimaCompra""><Caption>FechaUltimaCompra</C" & _
            "aption><DataMember>FechaUltimaCompra</DataMember><DefaultGroupFormatString>d</Defa" & _
            "ultGroupFormatString><EditType>CalendarCombo</EditType><FormatString>d</FormatStri" & _
            "ng><Key>FechaUltimaCompra</Key><Position>52</Position><Visible>False</Visible></Co" & _
            "lumn52><Column53 ID=""IDProveedorUltimaCompra""><Caption>IDProveedorUltimaCompra</C" & _
            "aption><DataMember>IDProveedorUltimaCompra</DataMember><Key>IDProveedorUltimaCompr" & _
            "a</Key><Position>53</Position><Visible>False</Visible></Column53><Column54 ID=""Lo" & _
            "teMultiplo""><Caption>LoteMultiplo</Caption><DataMember>LoteMultiplo</DataMember><" & _
            "Key>LoteMultiplo</Key><Position>54</Position><Visible>False</Visible></Column54><" & _
            "Column55 ID=""CantMinSolicitud""><Caption>CantMinSolicitud</Caption><DataMember>Can" & _
            "tMinSolicitud</DataMember><Key>CantMinSolicitud</Key><Position>55</Position><Visib" & _
            "le>False</Visible></Column55><Column56 ID=""CantMaxSolicitud""><Caption>CantMaxSol" & _
            "icitud</Caption><DataMember>CantMaxSolicitud</DataMember><Key>CantMaxSolicitud</Ke" & _
            "y><Position>56</Position><Visible>False</Visible></Column56><Column57 ID=""Limita" & _
            "rPetDia""><Caption>LimitarPetDia</Caption><ColumnType>CheckBox</ColumnType><DataMe" & _
            "mber>LimitarPetDia</DataMember><EditType>CheckBox</EditType><Key>LimitarPetDia</Ke" & _
            "y><Position>57</Position><Visible>False</Visible></Column57><Column58 ID=""NivelPl" & _
            "ano""><Caption>NivelPlano</Caption><DataMember>NivelPlano</DataMember><Key>NivelPla" & _
            "no</Key><Position>58</Position><Visible>False</Visible></Column58><Column59 ID=""S" & _
            "tockNegativo""><Caption>StockNegativo</Caption><ColumnType>CheckBox</ColumnType><D" & _
            "ataMember>StockNegativo</DataMember><EditType>CheckBox</EditType><Key>StockNegativ" & _
            "o</Key><Position>59</Position><Visible>False</Visible></Column59><Column60 ID=""Pl" & _
            "azoFabricacion""><Caption>PlazoFabricacion</Caption><DataMember>PlazoFabricacion</D" & _
            "ataMember><FormatString>c</FormatString><Key>PlazoFabricacion</Key><Position>60</Po" & _
            "sition><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column60><Colum" & _
            "n61 ID=""FechaCreacionAudi""><Caption>FechaCreacionAudi</Caption><DataMember>FechaC" & _
            "reacionAudi</DataMember><DefaultGroupFormatString>d</DefaultGroupFormatString><Edit" & _
            "Type>CalendarCombo</EditType><FormatString>d</FormatString><Key>FechaCreacionAudi<" & _
            "/Key><Position>61</Position><Visible>False</Visible></Column61><Column62 ID=""Fech" & _
            "aModificacionAudi""><Caption>FechaModificacionAudi</Caption><DataMember>FechaModif" & _
            "icacionAudi</DataMember><DefaultGroupFormatString>d</DefaultGroupFormatString><Edi" & _
            "tType>CalendarCombo</EditType><FormatString>d</FormatString><Key>FechaModificacio" & _
            "nAudi</Key><Position>62</Position><Visible>False</Visible></Column62><Column63 ID" & _
            "=""UsuarioAudi""><Caption>UsuarioAudi</Caption><DataMember>UsuarioAudi</DataMember>" & _
            "<Key>UsuarioAudi</Key><Position>63</Position><Visible>False</Visible></Column63><" & _
            "Column64 ID=""IdArticuloConfigurado""><Caption>IdArticuloConfigurado</Caption><Dat" & _
            "aMember>IdArticuloConfigurado</DataMember><Key>IdArticuloConfigurado</Key><Positio" & _
            "n>64</Position><Visible>False</Visible></Column64><Column65 ID=""ContRadical""><Ca" & _
            "ption>ContRadical</Caption><DataMember>ContRadical</DataMember><Key>ContRadical</" & _
            "Key><Position>65</Position><Visible>False</Visible></Column65><Column66 ID=""IdFam" & _
            "iliaConfiguracion""><Caption>IdFamiliaConfiguracion</Caption><DataMember>IdFamilia" & _
            "Configuracion</DataMember><Key>IdFamiliaConfiguracion</Key><Position>66</Position>" & _
            "<Visible>False</Visible></Column66><Column67 ID=""PrecioBase""><Caption>PrecioBase" & _
            "</Caption><DataMember>PrecioBase</DataMember><FormatString>c</FormatString><Key>Pr" & _
            "ecioBase</Key><Position>67</Position><TextAlignment>Far</TextAlignment><Visible>Fa" & _
            "lse</Visible></Column67><Column68 ID=""Configurable""><Caption>Configurable</Caption" & _
            "><ColumnType>CheckBox</ColumnType><DataMember>Configurable</DataMember><EditType>C" & _
            "heckBox</EditType><Key>Configurable</Key><Position>68</Position><Visible>False</Vi" & _
            "sible></Column68><Column69 ID=""ParamMaterial""><Caption>ParamMaterial</Caption><Da" & _
            "taMember>ParamMaterial</DataMember><Key>ParamMaterial</Key><Position>69</Position>" & _
            "<Visible>False</Visible></Column69><Column70 ID=""ParamTerminado""><Caption>ParamT" & _
            "erminado</Caption><DataMember>ParamTerminado</DataMember><Key>ParamTerminado</Key>" & _
            "<Position>70</Position><Visible>False</Visible></Column70><Column71 ID=""CapacidadD" & _
            "iaria""><Caption>CapacidadDiaria</Caption><DataMember>CapacidadDiaria</DataMember><" & _
            "FormatString>c</FormatString><Key>CapacidadDiaria</Key><Position>71</Position><Tex" & _
            "tAlignment>Far</TextAlignment><Visible>False</Visible></Column71><Column72 ID=""Ap" & _
            "licarLoteMRP""><Caption>AplicarLoteMRP</Caption><ColumnType>CheckBox</ColumnType><D" & _
            "ataMember>AplicarLoteMRP</DataMember><EditType>CheckBox</EditType><Key>AplicarLote" & _
            "MRP</Key><Position>72</Position><Visible>False</Visible></Column72><Column73 ID=""P" & _
            "untosMarketing""><Caption>PuntosMarketing</Caption><DataMember>PuntosMarketing</Dat" & _
            "aMember><Key>PuntosMarketing</Key><Position>73</Position><Visible>False</Visible><" & _
            "/Column73><Column74 ID=""ValorPuntosMarketing""><Caption>ValorPuntosMarketing</Capt" & _
            "ion><DataMember>ValorPuntosMarketing</DataMember><Key>ValorPuntosMarketing</Key><P" & _
            "osition>74</Position><Visible>False</Visible></Column74><Column75 ID=""ValorRepos" & _
            "icionA""><Caption>ValorReposicionA</Caption><DataMember>ValorReposicionA</DataMemb" & _
            "er><FormatString>c</FormatString><Key>ValorReposicionA</Key><Position>75</Position" & _
            "><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column75><Column76 ID" & _
            "=""ValorReposicionB""><Caption>ValorReposicionB</Caption><DataMember>ValorReposicio" & _
            "nB</DataMember><FormatString>c</FormatString><Key>ValorReposicionB</Key><Position>" & _
            "76</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column76>" & _
            "<Column77 ID=""FechaValorReposicion""><Caption>FechaValorReposicion</Caption><DataM" & _
            "ember>FechaValorReposicion</DataMember><DefaultGroupFormatString>d</DefaultGroupFo" & _
            "rmatString><EditType>CalendarCombo</EditType><FormatString>d</FormatString><Key>Fe" & _
            "chaValorReposicion</Key><Position>77</Position><Visible>False</Visible></Column77>" & _
            "<Column78 ID=""NSerieObligatorio""><Caption>NSerieObligatorio</Caption><ColumnType>" & _
            "CheckBox</ColumnType><DataMember>NSerieObligatorio</DataMember><EditType>CheckBox</" & _
            "EditType><Key>NSerieObligatorio</Key><Position>78</Position><Visible>False</Visible" & _
            "></Column78><Column79 ID=""ControlRecepcion""><Caption>ControlRecepcion</Caption><Da" & _
            "taMember>ControlRecepcion</DataMember><Key>ControlRecepcion</Key><Position>79</Pos" & _
            "ition><Visible>False</Visible></Column79><Column80 ID=""IDEstadoHomologacion""><Ca" & _
            "ption>IDEstadoHomologacion</Caption><DataMember>IDEstadoHomologacion</DataMember><" & _
            "Key>IDEstadoHomologacion</Key><Position>80</Position><Visible>False</Visible></Col" & _
            "umn80><Column81 ID=""IDArticuloFinal""><Caption>IDArticuloFinal</Caption><DataMembe" & _
            "r>IDArticuloFinal</DataMember><Key>IDArticuloFinal</Key><Position>81</Position><Vi" & _
            "sible>False</Visible></Column81><Column82 ID=""GenerarOFArticuloFinal""><Caption>Ge" & _
            "nerarOFArticuloFinal</Caption><ColumnType>CheckBox</ColumnType><DataMember>Genera" & _
            "rOFArticuloFinal</DataMember><EditType>CheckBox</EditType><Key>GenerarOFArticuloFi" & _
            "nal</Key><Position>82</Position><Visible>False</Visible></Column82><Column83 ID=""" & _
            "IdDocumentoEspecificacion""><Caption>IdDocumentoEspecificacion</Caption><DataMember" & _
            ">IdDocumentoEspecificacion</DataMember><Key>IdDocumentoEspecificacion</Key><Positio" & _
            "n>83</Position><Visible>False</Visible></Column83><Column84 ID=""NivelModificacionP" & _
            "lan""><Caption>NivelModificacionPlan</Caption><DataMember>NivelModificacionPlan</Da" & _
            "taMember><Key>NivelModificacionPlan</Key><Position>84</Position><Visible>False</Vi" & _
            "sible></Column84><Column85 ID=""FechaModificacionNivelPlan""><Caption>FechaModifica" & _
            "cionNivelPlan</Caption><DataMember>FechaModificacionNivelPlan</DataMember><Default" & _
            "GroupFormatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType><F" & _
            "ormatString>d</FormatString><Key>FechaModificacionNivelPlan</Key><Position>85</Pos" & _
            "ition><Visible>False</Visible></Column85><Column86 ID=""TipoFactAlquiler""><Captio" & _
            "n>TipoFactAlquiler</Caption><DataMember>TipoFactAlquiler</DataMember><Key>TipoFact" & _
            "Alquiler</Key><Position>86</Position><Visible>False</Visible></Column86><Column87" & _
            " ID=""Observaciones""><Caption>Observaciones</Caption><DataMember>Observaciones</Da" & _
            "taMember><Key>Observaciones</Key><Position>87</Position><Visible>False</Visible></" & _
            "Column87><Column88 ID=""Seguridad""><Caption>Seguridad</Caption><ColumnType>CheckBo" & _
            "x</ColumnType><DataMember>Seguridad</DataMember><EditType>CheckBox</EditType><Key>" & _
            "Seguridad</Key><Position>88</Position><Visible>False</Visible></Column88><Column8" & _
            "9 ID=""Reglamentacion""><Caption>Reglamentacion</Caption><ColumnType>CheckBox</Colu" & _
            "mnType><DataMember>Reglamentacion</DataMember><EditType>CheckBox</EditType><Key>Re" & _
            "glamentacion</Key><Position>89</Position><Visible>False</Visible></Column89><Colum" & _
            "n90 ID=""SeguridadReglamentacion""><Caption>SeguridadReglamentacion</Caption><Column" & _
            "Type>CheckBox</ColumnType><DataMember>SeguridadReglamentacion</DataMember><EditTyp" & _
            "e>CheckBox</EditType><Key>SeguridadReglamentacion</Key><Position>90</Position><Vis" & _
            "ible>False</Visible></Column90><Column91 ID=""DiasMinimosFactAlquiler""><Caption>D" & _
            "iasMinimosFactAlquiler</Caption><DataMember>DiasMinimosFactAlquiler</DataMember><Ke" & _
            "y>DiasMinimosFactAlquiler</Key><Position>91</Position><Visible>False</Visible></Co" & _
            "lumn91><Column92 ID=""SinDtoEnAlquiler""><Caption>SinDtoEnAlquiler</Caption><ColumnT" & _
            "ype>CheckBox</ColumnType><DataMember>SinDtoEnAlquiler</DataMember><EditType>CheckB" & _
            "ox</EditType><Key>SinDtoEnAlquiler</Key><Position>92</Position><Visible>False</Visi" & _
            "ble></Column92><Column93 ID=""SinSeguroEnAlquiler""><Caption>SinSeguroEnAlquiler</Ca" & _
            "ption><ColumnType>CheckBox</ColumnType><DataMember>SinSeguroEnAlquiler</DataMember" & _
            "><EditType>CheckBox</EditType><Key>SinSeguroEnAlquiler</Key><Position>93</Position>" & _
            "<Visible>False</Visible></Column93><Column94 ID=""NecesitaOperario""><Caption>Neces" & _
            "itaOperario</Caption><ColumnType>CheckBox</ColumnType><DataMember>NecesitaOperario" & _
            "</DataMember><EditType>CheckBox</EditType><Key>NecesitaOperario</Key><Position>94<" & _
            "/Position><Visible>False</Visible></Column94><Column95 ID=""IDConcepto""><Caption>I" & _
            "DConcepto</Caption><DataMember>IDConcepto</DataMember><Key>IDConcepto</Key><Positi" & _
            "on>95</Position><Visible>False</Visible></Column95><Column96 ID=""CodBarrasInterno" & _
            """><Caption>CodBarrasInterno</Caption><ColumnType>CheckBox</ColumnType><DataMember>" & _
            "CodBarrasInterno</DataMember><EditType>CheckBox</EditType><Key>CodBarrasInterno</Ke" & _
            "y><Position>96</Position><Visible>False</Visible></Column96></Columns><GroupConditi" & _
            "on ID="""" /><Key>Grid1</Key></RootTable></GridEXLayoutData>"
        Me.grxArticulos.DesignTimeLayout = layout1
        Me.grxArticulos.Dock = System.Windows.Forms.DockStyle.Top
        Me.grxArticulos.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.grxArticulos.EntityName = "Articulo"
        Me.grxArticulos.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grxArticulos.Location = New System.Drawing.Point(0, 0)
        Me.grxArticulos.Name = "grxArticulos"
        Me.grxArticulos.PrimaryDataFields = Nothing
        Me.grxArticulos.SecondaryDataFields = Nothing
        Me.grxArticulos.Size = New System.Drawing.Size(648, 274)
        Me.grxArticulos.TabIndex = 0
        Me.grxArticulos.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grxArticulos.ViewName = "TbMaestroArticulo"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(136, 296)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(160, 40)
        Me.cmdAceptar.TabIndex = 1
        Me.cmdAceptar.Text = "Aceptar"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(328, 296)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(160, 40)
        Me.cmdCancelar.TabIndex = 2
        Me.cmdCancelar.Text = "Cancelar"
        '
        'AltaArticulos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(648, 349)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdAceptar)
        Me.Controls.Add(Me.grxArticulos)
        Me.EntityName = "Articulo"
        Me.Name = "AltaArticulos"
        Me.ViewName = "tbMaestroArticulo"
        CType(Me.grxArticulos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
