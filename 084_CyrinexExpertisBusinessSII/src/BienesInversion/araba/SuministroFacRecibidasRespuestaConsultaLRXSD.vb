' Maps part of the SII ledger-query request and response XML onto plain data classes that
' System.Xml.Serialization.XmlSerializer reads and writes. Each class keeps private backing fields
' behind public properties, and no accessor holds logic, so values pass straight between XML
' elements and fields. A response object derives from ConsultaInformacion, so its Cabecera is
' written first and the subclass members follow. Records nest further down:
' RegistroRespuestaConsultaEmitidasType holds FacturaRespuestaExpedidaType, EstadoFacturaType and
' DatosDescuadreContraparteType. Many optional members pair with an XmlIgnore'd ...Specified flag,
' which callers must set to True for that element to be written.
Option Compare Text
Option Strict Off
Option Explicit On

Namespace BienesInversion.araba
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
Partial Public Class FacturaRespuestaExpedidaType
    Inherits Cyrinex.Expertis.Business.SII.BienesInversion.araba.FacturaRespuestaType

    ''' <summary>
    ''' FacturaRespuestaExpedidaType adds its members after those inherited from
    ''' FacturaRespuestaType, because XmlSerializer writes base-class members first. Because of the
    ''' XmlArrayItem rule, this array is written as one wrapping DatosInmueble element with one
    ''' DetalleInmueble child per entry. IsNullable False means a Nothing entry is skipped rather
    ''' than written as a nil element. A Nothing array omits the wrapper, while an empty array
    ''' writes an empty wrapper.
    ''' </summary>
    Private datosInmuebleField() As Cyrinex.Expertis.Business.SII.BienesInversion.araba.DatosInmuebleType

    ''' <summary>
    ''' The amount is held as text, so this class does no rounding or culture conversion. "1500.00"
    ''' goes out exactly as assigned, and a value formatted with a comma decimal separator would go
    ''' out with the comma as well.
    ''' </summary>
    Private importeTransmisionInmueblesSujetoAIVAField As String

    ''' <summary>
    ''' This value is written only when EmitidaPorTercerosODestinatarioSpecified is True.
    ''' </summary>
    Private emitidaPorTercerosODestinatarioField As Cyrinex.Expertis.Business.SII.BienesInversion.araba.EmitidaPorTercerosType

    ''' <summary>
    ''' This is the XmlSerializer Specified pattern. With the flag False the element is left out
    ''' even if the value field holds something. When reading, the serializer sets the flag to True
    ''' only if the element was present, so a False flag after reading means the element was absent,
    ''' not that it held a default.
    ''' </summary>
    Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean

    ''' <summary>
    ''' This member follows the same Specified rule as EmitidaPorTercerosODestinatario, gated by the
    ''' flag on the next field.
    ''' </summary>
    Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As Cyrinex.Expertis.Business.SII.BienesInversion.araba.EmitidaPorTercerosType

    ''' <summary>
    ''' This flag defaults to False, so a freshly built object omits
    ''' FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas until a caller sets it.
    ''' </summary>
    Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean

    ''' <summary>
    ''' VariosDestinatarios is written only while VariosDestinatariosSpecified is True.
    ''' </summary>
    Private variosDestinatariosField As Cyrinex.Expertis.Business.SII.BienesInversion.araba.VariosDestinatariosType

    Private variosDestinatariosFieldSpecified As Boolean

    ''' <summary>
    ''' Cupon is written only while CuponSpecified is True, because the serializer pairs it with the
    ''' flag below.
    ''' </summary>
    Private cuponField As Cyrinex.Expertis.Business.SII.BienesInversion.araba.CuponType

    Private cuponFieldSpecified As Boolean

    ''' <summary>
    ''' The XML element name contains dots, which a VB identifier cannot, so an XmlElementAttribute
    ''' maps this property to it. Renaming the property does not change the XML, but editing that
    ''' attribute string stops the element from matching on read.
    ''' </summary>
    Private facturaSinIdentifDestinatarioAritculo61dField As Cyrinex.Expertis.Business.SII.BienesInversion.araba.CompletaSinDestinatarioType

    Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean

    ''' <summary>
    ''' No Specified flag pairs with Contraparte, so the only way to omit it is to leave the
    ''' reference Nothing.
    ''' </summary>
    Private contraparteField As Cyrinex.Expertis.Business.SII.BienesInversion.araba.PersonaFisicaJuridicaType

    ''' <summary>
    ''' TipoDesglose holds a small wrapper whose Item decides which of two breakdown elements
    ''' appears. It is omitted when Nothing.
    ''' </summary>
    Private tipoDesgloseField As FacturaRespuestaExpedidaTypeTipoDesglose

    ''' <summary>
    ''' Cobros has no Specified flag, so a Nothing value is simply left out of the XML.
    ''' </summary>
    Private cobrosField As Cyrinex.Expertis.Business.SII.BienesInversion.araba.FacturaARType

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=False)> _
    Public Property DatosInmueble() As Cyrinex.Expertis.Business.SII.BienesInversion.araba.DatosInmuebleType()
        Get
            ' The getter returns the array object itself, so changing its elements from outside
            ' changes this instance too.
            Return Me.datosInmuebleField
        End Get
        Set(ByVal value As Cyrinex.Expertis.Business.SII.BienesInversion.araba.DatosInmuebleType())
            ' The setter does no validation or copying and stores the caller's array reference as
            ' is.
            Me.datosInmuebleField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
        Get
            Return Me.importeTransmisionInmueblesSujetoAIVAField
        End Get
        Set(ByVal value As String)
            Me.importeTransmisionInmueblesSujetoAIVAField = value
        End Set
    End Property

    '''<remarks/>
    Public Property EmitidaPorTercerosODestinatario() As Cyrinex.Expertis.Business.SII.BienesInversion.araba.EmitidaPorTercerosType
        Get
            Return Me.emitidaPorTercerosODestinatarioField
        End Get
        Set(ByVal value As Cyrinex.Expertis.Business.SII.BienesInversion.araba.EmitidaPorTercerosType)
            ' Assigning a value here does not touch emitidaPorTercerosODestinatarioFieldSpecified.
            ' Callers building a request must set both, or the value is silently dropped on
            ' output.
            Me.emitidaPorTercerosODestinatarioField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
        Get
            Return Me.emitidaPorTercerosODestinatarioFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            ' The XmlIgnore attribute on this property keeps the flag itself out of the XML; it
            ' only steers whether its partner element is emitted.
            Me.emitidaPorTercerosODestinatarioFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As Cyrinex.Expertis.Business.SII.BienesInversion.araba.EmitidaPorTercerosType
        Get
            Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
        End Get
        Set(ByVal value As Cyrinex.Expertis.Business.SII.BienesInversion.araba.EmitidaPorTercerosType)
            Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
        Get
            Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            ' As with the other flags, setting True while the value is still at its default writes
            ' that default into the XML.
            Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property VariosDestinatarios() As Cyrinex.Expertis.Business.SII.BienesInversion.araba.VariosDestinatariosType
        Get
            Return Me.variosDestinatariosField
        End Get
        Set(ByVal value As Cyrinex.Expertis.Business.SII.BienesInversion.araba.VariosDestinatariosType)
            Me.variosDestinatariosField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property VariosDestinatariosSpecified() As Boolean
        Get
            Return Me.variosDestinatariosFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            ' Only this flag, not whether VariosDestinatarios holds a value, decides whether the
            ' element is written.
            Me.variosDestinatariosFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property Cupon() As Cyrinex.Expertis.Business.SII.BienesInversion.araba.CuponType
        Get
            Return Me.cuponField
        End Get
        Set(ByVal value As Cyrinex.Expertis.Business.SII.BienesInversion.araba.CuponType)
            Me.cuponField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property CuponSpecified() As Boolean
        Get
            Return Me.cuponFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            ' If this flag is set True while the paired value is still at its default, that
            ' default value is written as a CuponType element.
            Me.cuponFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")> _
    Public Property FacturaSinIdentifDestinatarioAritculo61d() As Cyrinex.Expertis.Business.SII.BienesInversion.araba.CompletaSinDestinatarioType
        Get
            Return Me.facturaSinIdentifDestinatarioAritculo61dField
        End Get
        Set(ByVal value As Cyrinex.Expertis.Business.SII.BienesInversion.araba.CompletaSinDestinatarioType)
            Me.facturaSinIdentifDestinatarioAritculo61dField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
        Get
            Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            ' When reading, this becomes True only if the dotted-name element was present in the
            ' response.
            Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property Contraparte() As Cyrinex.Expertis.Business.SII.BienesInversion.araba.PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As Cyrinex.Expertis.Business.SII.BienesInversion.araba.PersonaFisicaJuridicaType)
            Me.contraparteField = value
        End Set
    End Property

    '''<remarks/>
    Public Property TipoDesglose() As FacturaRespuestaExpedidaTypeTipoDesglose
        Get
            ' The returned wrapper is shared, not copied, so setting its Item changes this
            ' invoice's breakdown.
            Return Me.tipoDesgloseField
        End Get
        Set(ByVal value As FacturaRespuestaExpedidaTypeTipoDesglose)
            Me.tipoDesgloseField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Cobros() As Cyrinex.Expertis.Business.SII.BienesInversion.araba.FacturaARType
        Get
            Return Me.cobrosField
        End Get
        Set(ByVal value As Cyrinex.Expertis.Business.SII.BienesInversion.araba.FacturaARType)
            Me.cobrosField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
Partial Public Class FacturaRespuestaExpedidaTypeTipoDesglose

    ''' <summary>
    ''' XmlSerializer picks the element name from the runtime type. A TipoConDesgloseType is written
    ''' as DesgloseTipoOperacion and a TipoSinDesgloseType as DesgloseFactura. Any other type makes
    ''' serialization fail. On read, whichever element is present decides the type stored here.
    ''' </summary>
    Private itemField As Object

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(Cyrinex.Expertis.Business.SII.BienesInversion.araba.TipoConDesgloseType)), _
     System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(Cyrinex.Expertis.Business.SII.BienesInversion.araba.TipoSinDesgloseType))> _
    Public Property Item() As Object
        Get
            ' Callers get an Object back, so they should test it with TypeOf before casting to one
            ' of the two breakdown types. With Option Strict Off, a late-bound member call would
            ' otherwise compile and only fail at run time.
            Return Me.itemField
        End Get
        Set(ByVal value As Object)
            ' The setter accepts any object. A value of the wrong type is not caught here and only
            ' surfaces when the instance is serialized.
            Me.itemField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
Partial Public Class EstadoFacturaType

    ''' <summary>
    ''' EstadoFacturaType carries the status fields returned for one record. EstadoCuadre is emitted
    ''' or read together with EstadoCuadreSpecified below.
    ''' </summary>
    Private estadoCuadreField As Cyrinex.Expertis.Business.SII.BienesInversion.araba.EstadoCuadreType

    ''' <summary>
    ''' After reading, a False value here means the response had no EstadoCuadre element, so the
    ''' field still holds its type default.
    ''' </summary>
    Private estadoCuadreFieldSpecified As Boolean

    ''' <summary>
    ''' The timestamps stay as raw text, with no DateTime parsing, so any offset or precision in the
    ''' XML is kept unchanged.
    ''' </summary>
    Private timestampEstadoCuadreField As String

    Private timestampUltimaModificacionField As String

    Private estadoRegistroField As Cyrinex.Expertis.Business.SII.BienesInversion.araba.EstadoRegistroSIIType1

    ''' <summary>
    ''' The schema type is xs:integer (DataType "integer") but the value is held as String, so no
    ''' numeric parsing happens in this class. An absent element leaves Nothing, which callers can
    ''' tell apart from an explicit "0".
    ''' </summary>
    Private codigoErrorRegistroField As String

    ''' <summary>
    ''' This field is plain text from the response, read alongside CodigoErrorRegistro.
    ''' </summary>
    Private descripcionErrorRegistroField As String

    '''<remarks/>
    Public Property EstadoCuadre() As Cyrinex.Expertis.Business.SII.BienesInversion.araba.EstadoCuadreType
        Get
            Return Me.estadoCuadreField
        End Get
        Set(ByVal value As Cyrinex.Expertis.Business.SII.BienesInversion.araba.EstadoCuadreType)
            Me.estadoCuadreField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property EstadoCuadreSpecified() As Boolean
        Get
            Return Me.estadoCuadreFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.estadoCuadreFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property TimestampEstadoCuadre() As String
        Get
            Return Me.timestampEstadoCuadreField
        End Get
        Set(ByVal value As String)
            Me.timestampEstadoCuadreField = value
        End Set
    End Property

    '''<remarks/>
    Public Property TimestampUltimaModificacion() As String
        Get
            Return Me.timestampUltimaModificacionField
        End Get
        Set(ByVal value As String)
            Me.timestampUltimaModificacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property EstadoRegistro() As Cyrinex.Expertis.Business.SII.BienesInversion.araba.EstadoRegistroSIIType1
        Get
            Return Me.estadoRegistroField
        End Get
        Set(ByVal value As Cyrinex.Expertis.Business.SII.BienesInversion.araba.EstadoRegistroSIIType1)
            Me.estadoRegistroField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property CodigoErrorRegistro() As String
        Get
            Return Me.codigoErrorRegistroField
        End Get
        Set(ByVal value As String)
            Me.codigoErrorRegistroField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DescripcionErrorRegistro() As String
        Get
            Return Me.descripcionErrorRegistroField
        End Get
        Set(ByVal value As String)
            Me.descripcionErrorRegistroField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
Partial Public Class DatosDescuadreContraparteType

    ''' <summary>
    ''' All five totals are read from the response as text; nothing here adds them up. "100.00" and
    ''' "100" compare unequal as strings even though they are the same amount, so parse them before
    ''' comparing them with local figures.
    ''' </summary>
    Private sumBaseImponibleISPField As String

    Private sumBaseImponibleField As String

    Private sumCuotaField As String

    Private sumCuotaRecargoEquivalenciaField As String

    ''' <summary>
    ''' ImporteTotal is a String like the sums above, so an absent element leaves Nothing rather
    ''' than zero.
    ''' </summary>
    Private importeTotalField As String

    '''<remarks/>
    Public Property SumBaseImponibleISP() As String
        Get
            Return Me.sumBaseImponibleISPField
        End Get
        Set(ByVal value As String)
            Me.sumBaseImponibleISPField = value
        End Set
    End Property

    '''<remarks/>
    Public Property SumBaseImponible() As String
        Get
            Return Me.sumBaseImponibleField
        End Get
        Set(ByVal value As String)
            Me.sumBaseImponibleField = value
        End Set
    End Property

    '''<remarks/>
    Public Property SumCuota() As String
        Get
            Return Me.sumCuotaField
        End Get
        Set(ByVal value As String)
            Me.sumCuotaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property SumCuotaRecargoEquivalencia() As String
        Get
            Return Me.sumCuotaRecargoEquivalenciaField
        End Get
        Set(ByVal value As String)
            Me.sumCuotaRecargoEquivalenciaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ImporteTotal() As String
        Get
            Return Me.importeTotalField
        End Get
        Set(ByVal value As String)
            Me.importeTotalField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
Partial Public Class RegistroRespuestaConsultaEmitidasType

    ''' <summary>
    ''' RegistroRespuestaConsultaEmitidasType bundles one returned issued-invoice record. Its five
    ''' members are each reference-typed with no Specified flag, so any left Nothing is omitted when
    ''' written and stays Nothing when absent on read.
    ''' </summary>
    Private iDFacturaField As Cyrinex.Expertis.Business.SII.BienesInversion.araba.IDFacturaExpedidaType

    ''' <summary>
    ''' The declared type is FacturaRespuestaExpedidaType, so the inherited FacturaRespuestaType
    ''' elements come before DatosInmueble and the other members of that class.
    ''' </summary>
    Private datosFacturaEmitidaField As Cyrinex.Expertis.Business.SII.BienesInversion.araba.FacturaRespuestaExpedidaType

    Private datosPresentacionField As Cyrinex.Expertis.Business.SII.BienesInversion.araba.DatosPresentacion2Type

    ''' <summary>
    ''' EstadoFactura holds the EstadoFacturaType status block for this record.
    ''' </summary>
    Private estadoFacturaField As Cyrinex.Expertis.Business.SII.BienesInversion.araba.EstadoFacturaType

    ''' <summary>
    ''' DatosDescuadreContraparte stays Nothing when the response carries no such block, so callers
    ''' must check for Nothing before reading its sums.
    ''' </summary>
    Private datosDescuadreContraparteField As Cyrinex.Expertis.Business.SII.BienesInversion.araba.DatosDescuadreContraparteType

    '''<remarks/>
    Public Property IDFactura() As Cyrinex.Expertis.Business.SII.BienesInversion.araba.IDFacturaExpedidaType
        Get
            ' The getter hands back the stored identifier object, not a copy.
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As Cyrinex.Expertis.Business.SII.BienesInversion.araba.IDFacturaExpedidaType)
            Me.iDFacturaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DatosFacturaEmitida() As Cyrinex.Expertis.Business.SII.BienesInversion.araba.FacturaRespuestaExpedidaType
        Get
            Return Me.datosFacturaEmitidaField
        End Get
        Set(ByVal value As Cyrinex.Expertis.Business.SII.BienesInversion.araba.FacturaRespuestaExpedidaType)
            Me.datosFacturaEmitidaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DatosPresentacion() As Cyrinex.Expertis.Business.SII.BienesInversion.araba.DatosPresentacion2Type
        Get
            Return Me.datosPresentacionField
        End Get
        Set(ByVal value As Cyrinex.Expertis.Business.SII.BienesInversion.araba.DatosPresentacion2Type)
            Me.datosPresentacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property EstadoFactura() As Cyrinex.Expertis.Business.SII.BienesInversion.araba.EstadoFacturaType
        Get
            Return Me.estadoFacturaField
        End Get
        Set(ByVal value As Cyrinex.Expertis.Business.SII.BienesInversion.araba.EstadoFacturaType)
            Me.estadoFacturaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DatosDescuadreContraparte() As Cyrinex.Expertis.Business.SII.BienesInversion.araba.DatosDescuadreContraparteType
        Get
            Return Me.datosDescuadreContraparteField
        End Get
        Set(ByVal value As Cyrinex.Expertis.Business.SII.BienesInversion.araba.DatosDescuadreContraparteType)
            Me.datosDescuadreContraparteField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
Partial Public Class IDFacturaExpedidaType

    ''' <summary>
    ''' IDFacturaExpedidaType takes its XML namespace from SuministroInformacion, unlike the
    ''' surrounding response types. IDEmisorFactura is an anonymous wrapper that holds only a NIF.
    ''' </summary>
    Private iDEmisorFacturaField As IDFacturaExpedidaTypeIDEmisorFactura

    Private numSerieFacturaEmisorField As String

    ''' <summary>
    ''' IDFacturaExpedidaType has NumSerieFacturaEmisorResumenFin; IDFacturaExpedidaBCType has the
    ''' same members except this one.
    ''' </summary>
    Private numSerieFacturaEmisorResumenFinField As String

    ''' <summary>
    ''' The issue date is kept as the exact text from the XML, with no date parsing.
    ''' </summary>
    Private fechaExpedicionFacturaEmisorField As String

    '''<remarks/>
    Public Property IDEmisorFactura() As IDFacturaExpedidaTypeIDEmisorFactura
        Get
            Return Me.iDEmisorFacturaField
        End Get
        Set(ByVal value As IDFacturaExpedidaTypeIDEmisorFactura)
            Me.iDEmisorFacturaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property NumSerieFacturaEmisor() As String
        Get
            Return Me.numSerieFacturaEmisorField
        End Get
        Set(ByVal value As String)
            Me.numSerieFacturaEmisorField = value
        End Set
    End Property

    '''<remarks/>
    Public Property NumSerieFacturaEmisorResumenFin() As String
        Get
            Return Me.numSerieFacturaEmisorResumenFinField
        End Get
        Set(ByVal value As String)
            Me.numSerieFacturaEmisorResumenFinField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FechaExpedicionFacturaEmisor() As String
        Get
            Return Me.fechaExpedicionFacturaEmisorField
        End Get
        Set(ByVal value As String)
            Me.fechaExpedicionFacturaEmisorField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
Partial Public Class IDFacturaExpedidaTypeIDEmisorFactura

    ''' <summary>
    ''' IDFacturaExpedidaTypeIDEmisorFactura is an anonymous type, so it has no schema type name of
    ''' its own and exists only as the IDEmisorFactura child.
    ''' </summary>
    Private nIFField As String

    '''<remarks/>
    Public Property NIF() As String
        Get
            Return Me.nIFField
        End Get
        Set(ByVal value As String)
            Me.nIFField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> _
Partial Public Class LRFiltroInmueblesAdicionalesType

    ''' <summary>
    ''' LRFiltroInmueblesAdicionalesType is in the ConsultaLR namespace. It identifies one invoice
    ''' through IDFacturaExpedidaBCType, which cannot carry a ResumenFin number.
    ''' </summary>
    Private iDFacturaField As IDFacturaExpedidaBCType

    '''<remarks/>
    Public Property IDFactura() As IDFacturaExpedidaBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaExpedidaBCType)
            Me.iDFacturaField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
Partial Public Class IDFacturaExpedidaBCType

    ''' <summary>
    ''' IDFacturaExpedidaBCType is shared by LRFiltroInmueblesAdicionalesType, LRFiltroCobrosType
    ''' and RespuestaConsultaInmueblesType, so changing it alters all three.
    ''' </summary>
    Private iDEmisorFacturaField As IDFacturaExpedidaBCTypeIDEmisorFactura

    Private numSerieFacturaEmisorField As String

    Private fechaExpedicionFacturaEmisorField As String

    '''<remarks/>
    Public Property IDEmisorFactura() As IDFacturaExpedidaBCTypeIDEmisorFactura
        Get
            Return Me.iDEmisorFacturaField
        End Get
        Set(ByVal value As IDFacturaExpedidaBCTypeIDEmisorFactura)
            Me.iDEmisorFacturaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property NumSerieFacturaEmisor() As String
        Get
            Return Me.numSerieFacturaEmisorField
        End Get
        Set(ByVal value As String)
            Me.numSerieFacturaEmisorField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FechaExpedicionFacturaEmisor() As String
        Get
            Return Me.fechaExpedicionFacturaEmisorField
        End Get
        Set(ByVal value As String)
            Me.fechaExpedicionFacturaEmisorField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
Partial Public Class IDFacturaExpedidaBCTypeIDEmisorFactura

    ''' <summary>
    ''' IDFacturaExpedidaBCTypeIDEmisorFactura is a separate anonymous class from
    ''' IDFacturaExpedidaTypeIDEmisorFactura even though it has the same shape, so instances of the
    ''' two cannot be assigned to each other.
    ''' </summary>
    Private nIFField As String

    '''<remarks/>
    Public Property NIF() As String
        Get
            Return Me.nIFField
        End Get
        Set(ByVal value As String)
            Me.nIFField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> _
Partial Public Class LRFiltroPagosType

    ''' <summary>
    ''' LRFiltroPagosType identifies the invoice through IDFacturaRecibidaNombreBCType, whose issuer
    ''' carries a name plus either a NIF or an IDOtro.
    ''' </summary>
    Private iDFacturaField As IDFacturaRecibidaNombreBCType

    ''' <summary>
    ''' ClavePaginacion is a Double whose default is 0, so the value alone cannot show whether it
    ''' was given; ClavePaginacionSpecified records that. Both this filter and
    ''' RespuestaConsultaPagosType carry a ClavePaginacion of the same shape, so a value read from a
    ''' response can be assigned here directly.
    ''' </summary>
    Private clavePaginacionField As Double

    Private clavePaginacionFieldSpecified As Boolean

    '''<remarks/>
    Public Property IDFactura() As IDFacturaRecibidaNombreBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaRecibidaNombreBCType)
            Me.iDFacturaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ClavePaginacion() As Double
        Get
            Return Me.clavePaginacionField
        End Get
        Set(ByVal value As Double)
            ' Assigning ClavePaginacion does not set ClavePaginacionSpecified. With the flag still
            ' False, the element is not written at all.
            Me.clavePaginacionField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ClavePaginacionSpecified() As Boolean
        Get
            Return Me.clavePaginacionFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.clavePaginacionFieldSpecified = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
Partial Public Class IDFacturaRecibidaNombreBCType

    ''' <summary>
    ''' IDFacturaRecibidaNombreBCType has the same shape as IDFacturaExpedidaBCType, but its issuer
    ''' wrapper allows a choice of identifier.
    ''' </summary>
    Private iDEmisorFacturaField As IDFacturaRecibidaNombreBCTypeIDEmisorFactura

    Private numSerieFacturaEmisorField As String

    Private fechaExpedicionFacturaEmisorField As String

    '''<remarks/>
    Public Property IDEmisorFactura() As IDFacturaRecibidaNombreBCTypeIDEmisorFactura
        Get
            Return Me.iDEmisorFacturaField
        End Get
        Set(ByVal value As IDFacturaRecibidaNombreBCTypeIDEmisorFactura)
            Me.iDEmisorFacturaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property NumSerieFacturaEmisor() As String
        Get
            Return Me.numSerieFacturaEmisorField
        End Get
        Set(ByVal value As String)
            Me.numSerieFacturaEmisorField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FechaExpedicionFacturaEmisor() As String
        Get
            Return Me.fechaExpedicionFacturaEmisorField
        End Get
        Set(ByVal value As String)
            Me.fechaExpedicionFacturaEmisorField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
Partial Public Class IDFacturaRecibidaNombreBCTypeIDEmisorFactura

    ''' <summary>
    ''' NombreRazon is written alongside whichever identifier Item holds.
    ''' </summary>
    Private nombreRazonField As String

    ''' <summary>
    ''' Item holds the issuer identifier choice described on its property.
    ''' </summary>
    Private itemField As Object

    '''<remarks/>
    Public Property NombreRazon() As String
        Get
            Return Me.nombreRazonField
        End Get
        Set(ByVal value As String)
            Me.nombreRazonField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)), _
     System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(Cyrinex.Expertis.Business.SII.BienesInversion.araba.IDOtroType))> _
    Public Property Item() As Object
        Get
            ' Item is a choice. A String is written as NIF and an IDOtroType as IDOtro. Only one
            ' choice is String-typed, so assigning a String always produces NIF. On read, the
            ' element present decides which type comes back.
            Return Me.itemField
        End Get
        Set(ByVal value As Object)
            Me.itemField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> _
Partial Public Class LRFiltroCobrosType

    ''' <summary>
    ''' LRFiltroCobrosType has the same shape as LRFiltroPagosType, but it keys the invoice with
    ''' IDFacturaExpedidaBCType, so its issuer is identified by NIF alone.
    ''' </summary>
    Private iDFacturaField As IDFacturaExpedidaBCType

    Private clavePaginacionField As Double

    Private clavePaginacionFieldSpecified As Boolean

    '''<remarks/>
    Public Property IDFactura() As IDFacturaExpedidaBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaExpedidaBCType)
            Me.iDFacturaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ClavePaginacion() As Double
        Get
            Return Me.clavePaginacionField
        End Get
        Set(ByVal value As Double)
            Me.clavePaginacionField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ClavePaginacionSpecified() As Boolean
        Get
            Return Me.clavePaginacionFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            ' The same rule as in LRFiltroPagosType applies here: ClavePaginacion is emitted only
            ' while this flag is True.
            Me.clavePaginacionFieldSpecified = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
Partial Public Class CabeceraConsultaSii

    ''' <summary>
    ''' CabeceraConsultaSii has two members and no Specified flags. A Titular left Nothing is
    ''' omitted from the header.
    ''' </summary>
    Private iDVersionSiiField As VersionSiiType

    Private titularField As Cyrinex.Expertis.Business.SII.BienesInversion.araba.PersonaFisicaJuridicaUnicaESType

    '''<remarks/>
    Public Property IDVersionSii() As VersionSiiType
        Get
            Return Me.iDVersionSiiField
        End Get
        Set(ByVal value As VersionSiiType)
            Me.iDVersionSiiField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Titular() As Cyrinex.Expertis.Business.SII.BienesInversion.araba.PersonaFisicaJuridicaUnicaESType
        Get
            Return Me.titularField
        End Get
        Set(ByVal value As Cyrinex.Expertis.Business.SII.BienesInversion.araba.PersonaFisicaJuridicaUnicaESType)
            Me.titularField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaRecibidasType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaEmitidasType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaBienesInversionType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaDetOperIntracomunitariasType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaCobrosMetalicoType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaAgenciasViajesType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaLROperacionesSegurosType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaPagosType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInmueblesAdicionalesType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaCobrosType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaCobrosType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaPagosType))> _
Partial Public Class ConsultaInformacion

    ''' <summary>
    ''' ConsultaInformacion is the base of every query and response type listed in its XmlInclude
    ''' attributes. That list lets XmlSerializer handle a subclass instance where
    ''' ConsultaInformacion is declared, writing an xsi:type for it. A new subclass missing from the
    ''' list makes that serialization fail. Because base members come first, Cabecera precedes the
    ''' subclass elements in every listed type.
    ''' </summary>
    Private cabeceraField As CabeceraConsultaSii

    '''<remarks/>
    Public Property Cabecera() As CabeceraConsultaSii
        Get
            Return Me.cabeceraField
        End Get
        Set(ByVal value As CabeceraConsultaSii)
            ' The setter stores the header reference as given, so one header object can end up
            ' shared by several queries.
            Me.cabeceraField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType))> _
Partial Public Class RespuestaConsultaFacturaPagosType
    Inherits Cyrinex.Expertis.Business.SII.BienesInversion.araba.ConsultaInformacion

    ''' <summary>
    ''' RespuestaConsultaFacturaPagosType is one level of the chain ConsultaInformacion, then this
    ''' class, then RespuestaConsultaPagosType. The resulting element order is Cabecera, IDFactura,
    ''' IndicadorPaginacion, ResultadoConsulta, then the RespuestaConsultaPagosType members.
    ''' </summary>
    Private iDFacturaField As IDFacturaRecibidaNombreBCType

    ''' <summary>
    ''' IndicadorPaginacion and ResultadoConsulta have no Specified flags, so a Nothing value is
    ''' simply omitted.
    ''' </summary>
    Private indicadorPaginacionField As IndicadorPaginacionType

    Private resultadoConsultaField As ResultadoConsultaType

    '''<remarks/>
    Public Property IDFactura() As IDFacturaRecibidaNombreBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaRecibidaNombreBCType)
            Me.iDFacturaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property IndicadorPaginacion() As IndicadorPaginacionType
        Get
            Return Me.indicadorPaginacionField
        End Get
        Set(ByVal value As IndicadorPaginacionType)
            Me.indicadorPaginacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ResultadoConsulta() As ResultadoConsultaType
        Get
            Return Me.resultadoConsultaField
        End Get
        Set(ByVal value As ResultadoConsultaType)
            Me.resultadoConsultaField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
Partial Public Class RespuestaConsultaPagosType
    Inherits Cyrinex.Expertis.Business.SII.BienesInversion.araba.RespuestaConsultaFacturaPagosType

    ''' <summary>
    ''' With XmlElementAttribute and no XmlArray, each entry becomes a repeated sibling
    ''' RegistroRespuestaConsultaPagos element with no wrapper. Nothing and an empty array both
    ''' write nothing. On read, all repeated elements are gathered into one array, or the field
    ''' stays Nothing when there are none.
    ''' </summary>
    Private registroRespuestaConsultaPagosField() As RegistroRespuestaConsultaPagosType

    ''' <summary>
    ''' This ClavePaginacion is declared on RespuestaConsultaPagosType itself and comes after the
    ''' records. It follows the same Specified rule as in the filters.
    ''' </summary>
    Private clavePaginacionField As Double

    Private clavePaginacionFieldSpecified As Boolean

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaPagos")> _
    Public Property RegistroRespuestaConsultaPagos() As RegistroRespuestaConsultaPagosType()
        Get
            Return Me.registroRespuestaConsultaPagosField
        End Get
        Set(ByVal value As RegistroRespuestaConsultaPagosType())
            ' The setter stores the caller's array reference without copying it.
            Me.registroRespuestaConsultaPagosField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ClavePaginacion() As Double
        Get
            Return Me.clavePaginacionField
        End Get
        Set(ByVal value As Double)
            Me.clavePaginacionField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ClavePaginacionSpecified() As Boolean
        Get
            ' When reading, this is True only if the response included a ClavePaginacion element,
            ' which is the way to tell a real 0 from an absent key.
            Return Me.clavePaginacionFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.clavePaginacionFieldSpecified = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType))> _
Partial Public Class RespuestaConsultaInmueblesType
    Inherits Cyrinex.Expertis.Business.SII.BienesInversion.araba.ConsultaInformacion

    ''' <summary>
    ''' RespuestaConsultaInmueblesType reuses IDFacturaExpedidaBCType for the invoice key, the same
    ''' type used by LRFiltroInmueblesAdicionalesType.
    ''' </summary>
    Private iDFacturaField As IDFacturaExpedidaBCType

    ''' <summary>
    ''' ResultadoConsulta is omitted when Nothing, since no Specified flag pairs with it.
    ''' </summary>
    Private resultadoConsultaField As ResultadoConsultaType

    '''<remarks/>
    Public Property IDFactura() As IDFacturaExpedidaBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaExpedidaBCType)
            Me.iDFacturaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ResultadoConsulta() As ResultadoConsultaType
        Get
            Return Me.resultadoConsultaField
        End Get
        Set(ByVal value As ResultadoConsultaType)
            Me.resultadoConsultaField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
Partial Public Class RespuestaConsultaInmueblesAdicionalesType
    Inherits Cyrinex.Expertis.Business.SII.BienesInversion.araba.RespuestaConsultaInmueblesType

    ''' <summary>
    ''' These records are written as repeated RegistroRespuestaConsultaInmueblesAdicionales elements
    ''' with no wrapper, after the inherited Cabecera, IDFactura and ResultadoConsulta.
    ''' </summary>
    Private registroRespuestaConsultaInmueblesAdicionalesField() As RegistroRespuestaConsultaInmueblesAdicionalesType

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaInmueblesAdicionales")> _
    Public Property RegistroRespuestaConsultaInmueblesAdicionales() As RegistroRespuestaConsultaInmueblesAdicionalesType()
        Get
            Return Me.registroRespuestaConsultaInmueblesAdicionalesField
        End Get
        Set(ByVal value As RegistroRespuestaConsultaInmueblesAdicionalesType())
            ' The setter keeps the caller's array reference, so later changes to that array show
            ' up in this response.
            Me.registroRespuestaConsultaInmueblesAdicionalesField = value
        End Set
    End Property
End Class

End Namespace
