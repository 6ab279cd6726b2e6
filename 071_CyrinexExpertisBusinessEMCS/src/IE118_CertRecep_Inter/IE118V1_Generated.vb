' Defines the object model that XmlSerializer reads and writes for an IE118 message, with each
' type bound to the schema namespace given in its XmlType attribute. Data nests from the root
' IE118Tipo1 through Cuerpo into AceptacionORechazoTipo1, which groups validation attributes,
' recipient data, the document reference, reception details and a repeating list of received
' quantities. Every class keeps its state only in private backing fields behind plain get/set
' properties, so there is no validation, no required call order and no state shared between
' instances. KeyValueType, in the XML digital signature namespace, holds either a DSA or an RSA
' key value or any other element.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace IE118_CertRecep_Inter

    ''' <summary>
    ''' Root of the message graph. The XmlType name is given explicitly, so the schema type name
    ''' IE118Tipo is used on the wire whatever the class is called. Renaming the class is therefore
    ''' harmless, but changing TypeName or Namespace breaks matching with documents that follow the
    ''' schema.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="IE118Tipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/ad" & _
        "u/adi0/emcs/sw/Ie118V1Sal.xsd")> _
    Public Class IE118Tipo1

        ''' <summary>
        ''' Header part of the message; its content is defined by CabeceraTipo, and when left
        ''' Nothing the serializer writes no Cabecera element.
        ''' </summary>
        Private cabeceraField As CabeceraTipo

        ''' <summary>
        ''' Body, serialized as the Cuerpo element. Everything about the acceptance or rejection
        ''' hangs off this reference.
        ''' </summary>
        Private cuerpoField As CuerpoTipo1

        Private testField As String

        Public Property Cabecera() As CabeceraTipo
            Get
                Return Me.cabeceraField
            End Get
            Set(value As CabeceraTipo)
                Me.cabeceraField = value
            End Set
        End Property

        Public Property Cuerpo() As CuerpoTipo1
            Get
                Return Me.cuerpoField
            End Get
            Set(value As CuerpoTipo1)
                Me.cuerpoField = value
            End Set
        End Property

        ''' <summary>
        ''' Serialized as an XML attribute on the root element rather than as a child element; a
        ''' Nothing value omits the attribute entirely.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Test() As String
            Get
                Return Me.testField
            End Get
            Set(value As String)
                Me.testField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Thin wrapper whose only job is to give the body its own element level. The XML type name
    ''' CuerpoTipo comes from the attribute, not from the class name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="CuerpoTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/ad" & _
        "u/adi0/emcs/sw/Ie118V1Sal.xsd")> _
    Public Class CuerpoTipo1

        ''' <summary>
        ''' Single child of the body; Nothing writes an empty Cuerpo element with no
        ''' AceptacionORechazo inside.
        ''' </summary>
        Private aceptacionORechazoField As AceptacionORechazoTipo1

        Public Property AceptacionORechazo() As AceptacionORechazoTipo1
            Get
                Return Me.aceptacionORechazoField
            End Get
            Set(value As AceptacionORechazoTipo1)
                Me.aceptacionORechazoField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Central payload type. It gathers the four single-valued sections and the quantities array,
    ''' and element order on output follows the order the properties are declared here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="AceptacionORechazoTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/ad" & _
        "u/adi0/emcs/sw/Ie118V1Sal.xsd")> _
    Public Class AceptacionORechazoTipo1

        Private atributosField As AtributosTipo1

        Private datosDestinatarioField As DatosDestinatarioTipo1

        Private documentoField As DocumentoTipo1

        Private recepcionField As RecepcionTipo1

        ''' <summary>
        ''' Array rather than a list. Callers must assign a whole new array to add or remove
        ''' entries, because the property exposes the field directly.
        ''' </summary>
        Private cantidadesRecepcionField() As CantidadesRecepcionTipo1

        Public Property Atributos() As AtributosTipo1
            Get
                Return Me.atributosField
            End Get
            Set(value As AtributosTipo1)
                Me.atributosField = value
            End Set
        End Property

        Public Property DatosDestinatario() As DatosDestinatarioTipo1
            Get
                Return Me.datosDestinatarioField
            End Get
            Set(value As DatosDestinatarioTipo1)
                Me.datosDestinatarioField = value
            End Set
        End Property

        Public Property Documento() As DocumentoTipo1
            Get
                Return Me.documentoField
            End Get
            Set(value As DocumentoTipo1)
                Me.documentoField = value
            End Set
        End Property

        Public Property Recepcion() As RecepcionTipo1
            Get
                Return Me.recepcionField
            End Get
            Set(value As RecepcionTipo1)
                Me.recepcionField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlElement with an explicit name makes each array entry a repeated CantidadesRecepcion
        ''' sibling with no wrapping element. For example, three entries produce three consecutive
        ''' CantidadesRecepcion elements. A Nothing array writes none, and on reading the serializer
        ''' builds the array from however many occurrences it finds.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("CantidadesRecepcion")> _
        Public Property CantidadesRecepcion() As CantidadesRecepcionTipo1()
            Get
                Return Me.cantidadesRecepcionField
            End Get
            Set(value As CantidadesRecepcionTipo1())
                Me.cantidadesRecepcionField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Validation stamp for the message: a date, a separate time of day and a token string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="AtributosTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/ad" & _
        "u/adi0/emcs/sw/Ie118V1Sal.xsd")> _
    Public Class AtributosTipo1

        ''' <summary>
        ''' Non-nullable Date with no Specified companion, so the element is written even when never
        ''' set, carrying the Date default value.
        ''' </summary>
        Private fechaValidacionField As Date

        Private horaValidacionField As Date

        Private csvField As String

        ''' <summary>
        ''' DataType date makes the serializer write only the calendar part, so any time component
        ''' in the value is dropped on output.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
        Public Property FechaValidacion() As Date
            Get
                Return Me.fechaValidacionField
            End Get
            Set(value As Date)
                Me.fechaValidacionField = value
            End Set
        End Property

        ''' <summary>
        ''' DataType time writes only the time-of-day part. The date portion of this Date is not
        ''' carried in the XML, which is why FechaValidacion exists as a separate field.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="time")> _
        Public Property HoraValidacion() As Date
            Get
                Return Me.horaValidacionField
            End Get
            Set(value As Date)
                Me.horaValidacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Mapped to the schema token type. A Nothing value omits the element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property Csv() As String
            Get
                Return Me.csvField
            End Get
            Set(value As String)
                Me.csvField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Identification of the recipient, all three values as token strings that are omitted when
    ''' Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="DatosDestinatarioTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/ad" & _
        "u/adi0/emcs/sw/Ie118V1Sal.xsd")> _
    Public Class DatosDestinatarioTipo1

        Private destinatarioNifField As String

        Private destinatarioNombreField As String

        Private destinatarioSynolorField As String

        ''' <summary>
        ''' Each string property here carries DataType token, so the schema type is token even
        ''' though the CLR type is plain String.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property DestinatarioNif() As String
            Get
                Return Me.destinatarioNifField
            End Get
            Set(value As String)
                Me.destinatarioNifField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property DestinatarioNombre() As String
            Get
                Return Me.destinatarioNombreField
            End Get
            Set(value As String)
                Me.destinatarioNombreField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property DestinatarioSynolor() As String
            Get
                Return Me.destinatarioSynolorField
            End Get
            Set(value As String)
                Me.destinatarioSynolorField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Reference to the movement document the reception belongs to: an identifier and its sequence,
    ''' both kept as strings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="DocumentoTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/ad" & _
        "u/adi0/emcs/sw/Ie118V1Sal.xsd")> _
    Public Class DocumentoTipo1

        Private arcField As String

        Private arcSecuenciaField As String

        ''' <summary>
        ''' Kept as String even if the content looks numeric, so leading zeros or letters in the
        ''' identifier survive a round trip.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property Arc() As String
            Get
                Return Me.arcField
            End Get
            Set(value As String)
                Me.arcField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property ArcSecuencia() As String
            Get
                Return Me.arcSecuenciaField
            End Get
            Set(value As String)
                Me.arcSecuenciaField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Reception details. Only the reception date is optional at the CLR level, through its
    ''' Specified flag; the string members are optional simply by being Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="RecepcionTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/ad" & _
        "u/adi0/emcs/sw/Ie118V1Sal.xsd")> _
    Public Class RecepcionTipo1

        Private fechaDeRecepcionField As Date

        ''' <summary>
        ''' Companion flag read by XmlSerializer's Specified convention; it decides whether
        ''' FechaDeRecepcion appears at all.
        ''' </summary>
        Private fechaDeRecepcionFieldSpecified As Boolean

        Private resultadoRecepcionField As String

        Private informacionComplementariaField As String

        Private autoridadFiscalDestinoField As String

        ''' <summary>
        ''' Written only when FechaDeRecepcionSpecified is True. Setting this date alone, without
        ''' also setting the flag to True, leaves the element out of the output.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
        Public Property FechaDeRecepcion() As Date
            Get
                Return Me.fechaDeRecepcionField
            End Get
            Set(value As Date)
                Me.fechaDeRecepcionField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. On reading, the serializer sets it to
        ''' True when a FechaDeRecepcion element is present and leaves it False otherwise, so
        ''' callers should check it before trusting the date value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FechaDeRecepcionSpecified() As Boolean
            Get
                Return Me.fechaDeRecepcionFieldSpecified
            End Get
            Set(value As Boolean)
                Me.fechaDeRecepcionFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Token string holding the reception outcome; no value range is enforced here, so any text
        ''' assigned is written as is.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property ResultadoRecepcion() As String
            Get
                Return Me.resultadoRecepcionField
            End Get
            Set(value As String)
                Me.resultadoRecepcionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property InformacionComplementaria() As String
            Get
                Return Me.informacionComplementariaField
            End Get
            Set(value As String)
                Me.informacionComplementariaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property AutoridadFiscalDestino() As String
            Get
                Return Me.autoridadFiscalDestinoField
            End Get
            Set(value As String)
                Me.autoridadFiscalDestinoField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Signature key container in the XML digital signature namespace. No TypeName is given, so the
    ''' class name KeyValueType is the schema type name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class KeyValueType

        ''' <summary>
        ''' Typed as Object because the element can hold one of several different child types.
        ''' </summary>
        Private itemField As Object

        Private textField() As String

        ''' <summary>
        ''' The serializer picks the CLR type from the element name: DSAKeyValue becomes
        ''' DSAKeyValueType, and RSAKeyValue becomes RSAKeyValueType. Any other element is captured
        ''' untyped through XmlAnyElement. When writing, the runtime type of the assigned object
        ''' selects the element name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("DSAKeyValue", GetType(DSAKeyValueType)), _
        System.Xml.Serialization.XmlElementAttribute("RSAKeyValue", GetType(RSAKeyValueType)), _
        System.Xml.Serialization.XmlAnyElementAttribute()> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(value As Object)
                Me.itemField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlText collects the text nodes that appear alongside the child element in mixed
        ''' content, one array entry per text run.
        ''' </summary>
        <System.Xml.Serialization.XmlTextAttribute()> _
        Public Property Text() As String()
            Get
                Return Me.textField
            End Get
            Set(value As String())
                Me.textField = value
            End Set
        End Property

    End Class


End Namespace
