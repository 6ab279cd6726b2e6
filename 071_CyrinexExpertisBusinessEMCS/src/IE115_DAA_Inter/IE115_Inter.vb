' Plain data classes that XmlSerializer maps to and from the XML of an IE115 message schema.
' PartidaTipo is the richest node: it holds repeated EmpaquetadoExtTipo and EmpaquetadoIntTipo
' entries and one ProductoVitivinicolaTipo. The transport, document and authority classes hold
' only strings and a date, and KeyValueType carries a key in the W3C XML Signature namespace.
' Every property only reads or writes its backing field, so there is no validation, no shared
' state and no required call order, and the serialization attributes decide what appears in the
' XML. Option Compare Text only affects VB string comparison operators, and this file uses none.
Option Compare Text

Imports System.Xml
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Web.Services.Description
Imports System.Xml.Schema
Imports System.CodeDom.Compiler
Imports System.Security.Permissions

Namespace IE115_DAA_Inter


    ''' <summary>
    ''' Serializable allows runtime serialization of instances, and DebuggerStepThrough makes the
    ''' debugger step over these accessors. The XmlType namespace puts this type in the XML
    ''' Signature namespace, while every other class in the file shares one schema namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#")> _
    Public Class KeyValueType

        ''' <summary>
        ''' Holds the single key child element. When writing, its runtime type picks the element
        ''' name: an RSAKeyValueType instance is written as RSAKeyValue and a DSAKeyValueType
        ''' instance as DSAKeyValue.
        ''' </summary>
        Private itemField As Object

        ''' <summary>
        ''' Backing store for text nodes mixed in with the key child. Nothing means no text is
        ''' written.
        ''' </summary>
        Private textField() As String

        ''' <summary>
        ''' The two XmlElement entries map element names to types. XmlAnyElement takes any other
        ''' child element, which arrives in Item as an XmlElement rather than a typed key object, so
        ''' callers must check the runtime type before casting.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RSAKeyValue", GetType(RSAKeyValueType)),  _
         System.Xml.Serialization.XmlElementAttribute("DSAKeyValue", GetType(DSAKeyValueType)),  _
         System.Xml.Serialization.XmlAnyElementAttribute()> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlText gathers the character content of the KeyValue element, such as whitespace around
        ''' the key child, into this array as separate strings rather than one joined value.
        ''' </summary>
        <System.Xml.Serialization.XmlTextAttribute()> _
        Public Property Text() As String()
            Get
                Return Me.textField
            End Get
            Set(ByVal value As String())
                Me.textField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Groups the details written under the ProductoVitivinicola element of a PartidaTipo. If that
    ''' property is left Nothing, the whole element is omitted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
       System.SerializableAttribute(), _
       System.Diagnostics.DebuggerStepThroughAttribute(), _
       System.ComponentModel.DesignerCategoryAttribute("code"), _
       System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es" & _
        "/aeat/dit/adu/adi0/emcs/sw/Ie115V1Ent.xsd")> _
    Public Class ProductoVitivinicolaTipo

        ''' <summary>
        ''' The plain String fields have no DataType, so they map to xs:string. A Nothing value
        ''' omits the element instead of writing an empty one.
        ''' </summary>
        Private categoriaField As String

        Private zonaField As String

        Private tercerPaisOrigenField As String

        Private variedadUvaField As String

        Private anadaVinoField As String

        Private operacionesVinoField() As String

        Public Property Categoria() As String
            Get
                Return Me.categoriaField
            End Get
            Set(ByVal value As String)
                Me.categoriaField = value
            End Set
        End Property

        Public Property Zona() As String
            Get
                Return Me.zonaField
            End Get
            Set(ByVal value As String)
                Me.zonaField = value
            End Set
        End Property

        Public Property TercerPaisOrigen() As String
            Get
                Return Me.tercerPaisOrigenField
            End Get
            Set(ByVal value As String)
                Me.tercerPaisOrigenField = value
            End Set
        End Property

        ''' <summary>
        ''' DataType token marks the schema type as xs:token. The value is still an ordinary String,
        ''' and Nothing omits the element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property VariedadUva() As String
            Get
                Return Me.variedadUvaField
            End Get
            Set(ByVal value As String)
                Me.variedadUvaField = value
            End Set
        End Property

        ''' <summary>
        ''' Kept as a token string rather than a number, so the text is passed through as given and
        ''' never parsed or reformatted by the serializer.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property AnadaVino() As String
            Get
                Return Me.anadaVinoField
            End Get
            Set(ByVal value As String)
                Me.anadaVinoField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlArrayItem writes an OperacionesVino wrapper element with one CodigoOperacion child
        ''' per string. IsNullable False means Nothing entries get no xsi:nil child. A Nothing array
        ''' writes no wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("CodigoOperacion", IsNullable:=False)> _
        Public Property OperacionesVino() As String()
            Get
                Return Me.operacionesVinoField
            End Get
            Set(ByVal value As String())
                Me.operacionesVinoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One inner packaging entry, repeated under PartidaTipo.EmpaquetadoInterno. It matches
    ''' EmpaquetadoExtTipo except that it has no PrecintoComercial.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
       System.SerializableAttribute(), _
       System.Diagnostics.DebuggerStepThroughAttribute(), _
       System.ComponentModel.DesignerCategoryAttribute("code"), _
       System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es" & _
        "/aeat/dit/adu/adi0/emcs/sw/Ie115V1Ent.xsd")> _
    Public Class EmpaquetadoIntTipo

        Private tipoEnvaseField As String

        ''' <summary>
        ''' Decimal is a value type and cannot be Nothing, so whether it appears in the XML is
        ''' tracked by the Specified flag that follows.
        ''' </summary>
        Private numeroEnvasesField As Decimal

        ''' <summary>
        ''' XmlSerializer writes NumeroEnvases only when this flag is True. When reading, it sets
        ''' the flag to True if the element was present and leaves it False otherwise.
        ''' </summary>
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
        ''' Setting this alone does not put it in the output. For example, NumeroEnvases = 4 with
        ''' NumeroEnvasesSpecified still False writes no NumeroEnvases element; setting the flag to
        ''' True writes the value 4.
        ''' </summary>
        Public Property NumeroEnvases() As Decimal
            Get
                Return Me.numeroEnvasesField
            End Get
            Set(ByVal value As Decimal)
                Me.numeroEnvasesField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer still finds it by its
        ''' name, the property name plus Specified, and that naming must be kept if the property is
        ''' renamed.
        ''' </summary>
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
    ''' One outer packaging entry, repeated under PartidaTipo.EmpaquetadoExterno. Its count follows
    ''' the same Specified rule as in EmpaquetadoIntTipo.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
       System.SerializableAttribute(), _
       System.Diagnostics.DebuggerStepThroughAttribute(), _
       System.ComponentModel.DesignerCategoryAttribute("code"), _
       System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es" & _
        "/aeat/dit/adu/adi0/emcs/sw/Ie115V1Ent.xsd")> _
    Public Class EmpaquetadoExtTipo

        Private tipoEnvaseField As String

        Private numeroEnvasesField As Decimal

        Private numeroEnvasesFieldSpecified As Boolean

        ''' <summary>
        ''' The only string here typed as a token. Nothing omits the element.
        ''' </summary>
        Private precintoComercialField As String

        Public Property TipoEnvase() As String
            Get
                Return Me.tipoEnvaseField
            End Get
            Set(ByVal value As String)
                Me.tipoEnvaseField = value
            End Set
        End Property

        Public Property NumeroEnvases() As Decimal
            Get
                Return Me.numeroEnvasesField
            End Get
            Set(ByVal value As Decimal)
                Me.numeroEnvasesField = value
            End Set
        End Property

        ''' <summary>
        ''' Must be set to True together with NumeroEnvases, or the count is dropped from the
        ''' written XML even when it is non-zero.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property NumeroEnvasesSpecified() As Boolean
            Get
                Return Me.numeroEnvasesFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.numeroEnvasesFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property PrecintoComercial() As String
            Get
                Return Me.precintoComercialField
            End Get
            Set(ByVal value As String)
                Me.precintoComercialField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One line item of the message and the root of the nested packaging and product data in this
    ''' file. Scalar values sit next to optional Decimal values that have Specified companions, and
    ''' repeated child entries are held in arrays.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es" & _
        "/aeat/dit/adu/adi0/emcs/sw/Ie115V1Ent.xsd")> _
    Public Class PartidaTipo

        Private numeroPartidaField As String

        Private epigrafeField As String

        Private codigoNcField As String

        ''' <summary>
        ''' Unlike the optional Decimal values below, Cantidad has no Specified companion, so it is
        ''' always written. An instance that was never filled in writes 0.
        ''' </summary>
        Private cantidadField As Decimal

        Private unidadField As UnidadTipo

        ''' <summary>
        ''' PesoBruto is always written as well, because it has no Specified flag. A default
        ''' instance writes 0.
        ''' </summary>
        Private pesoBrutoField As Decimal

        Private valorTabacoField As Decimal

        ''' <summary>
        ''' This flag and the three like it (alcohol, plato, density) control whether their Decimal
        ''' is written. Only these four Decimal values in PartidaTipo are optional.
        ''' </summary>
        Private valorTabacoFieldSpecified As Boolean

        Private gradoAlcoholicoField As Decimal

        Private gradoAlcoholicoFieldSpecified As Boolean

        Private gradoPlatoField As Decimal

        Private gradoPlatoFieldSpecified As Boolean

        Private densidadField As Decimal

        Private densidadFieldSpecified As Boolean

        Private marcasFiscalesField As FlagTipo

        Private descripcionComercialField As String

        Private marcadoresField As String

        ''' <summary>
        ''' The two packaging arrays are Nothing on a new instance. Nothing writes no element, and
        ''' an empty array also writes none.
        ''' </summary>
        Private empaquetadoExternoField() As EmpaquetadoExtTipo

        Private empaquetadoInternoField() As EmpaquetadoIntTipo

        Private productoVitivinicolaField As ProductoVitivinicolaTipo

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property NumeroPartida() As String
            Get
                Return Me.numeroPartidaField
            End Get
            Set(ByVal value As String)
                Me.numeroPartidaField = value
            End Set
        End Property

        Public Property Epigrafe() As String
            Get
                Return Me.epigrafeField
            End Get
            Set(ByVal value As String)
                Me.epigrafeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property CodigoNc() As String
            Get
                Return Me.codigoNcField
            End Get
            Set(ByVal value As String)
                Me.codigoNcField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlSerializer formats Decimal values with invariant culture, so 1234.5 is written as
        ''' 1234.5 on every machine, never with a comma as the decimal separator.
        ''' </summary>
        Public Property Cantidad() As Decimal
            Get
                Return Me.cantidadField
            End Get
            Set(ByVal value As Decimal)
                Me.cantidadField = value
            End Set
        End Property

        Public Property Unidad() As UnidadTipo
            Get
                Return Me.unidadField
            End Get
            Set(ByVal value As UnidadTipo)
                Me.unidadField = value
            End Set
        End Property

        Public Property PesoBruto() As Decimal
            Get
                Return Me.pesoBrutoField
            End Get
            Set(ByVal value As Decimal)
                Me.pesoBrutoField = value
            End Set
        End Property

        Public Property ValorTabaco() As Decimal
            Get
                Return Me.valorTabacoField
            End Get
            Set(ByVal value As Decimal)
                Me.valorTabacoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ValorTabacoSpecified() As Boolean
            Get
                Return Me.valorTabacoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.valorTabacoFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' For example, to write 12.5, set GradoAlcoholico = 12.5 and GradoAlcoholicoSpecified =
        ''' True. Reading XML that has the element sets both properties.
        ''' </summary>
        Public Property GradoAlcoholico() As Decimal
            Get
                Return Me.gradoAlcoholicoField
            End Get
            Set(ByVal value As Decimal)
                Me.gradoAlcoholicoField = value
            End Set
        End Property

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
        ''' Set GradoPlatoSpecified to True with this value, or it is left out of the XML.
        ''' </summary>
        Public Property GradoPlato() As Decimal
            Get
                Return Me.gradoPlatoField
            End Get
            Set(ByVal value As Decimal)
                Me.gradoPlatoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property GradoPlatoSpecified() As Boolean
            Get
                Return Me.gradoPlatoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.gradoPlatoFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Set DensidadSpecified to True with this value, or it is left out of the XML.
        ''' </summary>
        Public Property Densidad() As Decimal
            Get
                Return Me.densidadField
            End Get
            Set(ByVal value As Decimal)
                Me.densidadField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property DensidadSpecified() As Boolean
            Get
                Return Me.densidadFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.densidadFieldSpecified = value
            End Set
        End Property

        Public Property MarcasFiscales() As FlagTipo
            Get
                Return Me.marcasFiscalesField
            End Get
            Set(ByVal value As FlagTipo)
                Me.marcasFiscalesField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property DescripcionComercial() As String
            Get
                Return Me.descripcionComercialField
            End Get
            Set(ByVal value As String)
                Me.descripcionComercialField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property Marcadores() As String
            Get
                Return Me.marcadoresField
            End Get
            Set(ByVal value As String)
                Me.marcadoresField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlElement on an array removes the wrapper. Three entries become three sibling
        ''' EmpaquetadoExterno elements directly inside the partida, which differs from the wrapped
        ''' OperacionesVino list.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("EmpaquetadoExterno")> _
        Public Property EmpaquetadoExterno() As EmpaquetadoExtTipo()
            Get
                Return Me.empaquetadoExternoField
            End Get
            Set(ByVal value As EmpaquetadoExtTipo())
                Me.empaquetadoExternoField = value
            End Set
        End Property

        ''' <summary>
        ''' Flattened like EmpaquetadoExterno, so each EmpaquetadoIntTipo becomes its own
        ''' EmpaquetadoInterno element with no enclosing list element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("EmpaquetadoInterno")> _
        Public Property EmpaquetadoInterno() As EmpaquetadoIntTipo()
            Get
                Return Me.empaquetadoInternoField
            End Get
            Set(ByVal value As EmpaquetadoIntTipo())
                Me.empaquetadoInternoField = value
            End Set
        End Property

        ''' <summary>
        ''' A single nested object rather than an array. Nothing omits the whole
        ''' ProductoVitivinicola block.
        ''' </summary>
        Public Property ProductoVitivinicola() As ProductoVitivinicolaTipo
            Get
                Return Me.productoVitivinicolaField
            End Get
            Set(ByVal value As ProductoVitivinicolaTipo)
                Me.productoVitivinicolaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Three optional string codes with no DataType, so each maps to xs:string. Any code left
    ''' Nothing is omitted from the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es" & _
        "/aeat/dit/adu/adi0/emcs/sw/Ie115V1Ent.xsd")> _
    Public Class AutoridadAgroalimentariaTipo

        Private codigoAutoridadExpedicionField As String

        Private codigoAutoridadDestinoField As String

        Private cesionInformacionField As String

        Public Property CodigoAutoridadExpedicion() As String
            Get
                Return Me.codigoAutoridadExpedicionField
            End Get
            Set(ByVal value As String)
                Me.codigoAutoridadExpedicionField = value
            End Set
        End Property

        Public Property CodigoAutoridadDestino() As String
            Get
                Return Me.codigoAutoridadDestinoField
            End Get
            Set(ByVal value As String)
                Me.codigoAutoridadDestinoField = value
            End Set
        End Property

        Public Property CesionInformacion() As String
            Get
                Return Me.cesionInformacionField
            End Get
            Set(ByVal value As String)
                Me.cesionInformacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Describes one supporting document. Three strings can be omitted by leaving them Nothing, but
    ''' the issue date can never be omitted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es" & _
       "/aeat/dit/adu/adi0/emcs/sw/Ie115V1Ent.xsd")> _
    Public Class DocumentosCertificadosTipo

        Private tipoDocumentoField As String

        Private numeroDocumentoField As String

        ''' <summary>
        ''' Date is a value type with no Specified companion, so FechaEmision is always written. If
        ''' it is never assigned, it is written as 0001-01-01.
        ''' </summary>
        Private fechaEmisionField As Date

        Private organismoEmisorField As String

        Public Property TipoDocumento() As String
            Get
                Return Me.tipoDocumentoField
            End Get
            Set(ByVal value As String)
                Me.tipoDocumentoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property NumeroDocumento() As String
            Get
                Return Me.numeroDocumentoField
            End Get
            Set(ByVal value As String)
                Me.numeroDocumentoField = value
            End Set
        End Property

        ''' <summary>
        ''' DataType date writes only the calendar part in yyyy-MM-dd form, so any time of day is
        ''' dropped. A value read back has its time at midnight.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
        Public Property FechaEmision() As Date
            Get
                Return Me.fechaEmisionField
            End Get
            Set(ByVal value As Date)
                Me.fechaEmisionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property OrganismoEmisor() As String
            Get
                Return Me.organismoEmisorField
            End Get
            Set(ByVal value As String)
                Me.organismoEmisorField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Transport details as strings only. Nothing on any property omits that element, and the
    ''' token-typed identifiers pass through as given.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es" & _
            "/aeat/dit/adu/adi0/emcs/sw/Ie115V1Ent.xsd")> _
    Public Class DetallesTransporteTipo

        Private medioTransporteField As String

        Private paisMedioField As String

        Private identificacionMedioField As String

        Private unidadTransporteField As String

        Private precintoMedioField As String

        Public Property MedioTransporte() As String
            Get
                Return Me.medioTransporteField
            End Get
            Set(ByVal value As String)
                Me.medioTransporteField = value
            End Set
        End Property

        Public Property PaisMedio() As String
            Get
                Return Me.paisMedioField
            End Get
            Set(ByVal value As String)
                Me.paisMedioField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property IdentificacionMedio() As String
            Get
                Return Me.identificacionMedioField
            End Get
            Set(ByVal value As String)
                Me.identificacionMedioField = value
            End Set
        End Property

        ''' <summary>
        ''' A plain xs:string, unlike IdentificacionMedio and PrecintoMedio, which are tokens.
        ''' </summary>
        Public Property UnidadTransporte() As String
            Get
                Return Me.unidadTransporteField
            End Get
            Set(ByVal value As String)
                Me.unidadTransporteField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property PrecintoMedio() As String
            Get
                Return Me.precintoMedioField
            End Get
            Set(ByVal value As String)
                Me.precintoMedioField = value
            End Set
        End Property
    End Class

End Namespace
