' Defines the XML-serializable object graph of a response document. CD801AType is the root and
' holds a HeaderType with message routing and timing data, plus a BodyType whose single
' AADContainer gathers the consignee and other party sections, transport, certificate, header and
' body item sections. Every class is a property bag over private fields with no validation, so any
' member may be Nothing, and the XmlSerializer attributes alone decide element names, namespaces
' and value formats. Ie801RcV32CompletedEventArgs carries the outcome of an asynchronous call and
' hands back the deserialized CD801AType through Result, which first raises any stored error or
' cancellation.
Option Strict Off
Option Explicit On

Namespace IE801Rc_DAA_Intra
    
    ''' <summary>
    ''' Consignee party section. Every string member is serialized with the xs:token data type.
    ''' There is no constructor logic, so unset members stay Nothing and are left out of the XML
    ''' instead of being written as empty elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/di"& _ 
        "t/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
    Public Class ConsigneeTraderType
        
        Private traderidField As String
        
        Private traderNameField As String
        
        Private streetNameField As String
        
        Private streetNumberField As String
        
        Private postcodeField As String
        
        Private cityField As String
        
        Private eoriNumberField As String
        
        ''' <summary>
        ''' Backs the language property, which unlike the other members here is mapped to an XML
        ''' attribute on the consignee element rather than to a child element.
        ''' </summary>
        Private languageField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property Traderid() As String
            Get
                Return Me.traderidField
            End Get
            Set
                Me.traderidField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property TraderName() As String
            Get
                Return Me.traderNameField
            End Get
            Set
                Me.traderNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property StreetName() As String
            Get
                Return Me.streetNameField
            End Get
            Set
                Me.streetNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property StreetNumber() As String
            Get
                Return Me.streetNumberField
            End Get
            Set
                Me.streetNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property Postcode() As String
            Get
                Return Me.postcodeField
            End Get
            Set
                Me.postcodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property EoriNumber() As String
            Get
                Return Me.eoriNumberField
            End Get
            Set
                Me.eoriNumberField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/di"& _ 
        "t/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
    Public Class AADContainerType
        
        ''' <summary>
        ''' Sections of the container. The single-valued ones are plain references that stay Nothing
        ''' until assigned, and while Nothing they are omitted from the XML.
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
        ''' TransportDetails, DocumentCertificate and BodyEaad are arrays mapped with
        ''' XmlElementAttribute. Each entry therefore becomes a repeated sibling element with no
        ''' wrapper element, and a Nothing array produces no elements at all.
        ''' </summary>
        Private transportDetailsField() As TransportDetailsType
        
        Private documentCertificateField() As DocumentCertificateType
        
        Private eaadField As EaadType
        
        Private headerEaadField As HeaderEaadType
        
        Private transportModeField As TransportModeType
        
        Private movementGuaranteeField As MovementGuaranteeType
        
        Private bodyEaadField() As BodyEaadType
        
        '''<remarks/>
        Public Property ConsigneeTrader() As ConsigneeTraderType
            Get
                Return Me.consigneeTraderField
            End Get
            Set
                Me.consigneeTraderField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ExciseMovementEaad() As ExciseMovementEaadType
            Get
                Return Me.exciseMovementEaadField
            End Get
            Set
                Me.exciseMovementEaadField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ConsignorTrader() As ConsignorTraderType
            Get
                Return Me.consignorTraderField
            End Get
            Set
                Me.consignorTraderField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PlaceOfDispatchTrader() As PlaceOfDispatchTraderType
            Get
                Return Me.placeOfDispatchTraderField
            End Get
            Set
                Me.placeOfDispatchTraderField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DispatchImportOffice() As DispatchImportOfficeType
            Get
                Return Me.dispatchImportOfficeField
            End Get
            Set
                Me.dispatchImportOfficeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ComplementConsigneeTrader() As ComplementConsigneeTraderType
            Get
                Return Me.complementConsigneeTraderField
            End Get
            Set
                Me.complementConsigneeTraderField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DeliveryPlaceTrader() As DeliveryPlaceTraderType
            Get
                Return Me.deliveryPlaceTraderField
            End Get
            Set
                Me.deliveryPlaceTraderField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DeliveryPlaceCustomsOffice() As DeliveryPlaceCustomsOfficeType
            Get
                Return Me.deliveryPlaceCustomsOfficeField
            End Get
            Set
                Me.deliveryPlaceCustomsOfficeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CompetentAuthorityDispatchOffice() As CompetentAuthorityDispatchOfficeType
            Get
                Return Me.competentAuthorityDispatchOfficeField
            End Get
            Set
                Me.competentAuthorityDispatchOfficeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TransportArrangerTrader() As TransportArrangerTraderType
            Get
                Return Me.transportArrangerTraderField
            End Get
            Set
                Me.transportArrangerTraderField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FirstTransporterTrader() As FirstTransporterTraderType
            Get
                Return Me.firstTransporterTraderField
            End Get
            Set
                Me.firstTransporterTraderField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("TransportDetails")>  _
        Public Property TransportDetails() As TransportDetailsType()
            Get
                ' The stored array is returned as the same reference, so changes a caller makes to
                ' its elements are seen by the container without calling the setter.
                Return Me.transportDetailsField
            End Get
            Set
                Me.transportDetailsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("DocumentCertificate")>  _
        Public Property DocumentCertificate() As DocumentCertificateType()
            Get
                Return Me.documentCertificateField
            End Get
            Set
                Me.documentCertificateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Eaad() As EaadType
            Get
                Return Me.eaadField
            End Get
            Set
                Me.eaadField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property HeaderEaad() As HeaderEaadType
            Get
                Return Me.headerEaadField
            End Get
            Set
                Me.headerEaadField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TransportMode() As TransportModeType
            Get
                Return Me.transportModeField
            End Get
            Set
                Me.transportModeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MovementGuarantee() As MovementGuaranteeType
            Get
                Return Me.movementGuaranteeField
            End Get
            Set
                Me.movementGuaranteeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("BodyEaad")>  _
        Public Property BodyEaad() As BodyEaadType()
            Get
                ' Same reference behaviour as the other arrays: returning the field hands out the
                ' container's own array, so item order as stored is the order written.
                Return Me.bodyEaadField
            End Get
            Set
                Me.bodyEaadField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/di"& _ 
        "t/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
    Public Class BodyType
        
        ''' <summary>
        ''' Only child of the body. When it is Nothing, the body element is still written if the
        ''' BodyType itself is set, but it has no content.
        ''' </summary>
        Private aADContainerField As AADContainerType
        
        '''<remarks/>
        Public Property AADContainer() As AADContainerType
            Get
                Return Me.aADContainerField
            End Get
            Set
                Me.aADContainerField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/di"& _
        "t/adu/adi1/emcssw/tmsV32.xsd")>  _
    Public Class HeaderType
        
        ''' <summary>
        ''' HeaderType is bound to a different XML namespace from the other types in this namespace,
        ''' so its child elements are qualified by that namespace rather than by the body's.
        ''' </summary>
        Private messageSenderField As String
        
        Private nombreSenderField As String
        
        Private messageRecipientField As String
        
        ''' <summary>
        ''' DateOfPreparation and TimeOfPreparation are value types with no companion Specified
        ''' flag, so they are always written; an unset one goes out as Date.MinValue.
        ''' </summary>
        Private dateOfPreparationField As Date
        
        Private timeOfPreparationField As Date
        
        Private messageIdentifierField As String
        
        Private correlationIdentifierField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property MessageSender() As String
            Get
                Return Me.messageSenderField
            End Get
            Set
                Me.messageSenderField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property NombreSender() As String
            Get
                Return Me.nombreSenderField
            End Get
            Set
                Me.nombreSenderField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property MessageRecipient() As String
            Get
                Return Me.messageRecipientField
            End Get
            Set
                Me.messageRecipientField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property DateOfPreparation() As Date
            Get
                ' Mapped as xs:date, so only the date portion of this Date is written and any time
                ' of day it carries is dropped from the XML.
                Return Me.dateOfPreparationField
            End Get
            Set
                Me.dateOfPreparationField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="time")>  _
        Public Property TimeOfPreparation() As Date
            Get
                ' Mapped as xs:time, so only the time of day of this Date is written; its date
                ' part is not part of the XML.
                Return Me.timeOfPreparationField
            End Get
            Set
                Me.timeOfPreparationField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property MessageIdentifier() As String
            Get
                Return Me.messageIdentifierField
            End Get
            Set
                Me.messageIdentifierField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/di"& _ 
        "t/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
    Public Class CD801AType
        
        ''' <summary>
        ''' Response root. Header and Body are independent references, and either may be Nothing
        ''' after deserialization if its element was absent.
        ''' </summary>
        Private headerField As HeaderType
        
        Private bodyField As BodyType
        
        '''<remarks/>
        Public Property Header() As HeaderType
            Get
                Return Me.headerField
            End Get
            Set
                Me.headerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Body() As BodyType
            Get
                Return Me.bodyField
            End Get
            Set
                Me.bodyField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Ie801RcV32CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw result array handed over by the SOAP layer; index 0 holds the response object.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Declared Friend, so only code in this assembly creates these arguments. The exception,
        ''' cancelled flag and userState go to the base class, which Result consults before touching
        ''' the array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CD801AType
            Get
                ' Throws a TargetInvocationException wrapping the stored error when the call
                ' failed, or an InvalidOperationException when it was cancelled. Handlers that can
                ' see failures must therefore check Error or Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                ' Only reached on success. The first element is converted to CD801AType, and with
                ' Option Strict Off that conversion is checked at run time.
                Return CType(Me.results(0),CD801AType)
            End Get
        End Property
    End Class
End Namespace
