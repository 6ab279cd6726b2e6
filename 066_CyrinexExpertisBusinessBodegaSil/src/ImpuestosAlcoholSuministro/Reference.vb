' Defines the XML data contracts for an alcohol production bookkeeping exchange with a SOAP web
' service, plus the event arguments that deliver the result of an asynchronous call. The classes
' hold no logic of their own: each one stores values that XmlSerializer turns into XML elements
' and attributes in several schema namespaces. An input entry (AsientoSA1TyPe) is built from
' shared parts: dates, movement, transformation, supporting document, counterpart, repercussion
' and product data, with the product nesting alcohol, beer, vinegar and container details. A reply
' arrives as IESA1V1SalType, whose Item holds either an error or an IESA1V1Sal with a header and
' an array of entries. IESA1V1CompletedEventArgs hands that reply to a completion handler, which
' must check the error and cancel state before reading Result.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ImpuestosAlcoholSuministro

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/adu"& _ 
        "anas/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")> _
    Partial Public Class DatosFechaType

        ''' <summary>
        ''' Holds the two dates of an entry. Like every data class in this file it is marked
        ''' Serializable, and DebuggerStepThrough makes the debugger skip its accessors.
        ''' FechaMovimiento has no Specified companion, so it is always written; left unset it goes
        ''' out as Date.MinValue, rendered 0001-01-01.
        ''' </summary>
        Private fechaMovimientoField As Date

        Private fechaRegistroContableField As Date

        ''' <summary>
        ''' Companion flag for FechaRegistroContable: the serializer writes that element only when
        ''' this is True, and sets it True when a read document contains it. Assigning
        ''' FechaRegistroContable alone leaves the flag False, so the date is silently dropped from
        ''' the output.
        ''' </summary>
        Private fechaRegistroContableFieldSpecified As Boolean

        ''' <summary>
        ''' DataType "date" makes the serializer write only the calendar part, as yyyy-MM-dd. Any
        ''' time of day on the Date is lost, so 2 March at 15:40 is sent as the 2 March date and
        ''' reads back at midnight.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FechaMovimiento() As Date
            Get
                Return Me.fechaMovimientoField
            End Get
            Set
                Me.fechaMovimientoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FechaRegistroContable() As Date
            Get
                Return Me.fechaRegistroContableField
            End Get
            Set
                Me.fechaRegistroContableField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML. The serializer links it to
        ''' FechaRegistroContable only through the name pattern "&lt;Property&gt;Specified", so
        ''' renaming either property silently breaks the optional-element behaviour.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FechaRegistroContableSpecified() As Boolean
            Get
                Return Me.fechaRegistroContableFieldSpecified
            End Get
            Set
                Me.fechaRegistroContableFieldSpecified = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/adu"& _ 
        "anas/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")> _
    Partial Public Class DatosMovimientoType

        ''' <summary>
        ''' Three string elements describing a movement. Because TipoMovimiento and Regimen are
        ''' IsNullable, Nothing is written for them as an empty element marked xsi:nil="true" rather
        ''' than omitted, so both elements appear whenever this object is attached to an entry.
        ''' </summary>
        Private tipoMovimientoField As String

        Private diferenciasDeMenosField As String

        Private regimenField As String

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property TipoMovimiento() As String
            Get
                Return Me.tipoMovimientoField
            End Get
            Set
                Me.tipoMovimientoField = value
            End Set
        End Property

        ''' <summary>
        ''' Without IsNullable, a Nothing value leaves this element out altogether, while an empty
        ''' string still produces an empty element. Callers choose between absent and empty by
        ''' picking Nothing or "".
        ''' </summary>
        Public Property DiferenciasDeMenos() As String
            Get
                Return Me.diferenciasDeMenosField
            End Get
            Set
                Me.diferenciasDeMenosField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Regimen() As String
            Get
                Return Me.regimenField
            End Get
            Set
                Me.regimenField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/adu"& _ 
        "anas/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")> _
    Partial Public Class DatosOpeTransformacionType

        ''' <summary>
        ''' Four plain string elements, none nullable. Each property left as Nothing is omitted from
        ''' the output, and an element missing from incoming XML reads back as Nothing, so consumers
        ''' cannot tell "not sent" from "never set".
        ''' </summary>
        Private tipoOpTransformacionField As String

        Private numOpTransformacionField As String

        Private uniProcFracDescripcionField As String

        Private uniProcFracCodigoField As String

        Public Property TipoOpTransformacion() As String
            Get
                Return Me.tipoOpTransformacionField
            End Get
            Set
                Me.tipoOpTransformacionField = value
            End Set
        End Property

        Public Property NumOpTransformacion() As String
            Get
                Return Me.numOpTransformacionField
            End Get
            Set
                Me.numOpTransformacionField = value
            End Set
        End Property

        Public Property UniProcFracDescripcion() As String
            Get
                Return Me.uniProcFracDescripcionField
            End Get
            Set
                Me.uniProcFracDescripcionField = value
            End Set
        End Property

        Public Property UniProcFracCodigo() As String
            Get
                Return Me.uniProcFracCodigoField
            End Get
            Set
                Me.uniProcFracCodigoField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/adu"& _ 
        "anas/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")> _
    Partial Public Class DatosJustificanteType

        ''' <summary>
        ''' Both strings are IsNullable, so whenever this object is set on an entry, both elements
        ''' are emitted, as xsi:nil when their value is Nothing. Dropping the whole part requires
        ''' setting the parent's DatosJustificante to Nothing.
        ''' </summary>
        Private tipoJustificanteField As String

        Private numJustificanteField As String

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property TipoJustificante() As String
            Get
                Return Me.tipoJustificanteField
            End Get
            Set
                Me.tipoJustificanteField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NumJustificante() As String
            Get
                Return Me.numJustificanteField
            End Get
            Set
                Me.numJustificanteField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/adu"& _ 
        "anas/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")> _
    Partial Public Class DatosOrigenDestinoType

        ''' <summary>
        ''' Element names come straight from the property names, OD_ prefix and capitalisation
        ''' included, because no ElementName is given. Renaming a property therefore changes the XML
        ''' contract. All four are plain strings, omitted when Nothing.
        ''' </summary>
        Private oD_TipDocumentoIdentField As String

        Private oD_NUMDocumentoIdentField As String

        Private oD_RazonSocialField As String

        Private oD_SYNOLOR_SeedField As String

        Public Property OD_TipDocumentoIdent() As String
            Get
                Return Me.oD_TipDocumentoIdentField
            End Get
            Set
                Me.oD_TipDocumentoIdentField = value
            End Set
        End Property

        Public Property OD_NUMDocumentoIdent() As String
            Get
                Return Me.oD_NUMDocumentoIdentField
            End Get
            Set
                Me.oD_NUMDocumentoIdentField = value
            End Set
        End Property

        Public Property OD_RazonSocial() As String
            Get
                Return Me.oD_RazonSocialField
            End Get
            Set
                Me.oD_RazonSocialField = value
            End Set
        End Property

        ''' <summary>
        ''' Serialized under exactly the name OD_SYNOLOR_Seed as a plain, non-nullable string, so
        ''' Nothing omits it.
        ''' </summary>
        Public Property OD_SYNOLOR_Seed() As String
            Get
                Return Me.oD_SYNOLOR_SeedField
            End Get
            Set
                Me.oD_SYNOLOR_SeedField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/adu"& _ 
        "anas/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")> _
    Partial Public Class DatosRepercusionType

        ''' <summary>
        ''' Same three-string shape as DatosOrigenDestinoType but with REP_ element names. The two
        ''' types are distinct to the serializer, so an instance of one cannot stand in for the
        ''' other.
        ''' </summary>
        Private rEP_TipDocumentoIdentField As String

        Private rEP_NUMDocumentoIdentField As String

        Private rEP_RazonSocialField As String

        Public Property REP_TipDocumentoIdent() As String
            Get
                Return Me.rEP_TipDocumentoIdentField
            End Get
            Set
                Me.rEP_TipDocumentoIdentField = value
            End Set
        End Property

        Public Property REP_NUMDocumentoIdent() As String
            Get
                Return Me.rEP_NUMDocumentoIdentField
            End Get
            Set
                Me.rEP_NUMDocumentoIdentField = value
            End Set
        End Property

        Public Property REP_RazonSocial() As String
            Get
                Return Me.rEP_RazonSocialField
            End Get
            Set
                Me.rEP_RazonSocialField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/adu"& _ 
        "anas/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")> _
    Partial Public Class DatosProductoFabricacionAlcoholType

        ''' <summary>
        ''' Product line of an entry. Its string elements are omitted when Nothing, Cantidad is
        ''' always written, Densidad is written only with its flag, and the nested DatosAlcohol part
        ''' appears only when it is set.
        ''' </summary>
        Private epigrafeFiscalField As String

        Private codigoEpigrafeField As String

        Private codigoNCField As String

        Private claveField As String

        ''' <summary>
        ''' Decimal with no Specified flag, so it is always emitted; a product whose quantity was
        ''' never assigned goes out as 0. XmlSerializer writes decimals in invariant form, so 12,5
        ''' in a Spanish UI becomes 12.5 in the XML.
        ''' </summary>
        Private cantidadField As Decimal

        Private unidadMedidaField As String

        Private descripcionProductoField As String

        Private refProductoField As String

        Private densidadField As Decimal

        ''' <summary>
        ''' Gate for Densidad. Setting Densidad = 0.998D while this stays False sends no Densidad
        ''' element; a read document that contains Densidad sets this to True.
        ''' </summary>
        Private densidadFieldSpecified As Boolean

        ''' <summary>
        ''' Reference to the nested alcohol details. When it is Nothing the DatosAlcohol element is
        ''' omitted, and reading XML without that element leaves it Nothing.
        ''' </summary>
        Private datosAlcoholField As DatosProductoFabricacionAlcoholTypeDatosAlcohol

        Public Property EpigrafeFiscal() As String
            Get
                Return Me.epigrafeFiscalField
            End Get
            Set
                Me.epigrafeFiscalField = value
            End Set
        End Property

        Public Property CodigoEpigrafe() As String
            Get
                Return Me.codigoEpigrafeField
            End Get
            Set
                Me.codigoEpigrafeField = value
            End Set
        End Property

        Public Property CodigoNC() As String
            Get
                Return Me.codigoNCField
            End Get
            Set
                Me.codigoNCField = value
            End Set
        End Property

        Public Property Clave() As String
            Get
                Return Me.claveField
            End Get
            Set
                Me.claveField = value
            End Set
        End Property

        Public Property Cantidad() As Decimal
            Get
                Return Me.cantidadField
            End Get
            Set
                Me.cantidadField = value
            End Set
        End Property

        Public Property UnidadMedida() As String
            Get
                Return Me.unidadMedidaField
            End Get
            Set
                Me.unidadMedidaField = value
            End Set
        End Property

        Public Property DescripcionProducto() As String
            Get
                Return Me.descripcionProductoField
            End Get
            Set
                Me.descripcionProductoField = value
            End Set
        End Property

        Public Property RefProducto() As String
            Get
                Return Me.refProductoField
            End Get
            Set
                Me.refProductoField = value
            End Set
        End Property

        Public Property Densidad() As Decimal
            Get
                Return Me.densidadField
            End Get
            Set
                Me.densidadField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DensidadSpecified() As Boolean
            Get
                Return Me.densidadFieldSpecified
            End Get
            Set
                Me.densidadFieldSpecified = value
            End Set
        End Property

        Public Property DatosAlcohol() As DatosProductoFabricacionAlcoholTypeDatosAlcohol
            Get
                Return Me.datosAlcoholField
            End Get
            Set
                Me.datosAlcoholField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/adu"& _ 
        "anas/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")> _
    Partial Public Class DatosProductoFabricacionAlcoholTypeDatosAlcohol

        ''' <summary>
        ''' AnonymousType means this class maps to a type defined inline inside the DatosAlcohol
        ''' element rather than to a named schema type; its name is the parent type name plus the
        ''' element name. GradoAlcoholico and CantidadAbsoluta are each paired with a Specified
        ''' flag.
        ''' </summary>
        Private gradoAlcoholicoField As Decimal

        ''' <summary>
        ''' Both the degree and its flag must be set for GradoAlcoholico to be sent; with the flag
        ''' False, a value such as 40.0 is ignored on output.
        ''' </summary>
        Private gradoAlcoholicoFieldSpecified As Boolean

        Private cantidadAbsolutaField As Decimal

        ''' <summary>
        ''' Gate for CantidadAbsoluta, working like the degree flag: the serializer writes the value
        ''' only when this is True, and a read document that contains it sets this to True.
        ''' </summary>
        Private cantidadAbsolutaFieldSpecified As Boolean

        ''' <summary>
        ''' The beer, vinegar and container parts are independent references. Nothing in this class
        ''' stops more than one of them being set, and the serializer writes every one that is not
        ''' Nothing.
        ''' </summary>
        Private datosCervezaField As DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosCerveza

        Private datosVinagreField As DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosVinagre

        ''' <summary>
        ''' Reuses the named DatosEnvaseType from the shared types namespace instead of an inline
        ''' type, so the same class can appear under other elements too.
        ''' </summary>
        Private datosEnvaseField As DatosEnvaseType

        Public Property GradoAlcoholico() As Decimal
            Get
                Return Me.gradoAlcoholicoField
            End Get
            Set
                Me.gradoAlcoholicoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property GradoAlcoholicoSpecified() As Boolean
            Get
                Return Me.gradoAlcoholicoFieldSpecified
            End Get
            Set
                Me.gradoAlcoholicoFieldSpecified = value
            End Set
        End Property

        Public Property CantidadAbsoluta() As Decimal
            Get
                Return Me.cantidadAbsolutaField
            End Get
            Set
                Me.cantidadAbsolutaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CantidadAbsolutaSpecified() As Boolean
            Get
                Return Me.cantidadAbsolutaFieldSpecified
            End Get
            Set
                Me.cantidadAbsolutaFieldSpecified = value
            End Set
        End Property

        Public Property DatosCerveza() As DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosCerveza
            Get
                Return Me.datosCervezaField
            End Get
            Set
                Me.datosCervezaField = value
            End Set
        End Property

        Public Property DatosVinagre() As DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosVinagre
            Get
                Return Me.datosVinagreField
            End Get
            Set
                Me.datosVinagreField = value
            End Set
        End Property

        Public Property DatosEnvase() As DatosEnvaseType
            Get
                Return Me.datosEnvaseField
            End Get
            Set
                Me.datosEnvaseField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/adu"& _ 
        "anas/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")> _
    Partial Public Class DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosCerveza

        ''' <summary>
        ''' Beer details: three decimals, each gated by its own Specified flag, so any subset can be
        ''' sent. For example, ExtractoPorcentaje = 5.2 with its flag True and the other two flags
        ''' False yields a single ExtractoPorcentaje child.
        ''' </summary>
        Private extractoPorcentajeField As Decimal

        Private extractoPorcentajeFieldSpecified As Boolean

        Private extractoKGField As Decimal

        ''' <summary>
        ''' Gate for ExtractoKG: with this False the kilogram figure is left out even if ExtractoKG
        ''' holds a non-zero value.
        ''' </summary>
        Private extractoKGFieldSpecified As Boolean

        Private gradoPlatoMedioField As Decimal

        ''' <summary>
        ''' Gate for GradoPlatoMedio, working the same way as the other two flags in this class.
        ''' </summary>
        Private gradoPlatoMedioFieldSpecified As Boolean

        Public Property ExtractoPorcentaje() As Decimal
            Get
                Return Me.extractoPorcentajeField
            End Get
            Set
                Me.extractoPorcentajeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ExtractoPorcentajeSpecified() As Boolean
            Get
                Return Me.extractoPorcentajeFieldSpecified
            End Get
            Set
                Me.extractoPorcentajeFieldSpecified = value
            End Set
        End Property

        Public Property ExtractoKG() As Decimal
            Get
                Return Me.extractoKGField
            End Get
            Set
                Me.extractoKGField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ExtractoKGSpecified() As Boolean
            Get
                Return Me.extractoKGFieldSpecified
            End Get
            Set
                Me.extractoKGFieldSpecified = value
            End Set
        End Property

        Public Property GradoPlatoMedio() As Decimal
            Get
                Return Me.gradoPlatoMedioField
            End Get
            Set
                Me.gradoPlatoMedioField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property GradoPlatoMedioSpecified() As Boolean
            Get
                Return Me.gradoPlatoMedioFieldSpecified
            End Get
            Set
                Me.gradoPlatoMedioFieldSpecified = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/adu"& _ 
        "anas/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")> _
    Partial Public Class DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosVinagre

        ''' <summary>
        ''' Vinegar details hold a single decimal with no Specified flag, so whenever DatosVinagre
        ''' is set, GradoAcetico is written, as 0 if it was never assigned.
        ''' </summary>
        Private gradoAceticoField As Decimal

        Public Property GradoAcetico() As Decimal
            Get
                Return Me.gradoAceticoField
            End Get
            Set
                Me.gradoAceticoField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/adu"& _ 
        "anas/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")> _
    Partial Public Class DatosEnvaseType

        ''' <summary>
        ''' Container description in the shared types namespace. TipoEnvase and NumeroEnvases are
        ''' omitted when Nothing, and CapacidadEnvase is written only when CapacidadEnvaseSpecified
        ''' is True.
        ''' </summary>
        Private tipoEnvaseField As String

        Private capacidadEnvaseField As Decimal

        ''' <summary>
        ''' Gate for CapacidadEnvase: a capacity of 0.75 is sent only if this is True as well.
        ''' </summary>
        Private capacidadEnvaseFieldSpecified As Boolean

        Private numeroEnvasesField As String

        Public Property TipoEnvase() As String
            Get
                Return Me.tipoEnvaseField
            End Get
            Set
                Me.tipoEnvaseField = value
            End Set
        End Property

        Public Property CapacidadEnvase() As Decimal
            Get
                Return Me.capacidadEnvaseField
            End Get
            Set
                Me.capacidadEnvaseField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CapacidadEnvaseSpecified() As Boolean
            Get
                Return Me.capacidadEnvaseFieldSpecified
            End Get
            Set
                Me.capacidadEnvaseFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The schema types this element as xs:integer, but the property holds it as String. The
        ''' count travels as text, and any conversion to or from a number happens in calling code.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property NumeroEnvases() As String
            Get
                Return Me.numeroEnvasesField
            End Get
            Set
                Me.numeroEnvasesField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/adu"& _ 
        "anas/es/aeat/adsi/lico/ws/v1/comun/Cabeceras.xsd")> _
    Partial Public Class DatosPresentacionType

        ''' <summary>
        ''' Submission data from the header schema. FechaPresentacion has no DataType, so it is
        ''' written as a full xs:dateTime with its time of day, unlike the date-only fields of
        ''' DatosFechaType. It has no Specified flag, so it is always present.
        ''' </summary>
        Private fechaPresentacionField As Date

        ''' <summary>
        ''' Plain string, omitted when Nothing; its content is taken as received and not checked
        ''' here.
        ''' </summary>
        Private cSVField As String

        ''' <summary>
        ''' Reference to the inline presenter part; Nothing omits the whole
        ''' DatosPresentadorSolicitud element.
        ''' </summary>
        Private datosPresentadorSolicitudField As DatosPresentacionTypeDatosPresentadorSolicitud

        Public Property FechaPresentacion() As Date
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property

        Public Property DatosPresentadorSolicitud() As DatosPresentacionTypeDatosPresentadorSolicitud
            Get
                Return Me.datosPresentadorSolicitudField
            End Get
            Set
                Me.datosPresentadorSolicitudField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/adu"& _ 
        "anas/es/aeat/adsi/lico/ws/v1/comun/Cabeceras.xsd")> _
    Partial Public Class DatosPresentacionTypeDatosPresentadorSolicitud

        ''' <summary>
        ''' Inline type nested inside DatosPresentadorSolicitud. Its two strings are plain elements,
        ''' each omitted when Nothing.
        ''' </summary>
        Private nIFPrField As String

        Private razonSocialPrField As String

        Public Property NIFPr() As String
            Get
                Return Me.nIFPrField
            End Get
            Set
                Me.nIFPrField = value
            End Set
        End Property

        Public Property RazonSocialPr() As String
            Get
                Return Me.razonSocialPrField
            End Get
            Set
                Me.razonSocialPrField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/adu"& _ 
        "anas/es/aeat/adsi/lico/ws/v1/comun/Cabeceras.xsd")> _
    Partial Public Class CabeceraMensajeTypeResponse

        ''' <summary>
        ''' Reply header. IdentificadorMensaje is IsNullable, so it always appears, as nil when
        ''' unset. The establishment and presentation parts are references that are omitted when
        ''' Nothing and read back as Nothing when absent.
        ''' </summary>
        Private identificadorMensajeField As String

        Private datosEstablecimientoField As DatosEstablecimientoType

        Private datosPresentacionField As DatosPresentacionType

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdentificadorMensaje() As String
            Get
                Return Me.identificadorMensajeField
            End Get
            Set
                Me.identificadorMensajeField = value
            End Set
        End Property

        Public Property DatosEstablecimiento() As DatosEstablecimientoType
            Get
                Return Me.datosEstablecimientoField
            End Get
            Set
                Me.datosEstablecimientoField = value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacionType
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/adu"& _ 
        "anas/es/aeat/adsi/lico/ws/v1/altas/alc/IESA1V1Sal.xsd")> _
    Partial Public Class IESA1V1Sal

        ''' <summary>
        ''' Root of a successful reply, in its own output namespace. It carries a header, the array
        ''' of returned entries in Cuerpo, and two XML attributes, Id and Test.
        ''' </summary>
        Private cabeceraField As CabeceraMensajeTypeResponse

        ''' <summary>
        ''' When this array is Nothing, the Cuerpo element is left out on output. Incoming XML
        ''' without Cuerpo leaves it Nothing, so callers must check for Nothing before looping over
        ''' the entries.
        ''' </summary>
        Private cuerpoField() As AsientoRespuestaSA1TyPe

        Private idField As String

        Private testField As String

        Public Property Cabecera() As CabeceraMensajeTypeResponse
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlArrayItem names each array member "Asiento" inside a Cuerpo wrapper, so an array of
        ''' two entries becomes &lt;Cuerpo&gt;&lt;Asiento/&gt;&lt;Asiento/&gt;&lt;/Cuerpo&gt;.
        ''' IsNullable false means Nothing members are not written as nil Asiento elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("Asiento", IsNullable:=false)>  _
        Public Property Cuerpo() As AsientoRespuestaSA1TyPe()
            Get
                Return Me.cuerpoField
            End Get
            Set
                Me.cuerpoField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlAttribute puts Id on the root element as an attribute rather than as a child element;
        ''' a Nothing value omits the attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        ''' <summary>
        ''' Also written as an attribute on the root; as a String it is passed through without
        ''' interpretation.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Test() As String
            Get
                Return Me.testField
            End Get
            Set
                Me.testField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/adu"& _ 
        "anas/es/aeat/adsi/lico/ws/v1/altas/alc/IESA1V1.wsdl")> _
    Partial Public Class IESA1V1SalType

        ''' <summary>
        ''' Reply body that holds exactly one of two possible elements. The runtime type of this
        ''' object decides which element is written, and on reading, the element name decides which
        ''' class is created.
        ''' </summary>
        Private itemField As Object

        ''' <summary>
        ''' Mapping for the choice: an ErrorSalida element in the error namespace becomes a
        ''' MensajeError, and an IESA1V1Sal element becomes an IESA1V1Sal. Callers must test Item
        ''' with TypeOf before casting. Assigning an object of any other type makes serialization
        ''' throw InvalidOperationException.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ErrorSalida", GetType(MensajeError), Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/adu"& _ 
            "anas/es/aeat/adsi/lico/ws/v1/comun/Error.xsd"),  _
         System.Xml.Serialization.XmlElementAttribute("IESA1V1Sal", GetType(IESA1V1Sal), Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/adu"& _ 
            "anas/es/aeat/adsi/lico/ws/v1/altas/alc/IESA1V1Sal.xsd")>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/adu"& _ 
        "anas/es/aeat/adsi/lico/ws/v1/altas/alc/IESA1V1Ent.xsd")> _
    Partial Public Class AsientoSA1TyPe

        ''' <summary>
        ''' One input entry in the input (Ent) namespace, assembled from the shared part classes
        ''' above. Every part is a reference that is omitted when Nothing. Only Observaciones, being
        ''' IsNullable, is always emitted, as nil when unset.
        ''' </summary>
        Private datosIdentificativosAsientoField As AsientoSA1TyPeDatosIdentificativosAsiento

        Private datosFechaField As DatosFechaType

        Private datosMovimientoField As DatosMovimientoType

        Private datosOpeTransformacionField As DatosOpeTransformacionType

        Private datosJustificanteField As DatosJustificanteType

        Private datosOrigenDestinoField As DatosOrigenDestinoType

        Private datosRepercusionField As DatosRepercusionType

        ''' <summary>
        ''' Product part; its own rules decide which quantity, density and alcohol details are
        ''' written.
        ''' </summary>
        Private datosProductoField As DatosProductoFabricacionAlcoholType

        ''' <summary>
        ''' Free-text remark. Being IsNullable, Nothing yields an xsi:nil element, not an absent
        ''' one.
        ''' </summary>
        Private observacionesField As String

        Public Property DatosIdentificativosAsiento() As AsientoSA1TyPeDatosIdentificativosAsiento
            Get
                Return Me.datosIdentificativosAsientoField
            End Get
            Set
                Me.datosIdentificativosAsientoField = value
            End Set
        End Property

        Public Property DatosFecha() As DatosFechaType
            Get
                Return Me.datosFechaField
            End Get
            Set
                Me.datosFechaField = value
            End Set
        End Property

        Public Property DatosMovimiento() As DatosMovimientoType
            Get
                Return Me.datosMovimientoField
            End Get
            Set
                Me.datosMovimientoField = value
            End Set
        End Property

        Public Property DatosOpeTransformacion() As DatosOpeTransformacionType
            Get
                Return Me.datosOpeTransformacionField
            End Get
            Set
                Me.datosOpeTransformacionField = value
            End Set
        End Property

        Public Property DatosJustificante() As DatosJustificanteType
            Get
                Return Me.datosJustificanteField
            End Get
            Set
                Me.datosJustificanteField = value
            End Set
        End Property

        Public Property DatosOrigenDestino() As DatosOrigenDestinoType
            Get
                Return Me.datosOrigenDestinoField
            End Get
            Set
                Me.datosOrigenDestinoField = value
            End Set
        End Property

        Public Property DatosRepercusion() As DatosRepercusionType
            Get
                Return Me.datosRepercusionField
            End Get
            Set
                Me.datosRepercusionField = value
            End Set
        End Property

        Public Property DatosProducto() As DatosProductoFabricacionAlcoholType
            Get
                Return Me.datosProductoField
            End Get
            Set
                Me.datosProductoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Observaciones() As String
            Get
                Return Me.observacionesField
            End Get
            Set
                Me.observacionesField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/adu"& _ 
        "anas/es/aeat/adsi/lico/ws/v1/altas/alc/IESA1V1Ent.xsd")> _
    Partial Public Class AsientoSA1TyPeDatosIdentificativosAsiento

        ''' <summary>
        ''' Inline identification part of an entry. Both strings are IsNullable, so whenever
        ''' DatosIdentificativosAsiento is set, both elements appear, with nil for a missing
        ''' internal reference or previous entry number.
        ''' </summary>
        Private numReferenciaInternoField As String

        Private numAsientoPrevioField As String

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NumReferenciaInterno() As String
            Get
                Return Me.numReferenciaInternoField
            End Get
            Set
                Me.numReferenciaInternoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NumAsientoPrevio() As String
            Get
                Return Me.numAsientoPrevioField
            End Get
            Set
                Me.numAsientoPrevioField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Carries the outcome of an asynchronous IESA1V1 call to its completion handler. The base
    ''' AsyncCompletedEventArgs keeps the exception, the cancelled flag and the caller's user state,
    ''' and this class adds only the typed reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class IESA1V1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Raw return values of the call as an object array; only element 0 is ever read, by
        ''' Result.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend, so only code in the same assembly can build these arguments. The base
        ''' constructor records exception, cancelled and userState before the results are stored.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As IESA1V1SalType
            Get
                ' Throws instead of returning when the call failed or was cancelled:
                ' InvalidOperationException if Cancelled, or TargetInvocationException wrapping
                ' Error if Error is set. Handlers should check e.Error and e.Cancelled before
                ' touching Result.
                Me.RaiseExceptionIfNecessary
                ' Element 0 is the reply wrapper. A call that completes without an exception can
                ' still carry a service error, because the wrapper's Item may be a MensajeError
                ' rather than an IESA1V1Sal.
                Return CType(Me.results(0),IESA1V1SalType)
            End Get
        End Property
    End Class
End Namespace
