' Maps an excise movement reply message onto classes that the System.Xml.Serialization attributes
' describe, plus the event arguments that return such a reply from an asynchronous web service
' call. CD801AType is the root: its Header carries message routing and preparation time, and its
' Body holds one AADContainerType, which gathers the trader, office, transport, document and
' guarantee parts of a movement. Every class is a bag of private fields behind plain get/set
' properties, with no logic or checks, so the content of a message depends only on which
' properties a caller sets. Element names, attribute names, XML schema types and namespaces all
' come from the attributes or, where none is given, from the property names, so renaming a
' property changes the wire format. When an asynchronous call finishes,
' Ie801RcV32CompletedEventArgs.Result rethrows any stored error or cancellation before it casts
' the first result to CD801AType.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/a"& _ 
    "eat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
Partial Public Class ConsignorTraderType
    
    ''' <summary>
    ''' Holds the consignor's excise number, name and address as plain strings. Each field stays
    ''' Nothing until its property is set, and a Nothing string member is left out of the serialized
    ''' output rather than written as an empty element.
    ''' </summary>
    Private traderExciseNumberField As String
    
    Private traderNameField As String
    
    Private streetNameField As String
    
    Private streetNumberField As String
    
    Private postcodeField As String
    
    Private cityField As String
    
    Private languageField As String
    
    ''' <summary>
    ''' DataType token declares the element as xs:token rather than xs:string. The attribute gives
    ''' no element name, so the element is named TraderExciseNumber after the property.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property TraderExciseNumber() As String
        Get
            Return Me.traderExciseNumberField
        End Get
        Set
            Me.traderExciseNumberField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The same token mapping applies to every string element in this class; only the property name
    ''' differs, and that name is also the element name.
    ''' </summary>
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
    ''' XmlAttributeAttribute writes language as an attribute on the consignor element itself, not
    ''' as a child element. With no explicit name, the lowercase property name becomes the attribute
    ''' name, so renaming the property breaks the match on read.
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
''' Each member is written and read as the literal text in its XmlEnumAttribute, never as its
''' integer. The integers follow declaration order: Item1 is 0 through Item5 at 4, then Item8 is 5,
''' Item6 is 6 and Item7 is 7. Casting a number to this enum therefore does not give the member
''' whose text matches that number, and reordering members changes the integers but not the XML.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/a"& _ 
    "eat/dit/adu/adi1/emcssw/tclV32.xsd")>  _
Public Enum DestinationTypeCode
    
    <System.Xml.Serialization.XmlEnumAttribute("1")>  _
    Item1
    
    <System.Xml.Serialization.XmlEnumAttribute("2")>  _
    Item2
    
    <System.Xml.Serialization.XmlEnumAttribute("3")>  _
    Item3
    
    <System.Xml.Serialization.XmlEnumAttribute("4")>  _
    Item4
    
    <System.Xml.Serialization.XmlEnumAttribute("5")>  _
    Item5
    
    ''' <summary>
    ''' Declared out of textual order, so its underlying value is 5. Element text "8" still maps
    ''' here, because the serializer matches on text.
    ''' </summary>
    <System.Xml.Serialization.XmlEnumAttribute("8")>  _
    Item8
    
    ''' <summary>
    ''' Underlying value 6, which here equals its text, but only because Item8 fills slot 5 above
    ''' it.
    ''' </summary>
    <System.Xml.Serialization.XmlEnumAttribute("6")>  _
    Item6
    
    <System.Xml.Serialization.XmlEnumAttribute("7")>  _
    Item7
End Enum

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/a"& _ 
    "eat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
Partial Public Class FirstTransporterTraderType
    
    ''' <summary>
    ''' Same shape as ConsignorTraderType, but keyed by a VAT number instead of an excise number.
    ''' The two classes share no base type, so a change to the address members must be repeated in
    ''' each trader class.
    ''' </summary>
    Private vatNumberField As String
    
    Private traderNameField As String
    
    Private streetNameField As String
    
    Private streetNumberField As String
    
    Private postcodeField As String
    
    Private cityField As String
    
    Private languageField As String
    
    ''' <summary>
    ''' Written as a VatNumber element of type xs:token. It takes the place of the excise number
    ''' held by the consignor.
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
    ''' Serialized as an attribute named language on the first transporter element, as in the other
    ''' trader types.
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
''' Two-valued code written as the text "0" or "1". Item0 has underlying value 0, the default of the
''' enum, so a Flag member that is never assigned is written as "0" and is not left out.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/a"& _ 
    "eat/dit/adu/adi1/emcssw/tclV32.xsd")>  _
Public Enum Flag
    
    <System.Xml.Serialization.XmlEnumAttribute("0")>  _
    Item0
    
    ''' <summary>
    ''' Underlying value 1, written as the text "1".
    ''' </summary>
    <System.Xml.Serialization.XmlEnumAttribute("1")>  _
    Item1
End Enum

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/a"& _ 
    "eat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
Partial Public Class TransportArrangerTraderType
    
    ''' <summary>
    ''' Member for member the same as FirstTransporterTraderType, yet a separate type. An instance
    ''' of one cannot be assigned to a property typed as the other; copy the fields across instead.
    ''' </summary>
    Private vatNumberField As String
    
    Private traderNameField As String
    
    Private streetNameField As String
    
    Private streetNumberField As String
    
    Private postcodeField As String
    
    Private cityField As String
    
    Private languageField As String
    
    ''' <summary>
    ''' Written as a VatNumber element of type xs:token inside the transport arranger element.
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
    ''' Becomes an attribute named language on the transport arranger element.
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
''' Codes are written as the texts "1" to "5". Here declaration order matches the texts, so each
''' member's integer is one less than its text; for example, Item3 is 2.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/a"& _ 
    "eat/dit/adu/adi1/emcssw/tclV32.xsd")>  _
Public Enum CategoryOfWineProduct
    
    <System.Xml.Serialization.XmlEnumAttribute("1")>  _
    Item1
    
    <System.Xml.Serialization.XmlEnumAttribute("2")>  _
    Item2
    
    <System.Xml.Serialization.XmlEnumAttribute("3")>  _
    Item3
    
    <System.Xml.Serialization.XmlEnumAttribute("4")>  _
    Item4
    
    <System.Xml.Serialization.XmlEnumAttribute("5")>  _
    Item5
End Enum

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/a"& _ 
    "eat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
Partial Public Class CompetentAuthorityDispatchOfficeType
    
    ''' <summary>
    ''' Wraps a single reference number. The wrapper means the number is written as a
    ''' ReferenceNumber child inside an element named after the AADContainerType property, not as
    ''' bare text in the container.
    ''' </summary>
    Private referenceNumberField As String
    
    ''' <summary>
    ''' Like every string property here, Nothing omits the ReferenceNumber element, so an empty
    ''' wrapper element is written when the wrapper exists but the number is unset.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property ReferenceNumber() As String
        Get
            Return Me.referenceNumberField
        End Get
        Set
            Me.referenceNumberField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/a"& _ 
    "eat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
Partial Public Class DeliveryPlaceCustomsOfficeType
    
    ''' <summary>
    ''' Same single-reference wrapper as CompetentAuthorityDispatchOfficeType. It is a separate
    ''' type, so it sits in a distinct DeliveryPlaceCustomsOffice element of the container.
    ''' </summary>
    Private referenceNumberField As String
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property ReferenceNumber() As String
        Get
            Return Me.referenceNumberField
        End Get
        Set
            Me.referenceNumberField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/a"& _ 
    "eat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
Partial Public Class DeliveryPlaceTraderType
    
    ''' <summary>
    ''' Identifies the trader by Traderid rather than by an excise or VAT number. The address and
    ''' language members match the other trader types.
    ''' </summary>
    Private traderidField As String
    
    Private traderNameField As String
    
    Private streetNameField As String
    
    Private streetNumberField As String
    
    Private postcodeField As String
    
    Private cityField As String
    
    Private languageField As String
    
    ''' <summary>
    ''' Written as a Traderid element with this exact casing, since the element name comes from the
    ''' property name.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property Traderid() As String
        Get
            Return Me.traderidField
        End Get
        Set
            Me.traderidField = value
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
    ''' Written as an attribute named language on the delivery place element.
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
''' Some codes are multi-digit texts such as "12", "134" and "1234". Each is its own member and is
''' matched by exact text, so the serializer does not read "12" as a combination of the members for
''' "1" and "2".
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/a"& _ 
    "eat/dit/adu/adi1/emcssw/tclV32.xsd")>  _
Public Enum GuarantorTypeCode
    
    <System.Xml.Serialization.XmlEnumAttribute("1")>  _
    Item1
    
    <System.Xml.Serialization.XmlEnumAttribute("2")>  _
    Item2
    
    <System.Xml.Serialization.XmlEnumAttribute("3")>  _
    Item3
    
    <System.Xml.Serialization.XmlEnumAttribute("4")>  _
    Item4
    
    ''' <summary>
    ''' First multi-digit code. Its underlying value is 4, right after Item4 at 3, so the integer
    ''' says nothing about the text.
    ''' </summary>
    <System.Xml.Serialization.XmlEnumAttribute("12")>  _
    Item12
    
    <System.Xml.Serialization.XmlEnumAttribute("13")>  _
    Item13
    
    <System.Xml.Serialization.XmlEnumAttribute("14")>  _
    Item14
    
    <System.Xml.Serialization.XmlEnumAttribute("23")>  _
    Item23
    
    <System.Xml.Serialization.XmlEnumAttribute("24")>  _
    Item24
    
    <System.Xml.Serialization.XmlEnumAttribute("34")>  _
    Item34
    
    <System.Xml.Serialization.XmlEnumAttribute("123")>  _
    Item123
    
    <System.Xml.Serialization.XmlEnumAttribute("124")>  _
    Item124
    
    <System.Xml.Serialization.XmlEnumAttribute("134")>  _
    Item134
    
    <System.Xml.Serialization.XmlEnumAttribute("234")>  _
    Item234
    
    ''' <summary>
    ''' Underlying value 14, written as "1234".
    ''' </summary>
    <System.Xml.Serialization.XmlEnumAttribute("1234")>  _
    Item1234
    
    ''' <summary>
    ''' Declared last, so its integer is 15 although its text is "5". Serialization still writes
    ''' "5".
    ''' </summary>
    <System.Xml.Serialization.XmlEnumAttribute("5")>  _
    Item5
End Enum

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/a"& _ 
    "eat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
Partial Public Class ComplementConsigneeTraderType
    
    ''' <summary>
    ''' Holds a member state code and an exemption certificate serial number, both as tokens. This
    ''' type carries no name, address or language attribute.
    ''' </summary>
    Private memberStateCodeField As String
    
    ''' <summary>
    ''' Written as an element named SerialNumberOfCertificateOfExemption, taken from the property
    ''' name.
    ''' </summary>
    Private serialNumberOfCertificateOfExemptionField As String
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property MemberStateCode() As String
        Get
            Return Me.memberStateCodeField
        End Get
        Set
            Me.memberStateCodeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property SerialNumberOfCertificateOfExemption() As String
        Get
            Return Me.serialNumberOfCertificateOfExemptionField
        End Get
        Set
            Me.serialNumberOfCertificateOfExemptionField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/a"& _ 
    "eat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
Partial Public Class DispatchImportOfficeType
    
    ''' <summary>
    ''' Single-reference wrapper, serialized as the DispatchImportOffice element of the container
    ''' with a ReferenceNumber child.
    ''' </summary>
    Private referenceNumberField As String
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property ReferenceNumber() As String
        Get
            Return Me.referenceNumberField
        End Get
        Set
            Me.referenceNumberField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/a"& _ 
    "eat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
Partial Public Class PlaceOfDispatchTraderType
    
    ''' <summary>
    ''' Place of dispatch trader, keyed by a tax warehouse reference. The name, address and language
    ''' members are laid out like the other trader types.
    ''' </summary>
    Private referenceOfTaxWarehouseField As String
    
    Private traderNameField As String
    
    Private streetNameField As String
    
    Private streetNumberField As String
    
    Private postcodeField As String
    
    Private cityField As String
    
    Private languageField As String
    
    ''' <summary>
    ''' Written as a ReferenceOfTaxWarehouse element of type xs:token.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property ReferenceOfTaxWarehouse() As String
        Get
            Return Me.referenceOfTaxWarehouseField
        End Get
        Set
            Me.referenceOfTaxWarehouseField = value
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
    ''' Serialized as an attribute named language on the place of dispatch element.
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

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/a"& _ 
    "eat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
Partial Public Class AADContainerType
    
    ''' <summary>
    ''' Gathers every part of one movement. All members are references, so any part left Nothing is
    ''' left out when writing and stays Nothing after reading when the element is absent. Callers
    ''' must check each part for Nothing before using it.
    ''' </summary>
    Private consigneeTraderField As ConsigneeTraderType
    
    Private exciseMovementEaadField As ExciseMovementEaadType
    
    Private consignorTraderField As ConsignorTraderType
    
    Private placeOfDispatchTraderField As PlaceOfDispatchTraderType
    
    Private dispatchImportOfficeField As DispatchImportOfficeType
    
    Private complementConsigneeTraderField As ComplementConsigneeTraderType
    
    Private deliveryPlaceTraderField As DeliveryPlaceTraderType
    
    Private deliveryPlaceCustomsOfficeField As DeliveryPlaceCustomsOfficeType
    
    Private competentAuthorityDispatchOfficeField As CompetentAuthorityDispatchOfficeType
    
    Private transportArrangerTraderField As TransportArrangerTraderType
    
    Private firstTransporterTraderField As FirstTransporterTraderType
    
    ''' <summary>
    ''' One of three array members, together with documentCertificateField and bodyEaadField. These
    ''' parts may repeat, while every other part appears at most once.
    ''' </summary>
    Private transportDetailsField() As TransportDetailsType
    
    Private documentCertificateField() As DocumentCertificateType
    
    Private eaadField As EaadType
    
    Private headerEaadField As HeaderEaadType
    
    Private transportModeField As TransportModeType
    
    Private movementGuaranteeField As MovementGuaranteeType
    
    Private bodyEaadField() As BodyEaadType
    
    ''' <summary>
    ''' With no XmlElementAttribute, the element is named ConsigneeTrader after the property, and
    ''' its content follows ConsigneeTraderType.
    ''' </summary>
    Public Property ConsigneeTrader() As ConsigneeTraderType
        Get
            Return Me.consigneeTraderField
        End Get
        Set
            Me.consigneeTraderField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Holds the movement reference and validation time, written as an ExciseMovementEaad element.
    ''' </summary>
    Public Property ExciseMovementEaad() As ExciseMovementEaadType
        Get
            Return Me.exciseMovementEaadField
        End Get
        Set
            Me.exciseMovementEaadField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The consignor part, written as a ConsignorTrader element with the language attribute on that
    ''' element.
    ''' </summary>
    Public Property ConsignorTrader() As ConsignorTraderType
        Get
            Return Me.consignorTraderField
        End Get
        Set
            Me.consignorTraderField = value
        End Set
    End Property
    
    Public Property PlaceOfDispatchTrader() As PlaceOfDispatchTraderType
        Get
            Return Me.placeOfDispatchTraderField
        End Get
        Set
            Me.placeOfDispatchTraderField = value
        End Set
    End Property
    
    Public Property DispatchImportOffice() As DispatchImportOfficeType
        Get
            Return Me.dispatchImportOfficeField
        End Get
        Set
            Me.dispatchImportOfficeField = value
        End Set
    End Property
    
    Public Property ComplementConsigneeTrader() As ComplementConsigneeTraderType
        Get
            Return Me.complementConsigneeTraderField
        End Get
        Set
            Me.complementConsigneeTraderField = value
        End Set
    End Property
    
    Public Property DeliveryPlaceTrader() As DeliveryPlaceTraderType
        Get
            Return Me.deliveryPlaceTraderField
        End Get
        Set
            Me.deliveryPlaceTraderField = value
        End Set
    End Property
    
    Public Property DeliveryPlaceCustomsOffice() As DeliveryPlaceCustomsOfficeType
        Get
            Return Me.deliveryPlaceCustomsOfficeField
        End Get
        Set
            Me.deliveryPlaceCustomsOfficeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Single-reference wrapper for the dispatch office. The element name
    ''' CompetentAuthorityDispatchOffice comes from this property.
    ''' </summary>
    Public Property CompetentAuthorityDispatchOffice() As CompetentAuthorityDispatchOfficeType
        Get
            Return Me.competentAuthorityDispatchOfficeField
        End Get
        Set
            Me.competentAuthorityDispatchOfficeField = value
        End Set
    End Property
    
    Public Property TransportArrangerTrader() As TransportArrangerTraderType
        Get
            Return Me.transportArrangerTraderField
        End Get
        Set
            Me.transportArrangerTraderField = value
        End Set
    End Property
    
    Public Property FirstTransporterTrader() As FirstTransporterTraderType
        Get
            Return Me.firstTransporterTraderField
        End Get
        Set
            Me.firstTransporterTraderField = value
        End Set
    End Property
    
    ''' <summary>
    ''' A named XmlElementAttribute on an array writes each item as its own TransportDetails element
    ''' directly inside the container, with no wrapping list element. A Nothing or empty array
    ''' writes no elements, and reading collects the repeated elements into a new array.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("TransportDetails")>  _
    Public Property TransportDetails() As TransportDetailsType()
        Get
            Return Me.transportDetailsField
        End Get
        Set
            Me.transportDetailsField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Same flat repetition: each certificate becomes a sibling DocumentCertificate element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("DocumentCertificate")>  _
    Public Property DocumentCertificate() As DocumentCertificateType()
        Get
            Return Me.documentCertificateField
        End Get
        Set
            Me.documentCertificateField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Single Eaad element. Unlike the parts above it, this one is not wrapped in an array.
    ''' </summary>
    Public Property Eaad() As EaadType
        Get
            Return Me.eaadField
        End Get
        Set
            Me.eaadField = value
        End Set
    End Property
    
    Public Property HeaderEaad() As HeaderEaadType
        Get
            Return Me.headerEaadField
        End Get
        Set
            Me.headerEaadField = value
        End Set
    End Property
    
    Public Property TransportMode() As TransportModeType
        Get
            Return Me.transportModeField
        End Get
        Set
            Me.transportModeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Single MovementGuarantee element, left out when Nothing.
    ''' </summary>
    Public Property MovementGuarantee() As MovementGuaranteeType
        Get
            Return Me.movementGuaranteeField
        End Get
        Set
            Me.movementGuaranteeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Each body entry is a separate BodyEaad element. Replacing the array replaces every entry,
    ''' because the setter only swaps the reference.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("BodyEaad")>  _
    Public Property BodyEaad() As BodyEaadType()
        Get
            Return Me.bodyEaadField
        End Get
        Set
            Me.bodyEaadField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/a"& _ 
    "eat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
Partial Public Class ExciseMovementEaadType
    
    ''' <summary>
    ''' Holds the movement's reference code and the moment it was validated.
    ''' </summary>
    Private aadReferenceCodeField As String
    
    ''' <summary>
    ''' A Date with no DataType maps to xs:dateTime, so both date and time are written. As a value
    ''' type it is always written, as Date.MinValue if never set, and it cannot signal that the
    ''' element was absent.
    ''' </summary>
    Private dateAndTimeOfValidationOfEaadField As Date
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property AadReferenceCode() As String
        Get
            Return Me.aadReferenceCodeField
        End Get
        Set
            Me.aadReferenceCodeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' With no XmlElementAttribute, the element name is DateAndTimeOfValidationOfEaad and the full
    ''' date and time round-trip.
    ''' </summary>
    Public Property DateAndTimeOfValidationOfEaad() As Date
        Get
            Return Me.dateAndTimeOfValidationOfEaadField
        End Get
        Set
            Me.dateAndTimeOfValidationOfEaadField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/a"& _ 
    "eat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
Partial Public Class ConsigneeTraderType
    
    ''' <summary>
    ''' Consignee trader with Traderid, name and address. It is the only trader type here that also
    ''' carries an EORI number.
    ''' </summary>
    Private traderidField As String
    
    Private traderNameField As String
    
    Private streetNameField As String
    
    Private streetNumberField As String
    
    Private postcodeField As String
    
    Private cityField As String
    
    Private eoriNumberField As String
    
    Private languageField As String
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property Traderid() As String
        Get
            Return Me.traderidField
        End Get
        Set
            Me.traderidField = value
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
    ''' Written as an EoriNumber element of type xs:token, and left out when Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property EoriNumber() As String
        Get
            Return Me.eoriNumberField
        End Get
        Set
            Me.eoriNumberField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Serialized as an attribute named language on the consignee element.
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

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/a"& _ 
    "eat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
Partial Public Class BodyType
    
    ''' <summary>
    ''' The body holds exactly one container. When reading, a missing AADContainer element leaves
    ''' this property Nothing.
    ''' </summary>
    Private aADContainerField As AADContainerType
    
    Public Property AADContainer() As AADContainerType
        Get
            Return Me.aADContainerField
        End Get
        Set
            Me.aADContainerField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/a"& _ 
    "eat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
Partial Public Class CD801AType
    
    ''' <summary>
    ''' Root of the reply: a Header for routing and timing, and a Body with the movement data. Both
    ''' are references and must be checked for Nothing after reading.
    ''' </summary>
    Private headerField As HeaderType
    
    Private bodyField As BodyType
    
    Public Property Header() As HeaderType
        Get
            Return Me.headerField
        End Get
        Set
            Me.headerField = value
        End Set
    End Property
    
    Public Property Body() As BodyType
        Get
            Return Me.bodyField
        End Get
        Set
            Me.bodyField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/a"& _ 
    "eat/dit/adu/adi1/emcssw/tmsV32.xsd")>  _
Partial Public Class HeaderType
    
    ''' <summary>
    ''' The header types sit in a different XML namespace from the body types, so moving a member
    ''' between header and body changes its namespace on the wire.
    ''' </summary>
    Private messageSenderField As String
    
    ''' <summary>
    ''' Backs NombreSender, serialized under that exact name as an xs:token element.
    ''' </summary>
    Private nombreSenderField As String
    
    Private messageRecipientField As String
    
    ''' <summary>
    ''' Date and time of preparation are kept in two separate Date fields. Each is serialized with a
    ''' different DataType, so neither alone holds the full moment.
    ''' </summary>
    Private dateOfPreparationField As Date
    
    Private timeOfPreparationField As Date
    
    Private messageIdentifierField As String
    
    Private correlationIdentifierField As String
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property MessageSender() As String
        Get
            Return Me.messageSenderField
        End Get
        Set
            Me.messageSenderField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property NombreSender() As String
        Get
            Return Me.nombreSenderField
        End Get
        Set
            Me.nombreSenderField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property MessageRecipient() As String
        Get
            Return Me.messageRecipientField
        End Get
        Set
            Me.messageRecipientField = value
        End Set
    End Property
    
    ''' <summary>
    ''' DataType date writes only the calendar date, so any time of day in this value is dropped.
    ''' For example, a value of noon on some day is written as just that day.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
    Public Property DateOfPreparation() As Date
        Get
            Return Me.dateOfPreparationField
        End Get
        Set
            Me.dateOfPreparationField = value
        End Set
    End Property
    
    ''' <summary>
    ''' DataType time writes only the time of day. To rebuild the preparation moment, take the date
    ''' from DateOfPreparation and the time of day from this property.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="time")>  _
    Public Property TimeOfPreparation() As Date
        Get
            Return Me.timeOfPreparationField
        End Get
        Set
            Me.timeOfPreparationField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Written as a MessageIdentifier token. CorrelationIdentifier below is a separate token, and
    ''' no code here links the two.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property MessageIdentifier() As String
        Get
            Return Me.messageIdentifierField
        End Get
        Set
            Me.messageIdentifierField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property CorrelationIdentifier() As String
        Get
            Return Me.correlationIdentifierField
        End Get
        Set
            Me.correlationIdentifierField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Partial Class Ie801RcV32CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Raw results from the completed call. Result reads only element 0.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Friend, so only code in this assembly can build these arguments, normally when it completes
    ''' the asynchronous call.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' The base class keeps the exception, the cancelled flag and the user state.
        ' RaiseExceptionIfNecessary checks these before any result is read.
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' The reply as CD801AType. Reading it repeats the error and cancellation checks on every
    ''' access.
    ''' </summary>
    Public ReadOnly Property Result() As CD801AType
        Get
            ' Throws a TargetInvocationException wrapping the stored error if there is one, or an
            ' InvalidOperationException if the call was cancelled. It must come before the cast,
            ' because after a failure the results do not hold a usable reply.
            Me.RaiseExceptionIfNecessary
            ' Only the first element is used. CType returns Nothing for a Nothing element and
            ' throws InvalidCastException if the element is of another type.
            Return CType(Me.results(0),CD801AType)
        End Get
    End Property
End Class
