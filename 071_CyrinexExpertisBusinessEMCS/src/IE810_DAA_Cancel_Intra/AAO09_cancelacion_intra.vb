' XmlSerializer reads and writes a refusal message through these classes. CD704AType is the root,
' its Body carries one GenericRefusalMessage, and that message pairs one Attributes block
' identifying the movement with a list of FunctionalError entries. Data only flows down through
' plain properties. No class validates, computes or shares state, so an element absent from the
' XML leaves its property Nothing. The XmlType attributes fix the schema type names and the
' namespace the serializer matches, independent of the .NET class names.
Imports System.Xml.Serialization

Namespace IE810_DAA_Cancel_Intra

    ''' <summary>
    ''' This is the root of the message. Header and Body have no XmlElement attribute, so the
    ''' serializer uses the property names as element names and writes them in declaration order.
    ''' Reordering the properties reorders the output.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie704V32Sal.xsd"),  _
     Global.Microsoft.VisualBasic.CompilerServices.OptionText()> _
    Public Class CD704AType
        
        ''' <summary>
        ''' HeaderType is also the header of CD810AType1, so a change to it affects both messages.
        ''' </summary>
        Private headerField As HeaderType
        
        ''' <summary>
        ''' BodyType2 is this schema's BodyType under another .NET name. See the class below.
        ''' </summary>
        Private bodyField As BodyType2
        
        Public Property Header() As HeaderType
            Get
                Return Me.headerField
            End Get
            Set
                Me.headerField = value
            End Set
        End Property
        
        Public Property Body() As BodyType2
            Get
                Return Me.bodyField
            End Get
            Set
                Me.bodyField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' TypeName keeps the schema name BodyType while the class is BodyType2. That lets it sit in
    ''' this VB namespace beside BodyType1, which maps the BodyType of the cancellation schema
    ''' namespace.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(TypeName:="BodyType", Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie704V32Sal.xsd"),  _
     Global.Microsoft.VisualBasic.CompilerServices.OptionText()> _
    Public Class BodyType2
        
        ''' <summary>
        ''' There is one refusal per body. Nothing here means the Body element is written empty.
        ''' </summary>
        Private genericRefusalMessageField As GenericRefusalMessageType
        
        Public Property GenericRefusalMessage() As GenericRefusalMessageType
            Get
                Return Me.genericRefusalMessageField
            End Get
            Set
                Me.genericRefusalMessageField = value
            End Set
        End Property
    End Class

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie704V32Sal.xsd"),  _
     Global.Microsoft.VisualBasic.CompilerServices.OptionText()> _
    Public Class GenericRefusalMessageType
        
        ''' <summary>
        ''' This holds the identifying block for the movement being refused, typed as
        ''' AttributesType1 for the same name-clash reason as BodyType2.
        ''' </summary>
        Private attributesField As AttributesType1
        
        ''' <summary>
        ''' The field stays Nothing when the message carries no FunctionalError element, so callers
        ''' must test for Nothing before looping.
        ''' </summary>
        Private functionalErrorField() As FunctionalErrorType
        
        Public Property Attributes() As AttributesType1
            Get
                Return Me.attributesField
            End Get
            Set
                Me.attributesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlElement without XmlArray writes each entry as a repeated FunctionalError sibling with
        ''' no wrapper element. On reading, the serializer assigns an array sized to the number of
        ''' such elements found.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlElementAttribute("FunctionalError")> _
        Public Property FunctionalError() As FunctionalErrorType()
            Get
                Return Me.functionalErrorField
            End Get
            Set
                Me.functionalErrorField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The schema type name is AttributesType, but that .NET name is taken by the cancellation
    ''' schema's attributes class with a validation date. Hence the suffix 1.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(TypeName:="AttributesType", Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie704V32Sal.xsd"),  _
     Global.Microsoft.VisualBasic.CompilerServices.OptionText()> _
    Public Class AttributesType1
        
        ''' <summary>
        ''' All three identifiers are plain strings with no format or length check on read or write.
        ''' A Nothing value leaves its element out of the output.
        ''' </summary>
        Private aadReferenceCodeField As String
        
        ''' <summary>
        ''' The sequence number is kept as text, so a caller that compares or increments it must
        ''' parse it first.
        ''' </summary>
        Private sequenceNumberField As String
        
        Private localReferenceNumberField As String
        
        ''' <summary>
        ''' DataType token declares the schema type as xs:token. The value itself stays an ordinary
        ''' String.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property AadReferenceCode() As String
            Get
                Return Me.aadReferenceCodeField
            End Get
            Set
                Me.aadReferenceCodeField = value
            End Set
        End Property
        
        <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property SequenceNumber() As String
            Get
                Return Me.sequenceNumberField
            End Get
            Set
                Me.sequenceNumberField = value
            End Set
        End Property
        
        <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property LocalReferenceNumber() As String
            Get
                Return Me.localReferenceNumberField
            End Get
            Set
                Me.localReferenceNumberField = value
            End Set
        End Property
    End Class

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie704V32Sal.xsd"),  _
     Global.Microsoft.VisualBasic.CompilerServices.OptionText()> _
    Public Class FunctionalErrorType
        
        ''' <summary>
        ''' There is one entry per rejected item. The error code type has no XmlElement override, so
        ''' it is written under the ErrorType element name with whatever mapping
        ''' FunctionalErrorCodes declares.
        ''' </summary>
        Private errorTypeField As FunctionalErrorCodes
        
        Private errorReasonField As String
        
        Private errorLocationField As String
        
        Private originalAttributeValueField As String
        
        Public Property ErrorType() As FunctionalErrorCodes
            Get
                Return Me.errorTypeField
            End Get
            Set
                Me.errorTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The reason is free text taken as read.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property ErrorReason() As String
            Get
                Return Me.errorReasonField
            End Get
            Set
                Me.errorReasonField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The location is kept as the text the message supplies, with no parsing into a path or
        ''' index here.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property ErrorLocation() As String
            Get
                Return Me.errorLocationField
            End Get
            Set
                Me.errorLocationField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The rejected value is held as a string even when the original was numeric or a date, so
        ''' nothing is lost in conversion.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property OriginalAttributeValue() As String
            Get
                Return Me.originalAttributeValueField
            End Get
            Set
                Me.originalAttributeValueField = value
            End Set
        End Property
    End Class

End Namespace
