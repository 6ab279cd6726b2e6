Partial Public Class CIClientesBloqueados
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    Friend WithEvents lblIDCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDCliente1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDescCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCifCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblBloqueado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiClienteDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FwiClienteHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FwiDescCliente As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FwiCIF As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FwiBloqueado As Cyrinex.Expertis.Engine.UI.ComboBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim MereNombreLayout As New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CIClientesBloqueados))
        Dim GridEXLayout1 As New Janus.Windows.GridEX.GridEXLayout
        Me.lblIDCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiClienteDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDCliente1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiClienteHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblDescCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiDescCliente = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblCifCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiCIF = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblBloqueado = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiBloqueado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.CIMntoGridPanel.suspendlayout()
        Me.FilterPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(680, 231)
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.FwiBloqueado)
        Me.FilterPanel.Controls.Add(Me.FwiCIF)
        Me.FilterPanel.Controls.Add(Me.FwiDescCliente)
        Me.FilterPanel.Controls.Add(Me.FwiClienteHasta)
        Me.FilterPanel.Controls.Add(Me.FwiClienteDesde)
        Me.FilterPanel.Controls.Add(Me.lblIDCliente)
        Me.FilterPanel.Controls.Add(Me.lblIDCliente1)
        Me.FilterPanel.Controls.Add(Me.lblDescCliente)
        Me.FilterPanel.Controls.Add(Me.lblCifCliente)
        Me.FilterPanel.Controls.Add(Me.lblBloqueado)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 231)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(680, 80)
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOperarioBloqueo", "Operario", "IDOperario", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescOperario", "DescOperarioBloqueo")}), CType(Nothing, String))})
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        MereNombreLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true"">" & _
        "<Column0 ID=""IDCliente""><Caption>Cliente</Caption><DataMember>IDCliente</DataMember><EditType>NoEdit</EditType><Key>IDCliente</Key><Position>0</Position></Column0>" & _
        "<Column1 ID=""DescCliente""><Caption>Desc. Cliente</Caption><DataMember>DescCliente</DataMember><EditType>NoEdit</EditType><Key>DescCliente</Key><Position>1</Position><Width>250</Width></Column1>" & _
        "<Column2 ID=""IDContador""><Caption>IDContador</Caption><DataMember>IDContador</DataMember><Key>IDContador</Key><Position>2</Position><Visible>False</Visible></Column2>" & _
        "<Column3 ID=""IDCentroGestion""><Caption>IDCentroGestion</Caption><DataMember>IDCentroGestion</DataMember><Key>IDCentroGestion</Key><Position>3</Position><Visible>False</Visible></Column3>" & _
        "<Column4 ID=""RazonSocial""><Caption>RazonSocial</Caption><DataMember>RazonSocial</DataMember><Key>RazonSocial</Key><Position>4</Position><Visible>False</Visible></Column4>" & _
        "<Column5 ID=""CifCliente""><Caption>CIF</Caption><DataMember>CifCliente</DataMember><EditType>NoEdit</EditType><Key>CifCliente</Key><Position>5</Position></Column5>" & _
        "<Column6 ID=""Direccion""><Caption>Direccion</Caption><DataMember>Direccion</DataMember><Key>Direccion</Key><Position>6</Position><Visible>False</Visible></Column6>" & _
        "<Column7 ID=""CodPostal""><Caption>CodPostal</Caption><DataMember>CodPostal</DataMember><Key>CodPostal</Key><Position>7</Position><Visible>False</Visible></Column7>" & _
        "<Column8 ID=""Poblacion""><Caption>Poblacion</Caption><DataMember>Poblacion</DataMember><Key>Poblacion</Key><Position>8</Position><Visible>False</Visible></Column8>" & _
        "<Column9 ID=""Provincia""><Caption>Provincia</Caption><DataMember>Provincia</DataMember><Key>Provincia</Key><Position>9</Position><Visible>False</Visible></Column9>" & _
        "<Column10 ID=""IDPais""><Caption>IDPais</Caption><DataMember>IDPais</DataMember><Key>IDPais</Key><Position>10</Position><Visible>False</Visible></Column10>" & _
        "<Column11 ID=""Telefono""><Caption>Telefono</Caption><DataMember>Telefono</DataMember><Key>Telefono</Key><Position>11</Position><Visible>False</Visible></Column11>" & _
        "<Column12 ID=""Fax""><Caption>Fax</Caption><DataMember>Fax</DataMember><Key>Fax</Key><Position>12</Position><Visible>False</Visible></Column12>" & _
        "<Column13 ID=""Email""><Caption>Email</Caption><DataMember>Email</DataMember><Key>Email</Key><Position>13</Position><Visible>False</Visible></Column13>" & _
        "<Column14 ID=""Web""><Caption>Web</Caption><DataMember>Web</DataMember><Key>Web</Key><Position>14</Position><Visible>False</Visible></Column14>" & _
        "<Column15 ID=""NumeroCopias""><Caption>NumeroCopias</Caption><DataMember>NumeroCopias</DataMember><Key>NumeroCopias</Key><Position>15</Position><Visible>False</Visible></Column15>" & _
        "<Column16 ID=""IDZona""><Caption>IDZona</Caption><DataMember>IDZona</DataMember><Key>IDZona</Key><Position>16</Position><Visible>False</Visible></Column16>" & _
        "<Column17 ID=""IDFormaPago""><Caption>IDFormaPago</Caption><DataMember>IDFormaPago</DataMember><Key>IDFormaPago</Key><Position>17</Position><Visible>False</Visible></Column17>" & _
        "<Column18 ID=""IDCondicionPago""><Caption>IDCondicionPago</Caption><DataMember>IDCondicionPago</DataMember><Key>IDCondicionPago</Key><Position>18</Position><Visible>False</Visible></Column18>" & _
        "<Column19 ID=""IDDiaPago""><Caption>IDDiaPago</Caption><DataMember>IDDiaPago</DataMember><Key>IDDiaPago</Key><Position>19</Position><Visible>False</Visible></Column19>" & _
        "<Column20 ID=""IDTipoIva""><Caption>IDTipoIva</Caption><DataMember>IDTipoIva</DataMember><Key>IDTipoIva</Key><Position>20</Position><Visible>False</Visible></Column20>" & _
        "<Column21 ID=""IDMercado""><Caption>IDMercado</Caption><DataMember>IDMercado</DataMember><Key>IDMercado</Key><Position>21</Position><Visible>False</Visible></Column21>" & _
        "<Column22 ID=""IDMoneda""><Caption>IDMoneda</Caption><DataMember>IDMoneda</DataMember><Key>IDMoneda</Key><Position>22</Position><Visible>False</Visible></Column22>" & _
        "<Column23 ID=""IDFormaEnvio""><Caption>IDFormaEnvio</Caption><DataMember>IDFormaEnvio</DataMember><Key>IDFormaEnvio</Key><Position>23</Position><Visible>False</Visible></Column23>" & _
        "<Column24 ID=""IDCondicionEnvio""><Caption>IDCondicionEnvio</Caption><DataMember>IDCondicionEnvio</DataMember><Key>IDCondicionEnvio</Key><Position>24</Position><Visible>False</Visible></Column24>" & _
        "<Column25 ID=""IDModoTransporte""><Caption>IDModoTransporte</Caption><DataMember>IDModoTransporte</DataMember><Key>IDModoTransporte</Key><Position>25</Position><Visible>False</Visible></Column25>" & _
        "<Column26 ID=""TipoFacturacion""><Caption>TipoFacturacion</Caption><DataMember>TipoFacturacion</DataMember><Key>TipoFacturacion</Key><Position>26</Position><Visible>False</Visible></Column26>" & _
        "<Column27 ID=""AgrupFactura""><Caption>AgrupFactura</Caption><DataMember>AgrupFactura</DataMember><Key>AgrupFactura</Key><Position>27</Position><Visible>False</Visible></Column27>" & _
        "<Column28 ID=""Riesgo""><Caption>Riesgo</Caption><ColumnType>CheckBox</ColumnType><DataMember>Riesgo</DataMember><EditType>CheckBox</EditType><Key>Riesgo</Key><Position>28</Position><Visible>False</Visible></Column28>" & _
        "<Column29 ID=""RiesgoConcedido""><Caption>RiesgoConcedido</Caption><DataMember>RiesgoConcedido</DataMember><Key>RiesgoConcedido</Key><Position>29</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column29>" & _
        "<Column30 ID=""CCCliente""><Caption>CCCliente</Caption><DataMember>CCCliente</DataMember><Key>CCCliente</Key><Position>30</Position><Visible>False</Visible></Column30>" & _
        "<Column31 ID=""DtoComercial""><Caption>DtoComercial</Caption><DataMember>DtoComercial</DataMember><Key>DtoComercial</Key><Position>31</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column31>" & _
        "<Column32 ID=""ReferenciaProveedor""><Caption>ReferenciaProveedor</Caption><DataMember>ReferenciaProveedor</DataMember><Key>ReferenciaProveedor</Key><Position>32</Position><Visible>False</Visible></Column32>" & _
        "<Column33 ID=""CertificadoCalidad""><Caption>CertificadoCalidad</Caption><ColumnType>CheckBox</ColumnType><DataMember>CertificadoCalidad</DataMember><EditType>CheckBox</EditType><Key>CertificadoCalidad</Key><Position>33</Position><Visible>False</Visible></Column33>" & _
        "<Column34 ID=""AlbaranValorado""><Caption>AlbaranValorado</Caption><ColumnType>CheckBox</ColumnType><DataMember>AlbaranValorado</DataMember><EditType>CheckBox</EditType><Key>AlbaranValorado</Key><Position>34</Position><Visible>False</Visible></Column34>" & _
        "<Column35 ID=""FechaAlta""><Caption>FechaAlta</Caption><DataMember>FechaAlta</DataMember><DefaultGroupFormatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType><Key>FechaAlta</Key><Position>35</Position><Visible>False</Visible></Column35>" & _
        "<Column36 ID=""CCEfectosCliente""><Caption>CCEfectosCliente</Caption><DataMember>CCEfectosCliente</DataMember><Key>CCEfectosCliente</Key><Position>36</Position><Visible>False</Visible></Column36>" & _
        "<Column37 ID=""AgrupAlbaran""><Caption>AgrupAlbaran</Caption><DataMember>AgrupAlbaran</DataMember><Key>AgrupAlbaran</Key><Position>37</Position><Visible>False</Visible></Column37>" & _
        "<Column38 ID=""IDBancoPropio""><Caption>IDBancoPropio</Caption><DataMember>IDBancoPropio</DataMember><Key>IDBancoPropio</Key><Position>38</Position><Visible>False</Visible></Column38>" & _
        "<Column39 ID=""TieneRE""><Caption>TieneRE</Caption><ColumnType>CheckBox</ColumnType><DataMember>TieneRE</DataMember><EditType>CheckBox</EditType><Key>TieneRE</Key><Position>39</Position><Visible>False</Visible></Column39>" & _
        "<Column40 ID=""IDContadorCargo""><Caption>IDContadorCargo</Caption><DataMember>IDContadorCargo</DataMember><Key>IDContadorCargo</Key><Position>40</Position><Visible>False</Visible></Column40>" & _
        "<Column41 ID=""IDContadorAbono""><Caption>IDContadorAbono</Caption><DataMember>IDContadorAbono</DataMember><Key>IDContadorAbono</Key><Position>41</Position><Visible>False</Visible></Column41>" & _
        "<Column42 ID=""CCEfectosGestionCobros""><Caption>CCEfectosGestionCobros</Caption><DataMember>CCEfectosGestionCobros</DataMember><Key>CCEfectosGestionCobros</Key><Position>42</Position><Visible>False</Visible></Column42>" & _
        "<Column43 ID=""Prioridad""><Caption>Prioridad</Caption><DataMember>Prioridad</DataMember><Key>Prioridad</Key><Position>43</Position><Visible>False</Visible></Column43>" & _
        "<Column44 ID=""IDGrupoCliente""><Caption>IDGrupoCliente</Caption><DataMember>IDGrupoCliente</DataMember><Key>IDGrupoCliente</Key><Position>44</Position><Visible>False</Visible></Column44>" & _
        "<Column45 ID=""GrupoDireccion""><Caption>GrupoDireccion</Caption><ColumnType>CheckBox</ColumnType><DataMember>GrupoDireccion</DataMember><EditType>CheckBox</EditType><Key>GrupoDireccion</Key><Position>45</Position><Visible>False</Visible></Column45>" & _
        "<Column46 ID=""GrupoTarifa""><Caption>GrupoTarifa</Caption><ColumnType>CheckBox</ColumnType><DataMember>GrupoTarifa</DataMember><EditType>CheckBox</EditType><Key>GrupoTarifa</Key><Position>46</Position><Visible>False</Visible></Column46>" & _
        "<Column47 ID=""GrupoArticulo""><Caption>GrupoArticulo</Caption><ColumnType>CheckBox</ColumnType><DataMember>GrupoArticulo</DataMember><EditType>CheckBox</EditType><Key>GrupoArticulo</Key><Position>47</Position><Visible>False</Visible></Column47>" & _
        "<Column48 ID=""GrupoFactura""><Caption>GrupoFactura</Caption><ColumnType>CheckBox</ColumnType><DataMember>GrupoFactura</DataMember><EditType>CheckBox</EditType><Key>GrupoFactura</Key><Position>48</Position><Visible>False</Visible></Column48>" & _
        "<Column49 ID=""IDIdioma""><Caption>IDIdioma</Caption><DataMember>IDIdioma</DataMember><Key>IDIdioma</Key><Position>49</Position><Visible>False</Visible></Column49>" & _
        "<Column50 ID=""IDTipoAsiento""><Caption>IDTipoAsiento</Caption><DataMember>IDTipoAsiento</DataMember><Key>IDTipoAsiento</Key><Position>50</Position><Visible>False</Visible></Column50>" & _
        "<Column51 ID=""AgrupPedido""><Caption>AgrupPedido</Caption><DataMember>AgrupPedido</DataMember><Key>AgrupPedido</Key><Position>51</Position><Visible>False</Visible></Column51>" & _
        "<Column52 ID=""PeriodoFacturacion""><Caption>PeriodoFacturacion</Caption><DataMember>PeriodoFacturacion</DataMember><Key>PeriodoFacturacion</Key><Position>52</Position><Visible>False</Visible></Column52>" & _
        "<Column53 ID=""Texto""><Caption>Texto</Caption><DataMember>Texto</DataMember><Key>Texto</Key><Position>53</Position><Visible>False</Visible></Column53>" & _
        "<Column54 ID=""IDBuzonEDI""><Caption>IDBuzonEDI</Caption><DataMember>IDBuzonEDI</DataMember><Key>IDBuzonEDI</Key><Position>54</Position><Visible>False</Visible></Column54>" & _
        "<Column55 ID=""IDConsignatario""><Caption>IDConsignatario</Caption><DataMember>IDConsignatario</DataMember><Key>IDConsignatario</Key><Position>55</Position><Visible>False</Visible></Column55>" & _
        "<Column56 ID=""IDEDIFormato""><Caption>IDEDIFormato</Caption><DataMember>IDEDIFormato</DataMember><Key>IDEDIFormato</Key><Position>56</Position><Visible>False</Visible></Column56>" & _
        "<Column57 ID=""VerificarEDI""><Caption>VerificarEDI</Caption><DataMember>VerificarEDI</DataMember><Key>VerificarEDI</Key><Position>57</Position><Visible>False</Visible></Column57>" & _
        "<Column58 ID=""IdContCodBarras""><Caption>IdContCodBarras</Caption><DataMember>IdContCodBarras</DataMember><Key>IdContCodBarras</Key><Position>58</Position><Visible>False</Visible></Column58>" & _
        "<Column59 ID=""FechaCreacionAudi""><Caption>FechaCreacionAudi</Caption><DataMember>FechaCreacionAudi</DataMember><DefaultGroupFormatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType><Key>FechaCreacionAudi</Key><Position>59</Position><Visible>False</Visible></Column59>" & _
        "<Column60 ID=""FechaModificacionAudi""><Caption>FechaModificacionAudi</Caption><DataMember>FechaModificacionAudi</DataMember><DefaultGroupFormatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType><Key>FechaModificacionAudi</Key><Position>60</Position><Visible>False</Visible></Column60>" & _
        "<Column61 ID=""UsuarioAudi""><Caption>UsuarioAudi</Caption><DataMember>UsuarioAudi</DataMember><Key>UsuarioAudi</Key><Position>61</Position><Visible>False</Visible></Column61>" & _
        "<Column62 ID=""DiasRetraso""><Caption>DiasRetraso</Caption><DataMember>DiasRetraso</DataMember><Key>DiasRetraso</Key><Position>62</Position><Visible>False</Visible></Column62>" & _
        "<Column63 ID=""IDEmpresa""><Caption>IDEmpresa</Caption><DataMember>IDEmpresa</DataMember><Key>IDEmpresa</Key><Position>63</Position><Visible>False</Visible></Column63>" & _
        "<Column64 ID=""RetencionIRPF""><Caption>RetencionIRPF</Caption><DataMember>RetencionIRPF</DataMember><Key>RetencionIRPF</Key><Position>64</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column64>" & _
        "<Column65 ID=""EnvioCompleto""><Caption>EnvioCompleto</Caption><ColumnType>CheckBox</ColumnType><DataMember>EnvioCompleto</DataMember><EditType>CheckBox</EditType><Key>EnvioCompleto</Key><Position>65</Position><Visible>False</Visible></Column65>" & _
        "<Column66 ID=""BaseDatos""><Caption>BaseDatos</Caption><DataMember>BaseDatos</DataMember><Key>BaseDatos</Key><Position>66</Position><Visible>False</Visible></Column66>" & _
        "<Column67 ID=""IDAlmacenContenedor""><Caption>IDAlmacenContenedor</Caption><DataMember>IDAlmacenContenedor</DataMember><Key>IDAlmacenContenedor</Key><Position>67</Position><Visible>False</Visible></Column67>" & _
        "<Column68 ID=""MargenAdelanto""><Caption>MargenAdelanto</Caption><DataMember>MargenAdelanto</DataMember><Key>MargenAdelanto</Key><Position>68</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column68>" & _
        "<Column69 ID=""MargenRetraso""><Caption>MargenRetraso</Caption><DataMember>MargenRetraso</DataMember><Key>MargenRetraso</Key><Position>69</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column69>" & _
        "<Column70 ID=""IDTipoEtiquetaContenedor""><Caption>IDTipoEtiquetaContenedor</Caption><DataMember>IDTipoEtiquetaContenedor</DataMember><Key>IDTipoEtiquetaContenedor</Key><Position>70</Position><Visible>False</Visible></Column70>" & _
        "<Column71 ID=""IDTipoEtiquetaCaja""><Caption>IDTipoEtiquetaCaja</Caption><DataMember>IDTipoEtiquetaCaja</DataMember><Key>IDTipoEtiquetaCaja</Key><Position>71</Position><Visible>False</Visible></Column71>" & _
        "<Column72 ID=""IDProveedorAsociado""><Caption>IDProveedorAsociado</Caption><DataMember>IDProveedorAsociado</DataMember><Key>IDProveedorAsociado</Key><Position>72</Position><Visible>False</Visible></Column72>" & _
        "<Column73 ID=""AgrupAlbaranObra""><Caption>AgrupAlbaranObra</Caption><DataMember>AgrupAlbaranObra</DataMember><Key>AgrupAlbaranObra</Key><Position>73</Position><Visible>False</Visible></Column73>" & _
        "<Column74 ID=""AgrupFacturaObra""><Caption>AgrupFacturaObra</Caption><DataMember>AgrupFacturaObra</DataMember><Key>AgrupFacturaObra</Key><Position>74</Position><Visible>False</Visible></Column74>" & _
        "<Column75 ID=""Bloqueado""><Caption>Bloqueado</Caption><ColumnType>CheckBox</ColumnType><DataMember>Bloqueado</DataMember><EditType>CheckBox</EditType><Key>Bloqueado</Key><Position>75</Position><Width>101</Width></Column75>" & _
        "<Column76 ID=""TextoBloqueo""><ButtonStyle>Ellipsis</ButtonStyle><Caption>Motivo del Bloqueo</Caption><DataMember>TextoBloqueo</DataMember><Key>TextoBloqueo</Key><Position>76</Position></Column76>" & _
        "<Column77 ID=""DtoComercialLinea""><Caption>DtoComercialLinea</Caption><DataMember>DtoComercialLinea</DataMember><Key>DtoComercialLinea</Key><Position>77</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column77>" & _
        "<Column78 ID=""TipoGeneracionSeguros""><Caption>TipoGeneracionSeguros</Caption><DataMember>TipoGeneracionSeguros</DataMember><Key>TipoGeneracionSeguros</Key><Position>78</Position><Visible>False</Visible></Column78>" & _
        "<Column79 ID=""IDClasificacionObra""><Caption>IDClasificacionObra</Caption><DataMember>IDClasificacionObra</DataMember><Key>IDClasificacionObra</Key><Position>79</Position><Visible>False</Visible></Column79>" & _
        "<Column80 ID=""FacturarTasaResiduos""><Caption>FacturarTasaResiduos</Caption><ColumnType>CheckBox</ColumnType><DataMember>FacturarTasaResiduos</DataMember><EditType>CheckBox</EditType><Key>FacturarTasaResiduos</Key><Position>80</Position><Visible>False</Visible></Column80>" & _
        "<Column81 ID=""LimiteCapitalAsegurado""><Caption>LimiteCapitalAsegurado</Caption><DataMember>LimiteCapitalAsegurado</DataMember><Key>LimiteCapitalAsegurado</Key><Position>81</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column81>" & _
        "<Column82 ID=""EmpresaGrupo""><Caption>EmpresaGrupo</Caption><DataMember>EmpresaGrupo</DataMember><Key>EmpresaGrupo</Key><Position>82</Position><Visible>False</Visible></Column82>" & _
        "<Column83 ID=""RiesgoVivo""><Caption>RiesgoVivo</Caption><DataMember>RiesgoVivo</DataMember><Key>RiesgoVivo</Key><Position>83</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column83>" & _
        "<Column84 ID=""PdteFacturas""><Caption>PdteFacturas</Caption><DataMember>PdteFacturas</DataMember><Key>PdteFacturas</Key><Position>84</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column84>" & _
        "<Column85 ID=""PdteAlbaranes""><Caption>PdteAlbaranes</Caption><DataMember>PdteAlbaranes</DataMember><Key>PdteAlbaranes</Key><Position>85</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column85>" & _
        "<Column86 ID=""PdtePedidos""><Caption>PdtePedidos</Caption><DataMember>PdtePedidos</DataMember><Key>PdtePedidos</Key><Position>86</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column86>" & _
        "<Column87 ID=""PdteFacturarMatAlquilado""><Caption>PdteFacturarMatAlquilado</Caption><DataMember>PdteFacturarMatAlquilado</DataMember><Key>PdteFacturarMatAlquilado</Key><Position>87</Position><Visible>False</Visible></Column87>" & _
        "<Column88 ID=""PorAplicar""><Caption>PorAplicar</Caption><DataMember>PorAplicar</DataMember><Key>PorAplicar</Key><Position>88</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column88>" & _
        "<Column89 ID=""Excedido""><Caption>Excedido</Caption><DataMember>Excedido</DataMember><Key>Excedido</Key><Position>89</Position><Visible>False</Visible></Column89>" & _
        "<Column90 ID=""FechaUltimaActualizacionProceso""><Caption>FechaUltimaActualizacionProceso</Caption><DataMember>FechaUltimaActualizacionProceso</DataMember><DefaultGroupFormatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType><Key>FechaUltimaActualizacionProceso</Key><Position>90</Position><Visible>False</Visible></Column90>" & _
        "<Column91 ID=""IDOperarioBloqueo""><Caption>Responsable del Bloqueo</Caption><DataMember>IDOperarioBloqueo</DataMember><Key>IDOperarioBloqueo</Key><Position>91</Position></Column91>" & _
        "<Column92 ID=""DescOperarioBloqueo""><Caption>Desc. Responsable</Caption><DataMember>DescOperarioBloqueo</DataMember><Key>DescOperarioBloqueo</Key><Position>92</Position><Width>250</Width></Column92>" & _
        "</Columns><GroupCondition ID="""" /><SortKeys Collection=""true""><SortKey0 ID=""SortKey0""><ColIndex>5</ColIndex></SortKey0></SortKeys></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = MereNombreLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "Cliente"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(680, 231)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCIClientesRiesgoBloqueoCltes"
        '
        'ClearFilter
        '
        Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(246, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(680, 311)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 26)
        Me.Menubar.Name = "Menubar"
        '
        'Export
        '
        Me.Export.Icon = CType(resources.GetObject("Export.Icon"), System.Drawing.Icon)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(680, 311)
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Icon = CType(resources.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Icon = CType(resources.GetObject("ShowAllCheckedItems.Icon"), System.Drawing.Icon)
        '
        'UncheckAll
        '
        Me.UncheckAll.Icon = CType(resources.GetObject("UncheckAll.Icon"), System.Drawing.Icon)
        '
        'CheckAll
        '
        Me.CheckAll.Icon = CType(resources.GetObject("CheckAll.Icon"), System.Drawing.Icon)
        '
        'lblIDCliente
        '
        Me.lblIDCliente.Location = New System.Drawing.Point(12, 24)
        Me.lblIDCliente.Name = "lblIDCliente"
        Me.lblIDCliente.Size = New System.Drawing.Size(83, 17)
        Me.lblIDCliente.TabIndex = 0
        Me.lblIDCliente.Text = "Cliente Desde"
        '
        'FwiClienteDesde
        '
        Me.TryDataBinding(Me.FwiClienteDesde, New System.Windows.Forms.Binding("Text", Me, "IDCliente"))
        Me.FwiClienteDesde.EntityName = "Cliente"
        Me.FwiClienteDesde.Location = New System.Drawing.Point(106, 24)
        Me.FwiClienteDesde.Name = "FwiClienteDesde"
        Me.FwiClienteDesde.PrimaryDataFields = "IDCliente"
        Me.FwiClienteDesde.SecondaryDataFields = "IDCliente"
        Me.FwiClienteDesde.Size = New System.Drawing.Size(121, 21)
        Me.FwiClienteDesde.TabIndex = 1
        '
        'lblIDCliente1
        '
        Me.lblIDCliente1.Location = New System.Drawing.Point(12, 56)
        Me.lblIDCliente1.Name = "lblIDCliente1"
        Me.lblIDCliente1.Size = New System.Drawing.Size(80, 17)
        Me.lblIDCliente1.TabIndex = 2
        Me.lblIDCliente1.Text = "Cliente Hasta"
        '
        'FwiClienteHasta
        '
        Me.TryDataBinding(Me.FwiClienteHasta, New System.Windows.Forms.Binding("Text", Me, "IDCliente"))
        Me.FwiClienteHasta.EntityName = "Cliente"
        Me.FwiClienteHasta.Location = New System.Drawing.Point(107, 56)
        Me.FwiClienteHasta.Name = "FwiClienteHasta"
        Me.FwiClienteHasta.PrimaryDataFields = "IDCliente"
        Me.FwiClienteHasta.SecondaryDataFields = "IDCliente"
        Me.FwiClienteHasta.Size = New System.Drawing.Size(121, 21)
        Me.FwiClienteHasta.TabIndex = 3
        Me.FwiClienteHasta.ViewName = "tbMaestroCliente"
        '
        'lblDescCliente
        '
        Me.lblDescCliente.Location = New System.Drawing.Point(232, 24)
        Me.lblDescCliente.Name = "lblDescCliente"
        Me.lblDescCliente.Size = New System.Drawing.Size(75, 17)
        Me.lblDescCliente.TabIndex = 4
        Me.lblDescCliente.Text = "Desc.Cliente"
        '
        'FwiDescCliente
        '
        Me.TryDataBinding(Me.FwiDescCliente, New System.Windows.Forms.Binding("Text", Me, "DescCliente"))
        Me.FwiDescCliente.Location = New System.Drawing.Point(324, 24)
        Me.FwiDescCliente.Name = "FwiDescCliente"
        Me.FwiDescCliente.Size = New System.Drawing.Size(121, 21)
        Me.FwiDescCliente.TabIndex = 5
        '
        'lblCifCliente
        '
        Me.lblCifCliente.Location = New System.Drawing.Point(244, 56)
        Me.lblCifCliente.Name = "lblCifCliente"
        Me.lblCifCliente.Size = New System.Drawing.Size(23, 17)
        Me.lblCifCliente.TabIndex = 6
        Me.lblCifCliente.Text = "CIF"
        '
        'FwiCIF
        '
        Me.TryDataBinding(Me.FwiCIF, New System.Windows.Forms.Binding("Text", Me, "CifCliente"))
        Me.FwiCIF.Location = New System.Drawing.Point(325, 56)
        Me.FwiCIF.Name = "FwiCIF"
        Me.FwiCIF.Size = New System.Drawing.Size(121, 21)
        Me.FwiCIF.TabIndex = 7
        '
        'lblBloqueado
        '
        Me.lblBloqueado.Location = New System.Drawing.Point(455, 24)
        Me.lblBloqueado.Name = "lblBloqueado"
        Me.lblBloqueado.Size = New System.Drawing.Size(64, 17)
        Me.lblBloqueado.TabIndex = 8
        Me.lblBloqueado.Text = "Bloqueado"
        '
        'FwiBloqueado
        '
        Me.TryDataBinding(Me.FwiBloqueado, New System.Windows.Forms.Binding("Value", Me, "Bloqueado"))
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable><RowWithError" & _
        "sFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWit" & _
        "hErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedS" & _
        "tyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormat" & _
        "Style</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><Prede" & _
        "finedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle" & _
        "><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></Gro" & _
        "upRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</Predefine" & _
        "dStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowForm" & _
        "atStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle" & _
        ">RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><Predefine" & _
        "dStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInacti" & _
        "veFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></Sel" & _
        "ectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatB" & _
        "orderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</" & _
        "ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>Fa" & _
        "lse</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False" & _
        "</GroupByBoxVisible><HideSelection>Highlight</HideSelection></GridEXLayoutData>"
        Me.FwiBloqueado.DesignTimeLayout = GridEXLayout1
        Me.FwiBloqueado.Location = New System.Drawing.Point(540, 24)
        Me.FwiBloqueado.Name = "FwiBloqueado"
        Me.FwiBloqueado.SelectedIndex = -1
        Me.FwiBloqueado.SelectedItem = Nothing
        Me.FwiBloqueado.Size = New System.Drawing.Size(121, 21)
        Me.FwiBloqueado.TabIndex = 9
        Me.FwiBloqueado.Value = Nothing
        '
        'CIClientesBloqueados
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(688, 397)
        Me.EntityName = "Cliente"
        Me.Name = "CIClientesBloqueados"
        Me.Text = "CIClientesBloqueados"
        Me.ViewName = "vCIClientesRiesgoBloqueoCltes"
        Me.CIMntoGridPanel.ResumeLayout(False)
        Me.FilterPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanelCIMntoContainer.ResumeLayout(False)

    End Sub

End Class
