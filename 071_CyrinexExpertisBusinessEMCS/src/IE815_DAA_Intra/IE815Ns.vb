' Holds the object tree that XmlSerializer maps to and from one XML message. CD801AType is the
' root, with a Header, a Body and a Test attribute; BodyType1 wraps one AADContainer;
' AADContainerType carries the remaining single child objects and three repeating arrays. No type
' holds logic: each property only reads or writes its backing field, so whatever a caller assigns
' is exactly what gets serialized. Callers build the tree from the top down before serializing,
' and after deserializing they walk it from Header and Body downward. All three types share one
' XML namespace, so their element names are qualified the same way.
Option Compare Text
Option Explicit On

Imports System.Xml.Serialization

Namespace IE815_DAA_Intra

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/" & _
        "aeat/dit/adu/adi1/emcssw/Ie801V32Sal.xsd")> _
    Partial Public Class CD801AType

        ''' <summary>
        ''' Nothing by default; the serializer leaves a Nothing reference out of the XML rather than
        ''' writing an empty element.
        ''' </summary>
        Private headerField As HeaderType

        Private bodyField As BodyType1

        ''' <summary>
        ''' Holds plain text with no checking. Any value is accepted, and Nothing drops the
        ''' attribute from the output.
        ''' </summary>
        Private testField As String

        ''' <summary>
        ''' Written as a Header child element. The serializer emits members in the order they are
        ''' declared, so Header comes before Body, and moving these properties would change the
        ''' element order in the output.
        ''' </summary>
        Public Property Header() As HeaderType
            Get
                Return Me.headerField
            End Get
            Set(ByVal value As HeaderType)
                Me.headerField = value
            End Set
        End Property

        Public Property Body() As BodyType1
            Get
                Return Me.bodyField
            End Get
            Set(ByVal value As BodyType1)
                Me.bodyField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as an attribute on the root element rather than as a child element, so it can
        ''' carry only text and no nested content.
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="BodyType", Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/adu" & _
        "anas/es/aeat/dit/adu/adi1/emcssw/Ie801V32Sal.xsd")> _
    Partial Public Class BodyType1

        ''' <summary>
        ''' The only member of the body. If Body is set but this is Nothing, Body is written as an
        ''' empty element.
        ''' </summary>
        Private aADContainerField As AADContainerType

        Public Property AADContainer() As AADContainerType
            Get
                Return Me.aADContainerField
            End Get
            Set(ByVal value As AADContainerType)
                Me.aADContainerField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/" & _
        "aeat/dit/adu/adi1/emcssw/Ie801V32Sal.xsd")> _
    Partial Public Class AADContainerType

        ''' <summary>
        ''' The single-occurrence children start as Nothing and are omitted from the XML until they
        ''' are assigned. Their declaration order, through the property order below, fixes the order
        ''' of the child elements.
        ''' </summary>
        Private consigneeTraderField As ConsigneeTraderType1

        Private exciseMovementEaadField As ExciseMovementEaadType

        Private consignorTraderField As ConsignorTraderType1

        Private placeOfDispatchTraderField As PlaceOfDispatchTraderType1

        Private dispatchImportOfficeField As DispatchImportOfficeType1

        Private complementConsigneeTraderField As ComplementConsigneeTraderType1

        Private deliveryPlaceTraderField As DeliveryPlaceTraderType1

        Private deliveryPlaceCustomsOfficeField As DeliveryPlaceCustomsOfficeType1

        Private competentAuthorityDispatchOfficeField As CompetentAuthorityDispatchOfficeType1

        Private transportArrangerTraderField As TransportArrangerTraderType1

        Private firstTransporterTraderField As FirstTransporterTraderType1

        ''' <summary>
        ''' Arrays are written as repeated sibling elements with no wrapper. Nothing or a
        ''' zero-length array produces no TransportDetails elements at all. On reading, the
        ''' serializer builds the array from however many occurrences it finds.
        ''' </summary>
        Private transportDetailsField() As TransportDetailsType1

        Private documentCertificateField() As DocumentCertificateType1

        Private eaadField As EaadType

        Private headerEaadField As HeaderEaadType1

        Private transportModeField As TransportModeType1

        Private movementGuaranteeField As MovementGuaranteeType1

        Private bodyEaadField() As BodyEaadType1

        ''' <summary>
        ''' Every property below returns and stores the field itself, with no copy. A caller that
        ''' keeps a returned object or array and changes it also changes what this container will
        ''' serialize.
        ''' </summary>
        Public Property ConsigneeTrader() As ConsigneeTraderType1
            Get
                Return Me.consigneeTraderField
            End Get
            Set(ByVal value As ConsigneeTraderType1)
                Me.consigneeTraderField = value
            End Set
        End Property

        Public Property ExciseMovementEaad() As ExciseMovementEaadType
            Get
                Return Me.exciseMovementEaadField
            End Get
            Set(ByVal value As ExciseMovementEaadType)
                Me.exciseMovementEaadField = value
            End Set
        End Property

        Public Property ConsignorTrader() As ConsignorTraderType1
            Get
                Return Me.consignorTraderField
            End Get
            Set(ByVal value As ConsignorTraderType1)
                Me.consignorTraderField = value
            End Set
        End Property

        Public Property PlaceOfDispatchTrader() As PlaceOfDispatchTraderType1
            Get
                Return Me.placeOfDispatchTraderField
            End Get
            Set(ByVal value As PlaceOfDispatchTraderType1)
                Me.placeOfDispatchTraderField = value
            End Set
        End Property

        Public Property DispatchImportOffice() As DispatchImportOfficeType1
            Get
                Return Me.dispatchImportOfficeField
            End Get
            Set(ByVal value As DispatchImportOfficeType1)
                Me.dispatchImportOfficeField = value
            End Set
        End Property

        Public Property ComplementConsigneeTrader() As ComplementConsigneeTraderType1
            Get
                Return Me.complementConsigneeTraderField
            End Get
            Set(ByVal value As ComplementConsigneeTraderType1)
                Me.complementConsigneeTraderField = value
            End Set
        End Property

        Public Property DeliveryPlaceTrader() As DeliveryPlaceTraderType1
            Get
                Return Me.deliveryPlaceTraderField
            End Get
            Set(ByVal value As DeliveryPlaceTraderType1)
                Me.deliveryPlaceTraderField = value
            End Set
        End Property

        Public Property DeliveryPlaceCustomsOffice() As DeliveryPlaceCustomsOfficeType1
            Get
                Return Me.deliveryPlaceCustomsOfficeField
            End Get
            Set(ByVal value As DeliveryPlaceCustomsOfficeType1)
                Me.deliveryPlaceCustomsOfficeField = value
            End Set
        End Property

        Public Property CompetentAuthorityDispatchOffice() As CompetentAuthorityDispatchOfficeType1
            Get
                Return Me.competentAuthorityDispatchOfficeField
            End Get
            Set(ByVal value As CompetentAuthorityDispatchOfficeType1)
                Me.competentAuthorityDispatchOfficeField = value
            End Set
        End Property

        Public Property TransportArrangerTrader() As TransportArrangerTraderType1
            Get
                Return Me.transportArrangerTraderField
            End Get
            Set(ByVal value As TransportArrangerTraderType1)
                Me.transportArrangerTraderField = value
            End Set
        End Property

        Public Property FirstTransporterTrader() As FirstTransporterTraderType1
            Get
                Return Me.firstTransporterTraderField
            End Get
            Set(ByVal value As FirstTransporterTraderType1)
                Me.firstTransporterTraderField = value
            End Set
        End Property

        ''' <summary>
        ''' Names each item TransportDetails and places the items inline. Without this attribute the
        ''' serializer would wrap the items in one TransportDetails element and name each child
        ''' after its type.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("TransportDetails")> _
        Public Property TransportDetails() As TransportDetailsType1()
            Get
                Return Me.transportDetailsField
            End Get
            Set(ByVal value As TransportDetailsType1())
                Me.transportDetailsField = value
            End Set
        End Property

        ''' <summary>
        ''' Uses the same inline repetition as TransportDetails. The setter replaces the whole
        ''' array, so adding one certificate means building a new, longer array and assigning it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("DocumentCertificate")> _
        Public Property DocumentCertificate() As DocumentCertificateType1()
            Get
                Return Me.documentCertificateField
            End Get
            Set(ByVal value As DocumentCertificateType1())
                Me.documentCertificateField = value
            End Set
        End Property

        Public Property Eaad() As EaadType
            Get
                Return Me.eaadField
            End Get
            Set(ByVal value As EaadType)
                Me.eaadField = value
            End Set
        End Property

        Public Property HeaderEaad() As HeaderEaadType1
            Get
                Return Me.headerEaadField
            End Get
            Set(ByVal value As HeaderEaadType1)
                Me.headerEaadField = value
            End Set
        End Property

        Public Property TransportMode() As TransportModeType1
            Get
                Return Me.transportModeField
            End Get
            Set(ByVal value As TransportModeType1)
                Me.transportModeField = value
            End Set
        End Property

        Public Property MovementGuarantee() As MovementGuaranteeType1
            Get
                Return Me.movementGuaranteeField
            End Get
            Set(ByVal value As MovementGuaranteeType1)
                Me.movementGuaranteeField = value
            End Set
        End Property

        ''' <summary>
        ''' Entries are written in array order, so an entry's index matches its position among the
        ''' BodyEaad elements in the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("BodyEaad")> _
        Public Property BodyEaad() As BodyEaadType1()
            Get
                Return Me.bodyEaadField
            End Get
            Set(ByVal value As BodyEaadType1())
                Me.bodyEaadField = value
            End Set
        End Property
    End Class

End Namespace
