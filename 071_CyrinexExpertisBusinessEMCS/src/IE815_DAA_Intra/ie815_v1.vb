' Defines the XML-serializable shape of a generic refusal message under a second schema namespace.
' CD704AType pairs a HeaderType with BodyType2, which wraps one GenericRefusalMessageType holding
' AttributesType1 and repeated FunctionalError entries. The properties only store and return
' fields, and the serializer does the mapping. BodyType2 is written as the XML type BodyType,
' while the other two classes keep their class names as XML type names.
Option Compare Text

Namespace IE815_DAA_Intra

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea" & _
        "t/dit/adu/adi1/emcssw/Ie704V32Sal.xsd"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class GenericRefusalMessageType

        ''' <summary>
        ''' A null Attributes reference leaves that element out of the serialized message.
        ''' </summary>
        Private attributesField As AttributesType1

        ''' <summary>
        ''' Each FunctionalErrorType becomes a sibling FunctionalError element in array order. A
        ''' null or empty array writes none, and reading builds a new array from every match.
        ''' </summary>
        Private functionalErrorField() As FunctionalErrorType

        '''<remarks/>
        Public Property Attributes() As AttributesType1
            Get
                Return Me.attributesField
            End Get
            Set(ByVal value As AttributesType1)
                Me.attributesField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("FunctionalError")> _
        Public Property FunctionalError() As FunctionalErrorType()
            Get
                Return Me.functionalErrorField
            End Get
            Set(ByVal value As FunctionalErrorType())
                Me.functionalErrorField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="BodyType", Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea" & _
        "t/dit/adu/adi1/emcssw/Ie704V32Sal.xsd"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class BodyType2

        ''' <summary>
        ''' A null message here still lets the Body element be written, only empty.
        ''' </summary>
        Private genericRefusalMessageField As GenericRefusalMessageType

        '''<remarks/>
        Public Property GenericRefusalMessage() As GenericRefusalMessageType
            Get
                Return Me.genericRefusalMessageField
            End Get
            Set(ByVal value As GenericRefusalMessageType)
                Me.genericRefusalMessageField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea" & _
        "t/dit/adu/adi1/emcssw/Ie704V32Sal.xsd"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class CD704AType

        Private headerField As HeaderType

        ''' <summary>
        ''' Header and Body are independent references, and nothing here requires either to be set
        ''' before serializing.
        ''' </summary>
        Private bodyField As BodyType2

        '''<remarks/>
        Public Property Header() As HeaderType
            Get
                Return Me.headerField
            End Get
            Set(ByVal value As HeaderType)
                Me.headerField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Body() As BodyType2
            Get
                Return Me.bodyField
            End Get
            Set(ByVal value As BodyType2)
                Me.bodyField = value
            End Set
        End Property
    End Class

End Namespace
