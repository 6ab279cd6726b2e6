' Defines the XML-serializable shapes of an IE813 change-of-destination message for the schema
' namespace given in each XmlTypeAttribute. CD813AType1 is the root shape: it holds a header and a
' body, the body holds one ChangeOfDestinationType1, and that groups the validation attributes,
' the new transport arranger and the other change records. XmlSerializer moves data in both
' directions purely through the public properties, so property names, attribute arguments and
' namespaces decide the element names in the XML. The classes carry no logic or validation, so any
' value set is emitted as given. Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text

Imports System.Xml.Serialization

Namespace IE813_DAA_CambioDest_Intra
    ''' <summary>
    ''' Holds the new transport arranger's identity and address. TypeName maps this class to the
    ''' schema type NewTransportArrangerTraderType, so the "1" suffix never appears in XML. The
    ''' namespace is split across two concatenated literals, and both halves must stay exact or
    ''' serialized elements will not match the schema.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="NewTransportArrangerTraderType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/em" &  _
        "cssw/Ie813V32Sal.xsd")>  _
    Public Class NewTransportArrangerTraderType1

        Private vatNumberField As String

        Private traderNameField As String

        Private streetNameField As String

        Private streetNumberField As String

        Private postcodeField As String

        Private cityField As String

        Private languageField As String

        ''' <summary>
        ''' DataType "token" makes XmlSerializer treat the string as xs:token. A Nothing value
        ''' produces no element, so an unset VAT number is simply absent from the output.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property VatNumber() As String
            Get
                Return Me.vatNumberField
            End Get
            Set
                Me.vatNumberField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property TraderName() As String
            Get
                Return Me.traderNameField
            End Get
            Set
                Me.traderNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property StreetName() As String
            Get
                Return Me.streetNameField
            End Get
            Set
                Me.streetNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property StreetNumber() As String
            Get
                Return Me.streetNumberField
            End Get
            Set
                Me.streetNumberField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property Postcode() As String
            Get
                Return Me.postcodeField
            End Get
            Set
                Me.postcodeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property

        ''' <summary>
        ''' Unlike the sibling properties, this is written as an XML attribute named "language" on
        ''' the enclosing element, not as a child element. The lowercase property name is what fixes
        ''' the attribute name.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")>  _
        Public Property language() As String
            Get
                Return Me.languageField
            End Get
            Set
                Me.languageField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Carries the validation timestamp and the electronic certificate for the change of
    ''' destination. No TypeName is given, so the schema type name is taken from the class name
    ''' AttributesType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/em" &  _
        "cssw/Ie813V32Sal.xsd")>  _
    Public Class AttributesType

        Private dateAndTimeOfValidationOfChangeOfDestinationField As Date

        ''' <summary>
        ''' Backs the XmlSerializer "Specified" pattern for the date. Because Date is a value type
        ''' and cannot be Nothing, this flag alone decides whether the date element is written.
        ''' </summary>
        Private dateAndTimeOfValidationOfChangeOfDestinationFieldSpecified As Boolean

        Private certificadoElectronicoField As String

        ''' <summary>
        ''' Serialized as xs:dateTime by default. It is written only when
        ''' DateAndTimeOfValidationOfChangeOfDestinationSpecified is True, so setting a date without
        ''' that flag silently drops it from the XML.
        ''' </summary>
        Public Property DateAndTimeOfValidationOfChangeOfDestination() As Date
            Get
                Return Me.dateAndTimeOfValidationOfChangeOfDestinationField
            End Get
            Set
                Me.dateAndTimeOfValidationOfChangeOfDestinationField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. On deserialization XmlSerializer sets it
        ''' to True when the date element is present and leaves it False otherwise, so readers
        ''' should check it before trusting the date, which defaults to Date.MinValue.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DateAndTimeOfValidationOfChangeOfDestinationSpecified() As Boolean
            Get
                Return Me.dateAndTimeOfValidationOfChangeOfDestinationFieldSpecified
            End Get
            Set
                Me.dateAndTimeOfValidationOfChangeOfDestinationFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property CertificadoElectronico() As String
            Get
                Return Me.certificadoElectronicoField
            End Get
            Set
                Me.certificadoElectronicoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Groups all parts of one change-of-destination record, which map to the schema type
    ''' ChangeOfDestinationType. Each reference-typed part left as Nothing is omitted from the
    ''' serialized output.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="ChangeOfDestinationType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/em" &  _
        "cssw/Ie813V32Sal.xsd")>  _
    Public Class ChangeOfDestinationType1

        Private attributesField As AttributesType

        Private newTransportArrangerTraderField As NewTransportArrangerTraderType1

        Private newTransporterTraderField As NewTransporterTraderType1

        ''' <summary>
        ''' Stored as an array, so callers replace the whole array to add or remove entries; the
        ''' class offers no add method.
        ''' </summary>
        Private transportDetailsField() As TransportDetailsType1

        Private updateEaadField As UpdateEaadType1

        Private changedDestinationField As ChangedDestinationType1

        Public Property Attributes() As AttributesType
            Get
                Return Me.attributesField
            End Get
            Set
                Me.attributesField = value
            End Set
        End Property

        Public Property NewTransportArrangerTrader() As NewTransportArrangerTraderType1
            Get
                Return Me.newTransportArrangerTraderField
            End Get
            Set
                Me.newTransportArrangerTraderField = value
            End Set
        End Property

        Public Property NewTransporterTrader() As NewTransporterTraderType1
            Get
                Return Me.newTransporterTraderField
            End Get
            Set
                Me.newTransporterTraderField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlElement with the name "TransportDetails" makes each array item a repeated sibling
        ''' TransportDetails element with no wrapping container element. A Nothing array yields no
        ''' such elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("TransportDetails")>  _
        Public Property TransportDetails() As TransportDetailsType1()
            Get
                Return Me.transportDetailsField
            End Get
            Set
                Me.transportDetailsField = value
            End Set
        End Property

        Public Property UpdateEaad() As UpdateEaadType1
            Get
                Return Me.updateEaadField
            End Get
            Set
                Me.updateEaadField = value
            End Set
        End Property

        Public Property ChangedDestination() As ChangedDestinationType1
            Get
                Return Me.changedDestinationField
            End Get
            Set
                Me.changedDestinationField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Body wrapper mapped to the schema type BodyType, whose only content is one
    ''' ChangeOfDestination element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="BodyType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/em" &  _
        "cssw/Ie813V32Sal.xsd")>  _
    Public Class BodyType1

        Private changeOfDestinationField As ChangeOfDestinationType1

        Public Property ChangeOfDestination() As ChangeOfDestinationType1
            Get
                Return Me.changeOfDestinationField
            End Get
            Set
                Me.changeOfDestinationField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Root message shape mapped to the schema type CD813AType, combining the header with the
    ''' change-of-destination body.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="CD813AType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/em" &  _
        "cssw/Ie813V32Sal.xsd")>  _
    Public Class CD813AType1

        Private headerField As HeaderType

        Private bodyField As BodyType1

        Private testField As String

        Public Property Header() As HeaderType
            Get
                Return Me.headerField
            End Get
            Set
                Me.headerField = value
            End Set
        End Property

        Public Property Body() As BodyType1
            Get
                Return Me.bodyField
            End Get
            Set
                Me.bodyField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as an attribute named "Test" on the root element. It is a free string with no
        ''' checking, and when Nothing the attribute is left out entirely.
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

End Namespace
