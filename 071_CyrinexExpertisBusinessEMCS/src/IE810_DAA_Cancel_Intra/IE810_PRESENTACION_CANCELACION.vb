' XmlSerializer uses these classes for a cancellation message. CD810AType1 is the root, with a
' Header, a Body and a Test attribute. The Body holds one ConfirmationOfCancellationOfEaad, which
' groups three parts: an Attributes block with the validation time and certificate, the
' ExciseMovementEaad reference code, and a Cancellation with its reason code and optional free
' text. Callers fill the tree from the top down before serializing, and any reference left Nothing
' is left out of the XML. Several classes carry a 1 suffix while their XmlType TypeName keeps the
' schema's own type name.
Imports System.Xml.Serialization

Namespace IE810_DAA_Cancel_Intra

    ''' <summary>
    ''' The schema type name stays CD810AType while the class is CD810AType1. Code creating the
    ''' serializer selects this class by its .NET name.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(TypeName:="CD810AType", Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie810V32Sal.xsd"),  _
     Global.Microsoft.VisualBasic.CompilerServices.OptionText()> _
    Public Class CD810AType1
        
        ''' <summary>
        ''' This is the same HeaderType the refusal message root uses.
        ''' </summary>
        Private headerField As HeaderType
        
        Private bodyField As BodyType1
        
        ''' <summary>
        ''' Test has no default value. Left Nothing, the attribute is omitted entirely rather than
        ''' written empty.
        ''' </summary>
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
        ''' XmlAttribute puts Test on the root element as an attribute instead of a child element.
        ''' Any string is accepted.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Test() As String
            Get
                Return Me.testField
            End Get
            Set
                Me.testField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' BodyType1 and BodyType2 both map the schema name BodyType, each in its own schema namespace.
    ''' The suffix only separates them in this VB namespace.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(TypeName:="BodyType", Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie810V32Sal.xsd"),  _
     Global.Microsoft.VisualBasic.CompilerServices.OptionText()> _
    Public Class BodyType1
        
        ''' <summary>
        ''' This holds the only payload of the body.
        ''' </summary>
        Private confirmationOfCancellationOfEaadField As ConfirmationOfCancellationOfEaadType1
        
        Public Property ConfirmationOfCancellationOfEaad() As ConfirmationOfCancellationOfEaadType1
            Get
                Return Me.confirmationOfCancellationOfEaadField
            End Get
            Set
                Me.confirmationOfCancellationOfEaadField = value
            End Set
        End Property
    End Class

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(TypeName:="ConfirmationOfCancellationOfEaadType", Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie810V32Sal.xsd"),  _
     Global.Microsoft.VisualBasic.CompilerServices.OptionText()> _
    Public Class ConfirmationOfCancellationOfEaadType1
        
        ''' <summary>
        ''' This block uses AttributesType with the validation date, not the refusal message's
        ''' AttributesType1.
        ''' </summary>
        Private attributesField As AttributesType
        
        ''' <summary>
        ''' This identifies which movement is being cancelled, by its reference code.
        ''' </summary>
        Private exciseMovementEaadField As ExciseMovementEaadType1
        
        ''' <summary>
        ''' This carries why the movement is cancelled.
        ''' </summary>
        Private cancellationField As CancellationType1
        
        Public Property Attributes() As AttributesType
            Get
                Return Me.attributesField
            End Get
            Set
                Me.attributesField = value
            End Set
        End Property
        
        Public Property ExciseMovementEaad() As ExciseMovementEaadType1
            Get
                Return Me.exciseMovementEaadField
            End Get
            Set
                Me.exciseMovementEaadField = value
            End Set
        End Property
        
        Public Property Cancellation() As CancellationType1
            Get
                Return Me.cancellationField
            End Get
            Set
                Me.cancellationField = value
            End Set
        End Property
    End Class

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie810V32Sal.xsd"),  _
     Global.Microsoft.VisualBasic.CompilerServices.OptionText()> _
    Public Class AttributesType
        
        ''' <summary>
        ''' The date defaults to Date.MinValue until assigned, and that default is never written
        ''' unless the Specified flag below is True.
        ''' </summary>
        Private dateAndTimeOfValidationOfCancellationField As Date
        
        ''' <summary>
        ''' This is the XmlSerializer Specified pattern: a Boolean named after a member plus
        ''' Specified decides whether that member's element is emitted. Setting the date alone does
        ''' not make it appear. On reading, the serializer sets the flag True only when the element
        ''' was present.
        ''' </summary>
        Private dateAndTimeOfValidationOfCancellationFieldSpecified As Boolean
        
        Private certificadoElectronicoField As String
        
        ''' <summary>
        ''' Date without a DataType maps to xs:dateTime, so the time of day is written along with
        ''' the date.
        ''' </summary>
        Public Property DateAndTimeOfValidationOfCancellation() As Date
            Get
                Return Me.dateAndTimeOfValidationOfCancellationField
            End Get
            Set
                Me.dateAndTimeOfValidationOfCancellationField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. It only gates the date element.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property DateAndTimeOfValidationOfCancellationSpecified() As Boolean
            Get
                Return Me.dateAndTimeOfValidationOfCancellationFieldSpecified
            End Get
            Set
                Me.dateAndTimeOfValidationOfCancellationFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The certificate is held as a token string. It is not parsed or checked here.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property CertificadoElectronico() As String
            Get
                Return Me.certificadoElectronicoField
            End Get
            Set
                Me.certificadoElectronicoField = value
            End Set
        End Property
    End Class

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(TypeName:="ExciseMovementEaadType", Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie810V32Sal.xsd"),  _
     Global.Microsoft.VisualBasic.CompilerServices.OptionText()> _
    Public Class ExciseMovementEaadType1
        
        ''' <summary>
        ''' This is the only field of the movement block. Nothing drops the element, leaving
        ''' ExciseMovementEaad empty.
        ''' </summary>
        Private aadReferenceCodeField As String
        
        <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property AadReferenceCode() As String
            Get
                Return Me.aadReferenceCodeField
            End Get
            Set
                Me.aadReferenceCodeField = value
            End Set
        End Property
    End Class

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(TypeName:="CancellationType", Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie810V32Sal.xsd"),  _
     Global.Microsoft.VisualBasic.CompilerServices.OptionText()> _
    Public Class CancellationType1
        
        ''' <summary>
        ''' The reason code is a free string with no check against a code list in this class.
        ''' </summary>
        Private cancellationReasonCodeField As String
        
        ''' <summary>
        ''' Nothing drops the ComplementaryInformation element, so the free text is optional from
        ''' the caller's side.
        ''' </summary>
        Private complementaryInformationField As LSDComplementaryInformationType1
        
        <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property CancellationReasonCode() As String
            Get
                Return Me.cancellationReasonCodeField
            End Get
            Set
                Me.cancellationReasonCodeField = value
            End Set
        End Property
        
        Public Property ComplementaryInformation() As LSDComplementaryInformationType1
            Get
                Return Me.complementaryInformationField
            End Get
            Set
                Me.complementaryInformationField = value
            End Set
        End Property
    End Class

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(TypeName:="LSDComplementaryInformationType", Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie810V32Sal.xsd"),  _
     Global.Microsoft.VisualBasic.CompilerServices.OptionText()> _
    Public Class LSDComplementaryInformationType1
        
        ''' <summary>
        ''' The text and its language tag travel together on one element.
        ''' </summary>
        Private languageField As String
        
        Private valueField As String
        
        ''' <summary>
        ''' The lowercase property name is used as written, so the attribute name in the XML is
        ''' exactly language.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")> _
        Public Property language() As String
            Get
                Return Me.languageField
            End Get
            Set
                Me.languageField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlText makes Value the element's character content. For example, language es and Value
        ''' abc give a ComplementaryInformation element with attribute language set to es and text
        ''' abc.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlTextAttribute(DataType:="token")> _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                ' Inside this setter, value names the implicit Set parameter, not the Value
                ' property. A parameter wins over a member in VB's case-insensitive name lookup,
                ' so this line stores the incoming text.
                Me.valueField = value
            End Set
        End Property
    End Class

End Namespace
