' Declares the XML-serializable objects for one SOAP exchange and the client proxy that sends it.
' IESM1V1Service.IESM1V1, or its asynchronous form, hands an IESM1V1Ent request to the base SOAP
' protocol, which writes it as the bare message body, posts it to the configured URL and reads the
' reply back into IESM1V1SalType. That reply carries either an error message or an IESM1V1Sal with
' a header and a Cuerpo array of answers. The record class AsientoSM1TyPe and the Datos* classes
' it holds only carry values, while their serializer attributes fix element names, namespaces, nil
' handling and which members are left out. The proxy's only shared state is a flag saying whether
' the caller chose the credentials; its constructor, Url setter and UseDefaultCredentials setter
' read and update that flag in a fixed order.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlmacenesSuministro.araba

Namespace ImpuestosAlmacenesSuministro.araba

    ''' <summary>
    ''' Reply wrapper whose single Item is an XML choice between two element names, so a caller has
    ''' to inspect the runtime type of Item to tell an error reply from a successful one.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/altas/alm/IESM1V1.wsdl")> _
    Public Class IESM1V1SalType


        ''' <summary>
        ''' Holds a MensajeError, an IESM1V1Sal, or Nothing when the reply held neither element.
        ''' </summary>
        Private itemField As Object

        ''' <summary>
        ''' While reading, the element name picks the type: ErrorSalida becomes MensajeError and
        ''' IESM1V1Sal becomes IESM1V1Sal. While writing, the runtime type picks the element name.
        ''' Assigning an object of any other type makes XmlSerializer throw
        ''' InvalidOperationException when this object is serialized, so callers should test with
        ''' TypeOf before casting.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ErrorSalida", GetType(MensajeError), [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Error.xsd"), _
         System.Xml.Serialization.XmlElementAttribute("IESM1V1Sal", GetType(IESM1V1Sal), [Namespace]:="https://sie.araba.eus/documentos/v1/altas/alm/IESM1V1Sal.xsd")> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Successful reply body: a response header, an array of per-record answers, and two plain
    ''' string attributes.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/altas/alm/IESM1V1Sal.xsd")> _
    Public Class IESM1V1Sal


        Private cabeceraField As CabeceraMensajeTypeResponse

        ''' <summary>
        ''' Stays Nothing when the reply has no Cuerpo element, so callers must check for Nothing
        ''' before reading Length or looping over it.
        ''' </summary>
        Private cuerpoField() As AsientoRespuestaSM1TyPe

        Private idField As String

        Private testField As String

        Public Property Cabecera() As CabeceraMensajeTypeResponse
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraMensajeTypeResponse)
                Me.cabeceraField = value
            End Set
        End Property

        ''' <summary>
        ''' The array is written as a Cuerpo wrapper element with one Asiento child per entry. When
        ''' the array is Nothing, the wrapper element is left out.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("Asiento", IsNullable:=False)> _
        Public Property Cuerpo() As AsientoRespuestaSM1TyPe()
            Get
                Return Me.cuerpoField
            End Get
            Set(ByVal value As AsientoRespuestaSM1TyPe())
                Me.cuerpoField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as an XML attribute of the element instead of a child element. A Nothing value
        ''' leaves the attribute out, and when the attribute is absent on reading the property stays
        ''' Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set(ByVal value As String)
                Me.idField = value
            End Set
        End Property

        ''' <summary>
        ''' Also an attribute, kept as the raw string. No boolean or other parsing happens here, so
        ''' callers compare the text themselves.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Test() As String
            Get
                Return Me.testField
            End Get
            Set(ByVal value As String)
                Me.testField = value
            End Set
        End Property


    End Class

    ''' <summary>
    ''' Product data of one record. Its two optional groups, alcohol and tobacco details, are plain
    ''' references, and each one is written only when it is not Nothing.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class DatosProductoAlmDepType


        Private epigrafeFiscalField As String

        Private codigoEpigrafeField As String

        Private codigoNCField As String

        ''' <summary>
        ''' A Decimal with no Specified partner, so the serializer writes it every time, as 0 if it
        ''' was never set.
        ''' </summary>
        Private cantidadField As Decimal

        Private unidadMedidaField As String

        Private descripcionProductoField As String

        Private refProductoField As String

        ''' <summary>
        ''' Optional alcohol group. When it is Nothing, the DatosAlcohol element is omitted
        ''' completely.
        ''' </summary>
        Private datosAlcoholField As DatosProductoAlmDepTypeDatosAlcohol

        ''' <summary>
        ''' Optional tobacco group, omitted from the XML when it is Nothing.
        ''' </summary>
        Private datosTabacoField As DatosTabacoType

        Public Property EpigrafeFiscal() As String
            Get
                Return Me.epigrafeFiscalField
            End Get
            Set(ByVal value As String)
                Me.epigrafeFiscalField = value
            End Set
        End Property

        Public Property CodigoEpigrafe() As String
            Get
                Return Me.codigoEpigrafeField
            End Get
            Set(ByVal value As String)
                Me.codigoEpigrafeField = value
            End Set
        End Property

        Public Property CodigoNC() As String
            Get
                Return Me.codigoNCField
            End Get
            Set(ByVal value As String)
                Me.codigoNCField = value
            End Set
        End Property

        Public Property Cantidad() As Decimal
            Get
                Return Me.cantidadField
            End Get
            Set(ByVal value As Decimal)
                Me.cantidadField = value
            End Set
        End Property

        Public Property UnidadMedida() As String
            Get
                Return Me.unidadMedidaField
            End Get
            Set(ByVal value As String)
                Me.unidadMedidaField = value
            End Set
        End Property

        Public Property DescripcionProducto() As String
            Get
                Return Me.descripcionProductoField
            End Get
            Set(ByVal value As String)
                Me.descripcionProductoField = value
            End Set
        End Property

        Public Property RefProducto() As String
            Get
                Return Me.refProductoField
            End Get
            Set(ByVal value As String)
                Me.refProductoField = value
            End Set
        End Property

        Public Property DatosAlcohol() As DatosProductoAlmDepTypeDatosAlcohol
            Get
                Return Me.datosAlcoholField
            End Get
            Set(ByVal value As DatosProductoAlmDepTypeDatosAlcohol)
                Me.datosAlcoholField = value
            End Set
        End Property

        Public Property DatosTabaco() As DatosTabacoType
            Get
                Return Me.datosTabacoField
            End Get
            Set(ByVal value As DatosTabacoType)
                Me.datosTabacoField = value
            End Set
        End Property


    End Class

    ''' <summary>
    ''' Anonymous type: it has no schema type name of its own and is written inline as the
    ''' DatosAlcohol child of the product data.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")> _
    Public Class DatosProductoAlmDepTypeDatosAlcohol


        Private gradoAlcoholicoField As Decimal

        ''' <summary>
        ''' XmlSerializer ties a member named XxxSpecified to the member Xxx. When the flag is
        ''' False, Xxx is not written, and after reading the flag is True only if the element was
        ''' present.
        ''' </summary>
        Private gradoAlcoholicoFieldSpecified As Boolean

        Private cantidadAbsolutaField As Decimal

        Private cantidadAbsolutaFieldSpecified As Boolean

        Private datosEnvaseField As DatosEnvaseType

        ''' <summary>
        ''' Setting this alone puts nothing in the XML. For example, GradoAlcoholico = 12.5 with
        ''' GradoAlcoholicoSpecified still False writes no element, so both must be set.
        ''' </summary>
        Public Property GradoAlcoholico() As Decimal
            Get
                Return Me.gradoAlcoholicoField
            End Get
            Set(ByVal value As Decimal)
                Me.gradoAlcoholicoField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag from being written as an element of its own. The serializer
        ''' still uses it because of the Specified name suffix.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property GradoAlcoholicoSpecified() As Boolean
            Get
                Return Me.gradoAlcoholicoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.gradoAlcoholicoFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Follows the same rule as GradoAlcoholico: it is written only while
        ''' CantidadAbsolutaSpecified is True.
        ''' </summary>
        Public Property CantidadAbsoluta() As Decimal
            Get
                Return Me.cantidadAbsolutaField
            End Get
            Set(ByVal value As Decimal)
                Me.cantidadAbsolutaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CantidadAbsolutaSpecified() As Boolean
            Get
                Return Me.cantidadAbsolutaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cantidadAbsolutaFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Container data nested inside the alcohol group. It is left out when Nothing.
        ''' </summary>
        Public Property DatosEnvase() As DatosEnvaseType
            Get
                Return Me.datosEnvaseField
            End Get
            Set(ByVal value As DatosEnvaseType)
                Me.datosEnvaseField = value
            End Set
        End Property


    End Class

    ''' <summary>
    ''' Container description. The type is a plain string, while capacity and count are optional
    ''' decimals, each controlled by its own Specified flag.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")> _
    Public Class DatosEnvaseType


        Private tipoEnvaseField As String

        Private capacidadEnvaseField As Decimal

        Private capacidadEnvaseFieldSpecified As Boolean

        ''' <summary>
        ''' The container count is held as a Decimal rather than an integer, so fractional values
        ''' pass through unchanged.
        ''' </summary>
        Private numeroEnvasesField As Decimal

        Private numeroEnvasesFieldSpecified As Boolean

        Public Property TipoEnvase() As String
            Get
                Return Me.tipoEnvaseField
            End Get
            Set(ByVal value As String)
                Me.tipoEnvaseField = value
            End Set
        End Property

        ''' <summary>
        ''' Written only while CapacidadEnvaseSpecified is True, whatever value is stored here.
        ''' </summary>
        Public Property CapacidadEnvase() As Decimal
            Get
                Return Me.capacidadEnvaseField
            End Get
            Set(ByVal value As Decimal)
                Me.capacidadEnvaseField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CapacidadEnvaseSpecified() As Boolean
            Get
                Return Me.capacidadEnvaseFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.capacidadEnvaseFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Written only while NumeroEnvasesSpecified is True. Leaving the flag False sends no
        ''' count, which is different from sending 0.
        ''' </summary>
        Public Property NumeroEnvases() As Decimal
            Get
                Return Me.numeroEnvasesField
            End Get
            Set(ByVal value As Decimal)
                Me.numeroEnvasesField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property NumeroEnvasesSpecified() As Boolean
            Get
                Return Me.numeroEnvasesFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.numeroEnvasesFieldSpecified = value
            End Set
        End Property


    End Class

    ''' <summary>
    ''' Tobacco details: four optional decimals, each paired with a Specified flag, plus one string
    ''' that is written only when it is not Nothing.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")> _
    Public Class DatosTabacoType


        Private pesoBrutoField As Decimal

        Private pesoBrutoFieldSpecified As Boolean

        Private valorGlobalTabacoField As Decimal

        Private valorGlobalTabacoFieldSpecified As Boolean

        Private precioVentaPublicoField As Decimal

        Private precioVentaPublicoFieldSpecified As Boolean

        Private contenidoUnidadVentaField As Decimal

        Private contenidoUnidadVentaFieldSpecified As Boolean

        Private descripcionUnidadVentaField As String

        ''' <summary>
        ''' Written only while PesoBrutoSpecified is True.
        ''' </summary>
        Public Property PesoBruto() As Decimal
            Get
                Return Me.pesoBrutoField
            End Get
            Set(ByVal value As Decimal)
                Me.pesoBrutoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property PesoBrutoSpecified() As Boolean
            Get
                Return Me.pesoBrutoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.pesoBrutoFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Written only while ValorGlobalTabacoSpecified is True.
        ''' </summary>
        Public Property ValorGlobalTabaco() As Decimal
            Get
                Return Me.valorGlobalTabacoField
            End Get
            Set(ByVal value As Decimal)
                Me.valorGlobalTabacoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ValorGlobalTabacoSpecified() As Boolean
            Get
                Return Me.valorGlobalTabacoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.valorGlobalTabacoFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Written only while PrecioVentaPublicoSpecified is True.
        ''' </summary>
        Public Property PrecioVentaPublico() As Decimal
            Get
                Return Me.precioVentaPublicoField
            End Get
            Set(ByVal value As Decimal)
                Me.precioVentaPublicoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property PrecioVentaPublicoSpecified() As Boolean
            Get
                Return Me.precioVentaPublicoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.precioVentaPublicoFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Written only while ContenidoUnidadVentaSpecified is True.
        ''' </summary>
        Public Property ContenidoUnidadVenta() As Decimal
            Get
                Return Me.contenidoUnidadVentaField
            End Get
            Set(ByVal value As Decimal)
                Me.contenidoUnidadVentaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ContenidoUnidadVentaSpecified() As Boolean
            Get
                Return Me.contenidoUnidadVentaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.contenidoUnidadVentaFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' No Specified flag is needed because a Nothing string already leaves the element out.
        ''' </summary>
        Public Property DescripcionUnidadVenta() As String
            Get
                Return Me.descripcionUnidadVentaField
            End Get
            Set(ByVal value As String)
                Me.descripcionUnidadVentaField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Header of a reply: a message identifier plus establishment and presentation data, read from
    ''' the Cabeceras schema namespace.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Cabeceras.xsd")> _
    Public Class CabeceraMensajeTypeResponse


        Private identificadorMensajeField As String

        Private datosEstablecimientoField As DatosEstablecimientoType

        Private datosPresentacionField As DatosPresentacionType

        ''' <summary>
        ''' IsNullable makes a Nothing value travel as an element marked xsi:nil="true" instead of
        ''' being omitted. On reading, a nil element becomes Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property IdentificadorMensaje() As String
            Get
                Return Me.identificadorMensajeField
            End Get
            Set(ByVal value As String)
                Me.identificadorMensajeField = value
            End Set
        End Property

        ''' <summary>
        ''' The type is declared outside this file. This class only passes the value through.
        ''' </summary>
        Public Property DatosEstablecimiento() As DatosEstablecimientoType
            Get
                Return Me.datosEstablecimientoField
            End Get
            Set(ByVal value As DatosEstablecimientoType)
                Me.datosEstablecimientoField = value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacionType
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacionType)
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Anonymous inline type for the DatosPresentadorSolicitud child, carrying two strings that are
    ''' omitted when Nothing.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Cabeceras.xsd")> _
    Public Class DatosPresentacionTypeDatosPresentadorSolicitud


        Private nIFPrField As String

        Private razonSocialPrField As String

        Public Property NIFPr() As String
            Get
                Return Me.nIFPrField
            End Get
            Set(ByVal value As String)
                Me.nIFPrField = value
            End Set
        End Property

        Public Property RazonSocialPr() As String
            Get
                Return Me.razonSocialPrField
            End Get
            Set(ByVal value As String)
                Me.razonSocialPrField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Presentation data of a reply: a timestamp, the CSV string and optional presenter data.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Cabeceras.xsd")> _
    Public Class DatosPresentacionType

        Private fechaPresentacionField As Date

        Private cSVField As String

        Private datosPresentadorSolicitudField As DatosPresentacionTypeDatosPresentadorSolicitud

        ''' <summary>
        ''' Has no DataType, so unlike the dates in DatosFechaType it travels as a full date-time
        ''' with its time of day. It has no Specified flag, so it is always written, as
        ''' Date.MinValue if never set.
        ''' </summary>
        Public Property FechaPresentacion() As Date
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As Date)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property

        ''' <summary>
        ''' Presenter data. It stays Nothing when the reply does not contain it.
        ''' </summary>
        Public Property DatosPresentadorSolicitud() As DatosPresentacionTypeDatosPresentadorSolicitud
            Get
                Return Me.datosPresentadorSolicitudField
            End Get
            Set(ByVal value As DatosPresentacionTypeDatosPresentadorSolicitud)
                Me.datosPresentadorSolicitudField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Record dates: one required date and one optional date with a Specified flag.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")> _
    Public Class DatosFechaType


        Private fechaMovimientoField As Date

        Private fechaRegistroContableField As Date

        Private fechaRegistroContableFieldSpecified As Boolean

        ''' <summary>
        ''' DataType "date" writes only the calendar day. A value holding 14:30 on some day is sent
        ''' as that day alone, and reading gives midnight. It has no Specified flag, so it is always
        ''' written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
        Public Property FechaMovimiento() As Date
            Get
                Return Me.fechaMovimientoField
            End Get
            Set(ByVal value As Date)
                Me.fechaMovimientoField = value
            End Set
        End Property

        ''' <summary>
        ''' Also sent as a date only. It is written only while FechaRegistroContableSpecified is
        ''' True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
        Public Property FechaRegistroContable() As Date
            Get
                Return Me.fechaRegistroContableField
            End Get
            Set(ByVal value As Date)
                Me.fechaRegistroContableField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FechaRegistroContableSpecified() As Boolean
            Get
                Return Me.fechaRegistroContableFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.fechaRegistroContableFieldSpecified = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Movement data. TipoMovimiento and Regimen are sent as nil when Nothing, while
    ''' DiferenciasDeMenos is simply omitted when Nothing.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")> _
    Public Class DatosMovimientoType
        Private tipoMovimientoField As String

        Private diferenciasDeMenosField As String

        Private regimenField As String

        ''' <summary>
        ''' Nillable: a Nothing value is sent as an explicit nil element, not left out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property TipoMovimiento() As String
            Get
                Return Me.tipoMovimientoField
            End Get
            Set(ByVal value As String)
                Me.tipoMovimientoField = value
            End Set
        End Property

        Public Property DiferenciasDeMenos() As String
            Get
                Return Me.diferenciasDeMenosField
            End Get
            Set(ByVal value As String)
                Me.diferenciasDeMenosField = value
            End Set
        End Property

        ''' <summary>
        ''' Nillable in the same way as TipoMovimiento.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property Regimen() As String
            Get
                Return Me.regimenField
            End Get
            Set(ByVal value As String)
                Me.regimenField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Counterparty data made of four plain strings. Each one is omitted when Nothing, since none
    ''' is marked nillable.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")> _
    Public Class DatosOrigenDestinoType


        Private oD_TipDocumentoIdentField As String

        Private oD_NUMDocumentoIdentField As String

        Private oD_RazonSocialField As String

        Private oD_SYNOLOR_SeedField As String

        Public Property OD_TipDocumentoIdent() As String
            Get
                Return Me.oD_TipDocumentoIdentField
            End Get
            Set(ByVal value As String)
                Me.oD_TipDocumentoIdentField = value
            End Set
        End Property

        Public Property OD_NUMDocumentoIdent() As String
            Get
                Return Me.oD_NUMDocumentoIdentField
            End Get
            Set(ByVal value As String)
                Me.oD_NUMDocumentoIdentField = value
            End Set
        End Property

        Public Property OD_RazonSocial() As String
            Get
                Return Me.oD_RazonSocialField
            End Get
            Set(ByVal value As String)
                Me.oD_RazonSocialField = value
            End Set
        End Property

        Public Property OD_SYNOLOR_Seed() As String
            Get
                Return Me.oD_SYNOLOR_SeedField
            End Get
            Set(ByVal value As String)
                Me.oD_SYNOLOR_SeedField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Data of the party that bears the charge, as three optional strings that are omitted when
    ''' Nothing.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")> _
    Public Class DatosRepercusionType


        Private rEP_TipDocumentoIdentField As String

        Private rEP_NUMDocumentoIdentField As String

        Private rEP_RazonSocialField As String

        Public Property REP_TipDocumentoIdent() As String
            Get
                Return Me.rEP_TipDocumentoIdentField
            End Get
            Set(ByVal value As String)
                Me.rEP_TipDocumentoIdentField = value
            End Set
        End Property

        Public Property REP_NUMDocumentoIdent() As String
            Get
                Return Me.rEP_NUMDocumentoIdentField
            End Get
            Set(ByVal value As String)
                Me.rEP_NUMDocumentoIdentField = value
            End Set
        End Property

        Public Property REP_RazonSocial() As String
            Get
                Return Me.rEP_RazonSocialField
            End Get
            Set(ByVal value As String)
                Me.rEP_RazonSocialField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Supporting-document data. Both strings are nillable, so Nothing is sent as an explicit nil
    ''' element.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")> _
    Public Class DatosJustificanteType

        Private tipoJustificanteField As String

        Private numJustificanteField As String

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property TipoJustificante() As String
            Get
                Return Me.tipoJustificanteField
            End Get
            Set(ByVal value As String)
                Me.tipoJustificanteField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property NumJustificante() As String
            Get
                Return Me.numJustificanteField
            End Get
            Set(ByVal value As String)
                Me.numJustificanteField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' One record, put together from the Datos* groups in this file. Each group that is Nothing is
    ''' left out, except Observaciones, which is sent as nil.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/altas/alm/IESM1V1Ent.xsd")> _
    Public Class AsientoSM1TyPe


        Private datosIdentificativosAsientoField As AsientoSM1TyPeDatosIdentificativosAsiento

        Private datosFechaField As DatosFechaType

        Private datosMovimientoField As DatosMovimientoType

        Private datosJustificanteField As DatosJustificanteType

        Private datosOrigenDestinoField As DatosOrigenDestinoType

        Private datosRepercusionField As DatosRepercusionType

        ''' <summary>
        ''' Product group. Its alcohol and tobacco subgroups decide which optional product details
        ''' are sent.
        ''' </summary>
        Private datosProductoField As DatosProductoAlmDepType

        Private observacionesField As String

        Public Property DatosIdentificativosAsiento() As AsientoSM1TyPeDatosIdentificativosAsiento
            Get
                Return Me.datosIdentificativosAsientoField
            End Get
            Set(ByVal value As AsientoSM1TyPeDatosIdentificativosAsiento)
                Me.datosIdentificativosAsientoField = value
            End Set
        End Property

        Public Property DatosFecha() As DatosFechaType
            Get
                Return Me.datosFechaField
            End Get
            Set(ByVal value As DatosFechaType)
                Me.datosFechaField = value
            End Set
        End Property

        Public Property DatosMovimiento() As DatosMovimientoType
            Get
                Return Me.datosMovimientoField
            End Get
            Set(ByVal value As DatosMovimientoType)
                Me.datosMovimientoField = value
            End Set
        End Property

        Public Property DatosJustificante() As DatosJustificanteType
            Get
                Return Me.datosJustificanteField
            End Get
            Set(ByVal value As DatosJustificanteType)
                Me.datosJustificanteField = value
            End Set
        End Property

        Public Property DatosOrigenDestino() As DatosOrigenDestinoType
            Get
                Return Me.datosOrigenDestinoField
            End Get
            Set(ByVal value As DatosOrigenDestinoType)
                Me.datosOrigenDestinoField = value
            End Set
        End Property

        Public Property DatosRepercusion() As DatosRepercusionType
            Get
                Return Me.datosRepercusionField
            End Get
            Set(ByVal value As DatosRepercusionType)
                Me.datosRepercusionField = value
            End Set
        End Property

        Public Property DatosProducto() As DatosProductoAlmDepType
            Get
                Return Me.datosProductoField
            End Get
            Set(ByVal value As DatosProductoAlmDepType)
                Me.datosProductoField = value
            End Set
        End Property

        ''' <summary>
        ''' Nillable, so an empty remark slot is still sent as a nil element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property Observaciones() As String
            Get
                Return Me.observacionesField
            End Get
            Set(ByVal value As String)
                Me.observacionesField = value
            End Set
        End Property


    End Class

    ''' <summary>
    ''' Anonymous inline type for a record's identifying numbers. Both strings are sent as nil
    ''' elements when Nothing.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sie.araba.eus/documentos/v1/altas/alm/IESM1V1Ent.xsd")> _
    Public Class AsientoSM1TyPeDatosIdentificativosAsiento


        Private numReferenciaInternoField As String

        Private numAsientoPrevioField As String

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property NumReferenciaInterno() As String
            Get
                Return Me.numReferenciaInternoField
            End Get
            Set(ByVal value As String)
                Me.numReferenciaInternoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property NumAsientoPrevio() As String
            Get
                Return Me.numAsientoPrevioField
            End Get
            Set(ByVal value As String)
                Me.numAsientoPrevioField = value
            End Set
        End Property


    End Class

    ''' <summary>
    ''' Result carrier for the asynchronous call. It wraps the raw result array together with the
    ''' error, cancel flag and user state coming from the base protocol.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class IESM1V1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Raw result array from the SOAP call. Element 0 holds the deserialized reply.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend, so only code in this assembly can build one. The completion handler of the proxy
        ''' creates it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' The getter throws instead of returning when the call failed or was cancelled, so
        ''' handlers should check Error and Cancelled first.
        ''' </summary>
        Public ReadOnly Property Result() As IESM1V1SalType
            Get
                ' The base class throws TargetInvocationException wrapping Error when the call
                ' failed, and InvalidOperationException when it was cancelled. The cast below runs
                ' only for a successful call.
                Me.RaiseExceptionIfNecessary()
                ' Index 0 is the return value of the SOAP operation, in the same layout that the
                ' synchronous IESM1V1 method reads.
                Return CType(Me.results(0), IESM1V1SalType)
            End Get
        End Property
    End Class

End Namespace

Namespace ImpuestosAlmacenesSuministro

    ''' <summary>
    ''' SOAP client for the IESM1V1 operation. It offers a blocking call and an event-based
    ''' asynchronous call, and it manages default credentials when the endpoint is on the local
    ''' machine.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Web.Services.WebServiceBindingAttribute(Name:="IESM1V1SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/altas/alm/IESM1V1.wsdl")> _
    Public Class IESM1V1Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Callback created on the first asynchronous call and reused for every later call, so each
        ''' completion goes through OnIESM1V1OperationCompleted.
        ''' </summary>
        Private IESM1V1OperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' True once the caller, or the constructor for a non-local endpoint, has settled the
        ''' credentials choice. While it is False, the Url setter may switch default credentials
        ''' off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        Public Sub New()
            MyBase.New()
            ' Reads the endpoint from application settings through the shadowed Url setter, so the
            ' local-endpoint check there also runs now.
            Me.Url = My.MySettings.Default.Expertis_Business_BodegaSilicie_ImpuestosAlmacenes_IESM1V1Service
            ' For a local endpoint, default credentials are switched on. The flag is then reset to
            ' False because the UseDefaultCredentials setter just set it to True. If the reset
            ' came first, later URL changes could no longer undo this automatic choice.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local endpoint counts as settled, so a later Url change never switches
                ' credentials off automatically.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub


        ''' <summary>
        ''' Shadows the base Url so that moving from a local endpoint to a remote one can undo
        ''' automatically enabled default credentials.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set(ByVal value As String)
                ' Turns default credentials off only if all three hold: the old URL is local, the
                ' caller never set credentials, and the new URL is not local. It writes through
                ' MyBase so the explicit flag stays unchanged.
                If (Me.IsLocalFileSystemWebService(MyBase.Url) = true AndAlso Me.useDefaultCredentialsSetExplicitly = false AndAlso Me.IsLocalFileSystemWebService(value) = false) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' Shadowed so that every assignment by a caller is recorded as an explicit choice, which
        ''' the Url setter will not override afterwards.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set(ByVal value As Boolean)
                MyBase.UseDefaultCredentials = value
                ' After this runs, the Url setter never changes UseDefaultCredentials again for
                ' this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        ''' <summary>
        ''' Raised on completion of IESM1V1Async. Handlers read the reply through the Result
        ''' property of the event arguments.
        ''' </summary>
        Public Event IESM1V1Completed As IESM1V1CompletedEventHandler

        ''' <summary>
        ''' With Literal use and Bare style, the request object itself becomes the SOAP body element
        ''' with no wrapper element. The SOAP action is sent as an empty string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)> _
        Public Function IESM1V1(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/altas/alm/IESM1V1Ent.xsd")> ByVal IESM1V1Ent As IESM1V1Ent) As <System.Xml.Serialization.XmlElementAttribute("IESM1V1Sal", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/altas/alm/IESM1V1.wsdl")> IESM1V1SalType
            ' Blocks until the reply arrives. Transport errors and SOAP faults come back as
            ' exceptions thrown by Invoke, not as return values.
            Dim results() As Object = Me.Invoke("IESM1V1", New Object() {IESM1V1Ent})
            ' Element 0 of the result array is the deserialized IESM1V1SalType. Its Item still has
            ' to be checked for an error reply.
            Return CType(results(0), IESM1V1SalType)
        End Function

        ''' <summary>
        ''' Convenience overload that passes Nothing as user state. CancelAsync can then target this
        ''' call only by passing Nothing.
        ''' </summary>
        Public Overloads Sub IESM1V1Async(ByVal IESM1V1Ent As IESM1V1Ent)
            Me.IESM1V1Async(IESM1V1Ent, Nothing)
        End Sub

        Public Overloads Sub IESM1V1Async(ByVal IESM1V1Ent As IESM1V1Ent, ByVal userState As Object)
            ' Creates the callback delegate only once, so repeated calls do not allocate a new
            ' delegate each time.
            If (Me.IESM1V1OperationCompleted Is Nothing) Then
                Me.IESM1V1OperationCompleted = AddressOf Me.OnIESM1V1OperationCompleted
            End If
            ' Returns at once. When the call finishes, the base class invokes the cached callback
            ' with InvokeCompletedEventArgs, and userState is passed through unchanged.
            Me.InvokeAsync("IESM1V1", New Object() {IESM1V1Ent}, Me.IESM1V1OperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Turns the base completion arguments into IESM1V1CompletedEventArgs and raises the public
        ''' event.
        ''' </summary>
        Private Sub OnIESM1V1OperationCompleted(ByVal arg As Object)
            ' IESM1V1CompletedEvent is the hidden backing field that Visual Basic creates for the
            ' event. It is Nothing when no handler is attached, and then the result is dropped
            ' without notice.
            If (Not (Me.IESM1V1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors are not thrown here. They travel inside the event arguments and appear
                ' only when a handler reads Result.
                RaiseEvent IESM1V1Completed(Me, New IESM1V1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Cancels the pending asynchronous call started with the same userState. A cancelled call
        ''' still raises the completion event, with Cancelled set.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Decides whether a URL points to a service on this machine. The constructor and the Url
        ''' setter use it to manage default credentials.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing URL is treated as not local and never reaches the Uri constructor.
            If ((url Is Nothing) OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The System.Uri constructor throws UriFormatException for a relative or malformed
            ' string, and this method does not catch it.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Local means the host equals "localHost" in any letter case and the port is 1024 or
            ' higher. For example, host LOCALHOST on port 8080 counts as local, while the same
            ' host on default port 80, or another machine name on any port, does not.
            If ((wsUri.Port >= 1024) AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

End Namespace
