Option Compare Text
Option Strict Off
Option Explicit On

Namespace IE813Rc_CambioLugarEntrega_Intra
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" & _
        "dit/adu/adi1/emcssw/Ie813RcV32Sal.xsd")>  _
    Public Class ChangedDestinationType
        
        Private destinationTypeCodeField As ChangeOfDestinationTypeCode
        
        Private newConsigneeTraderField As NewConsigneeTraderType
        
        Private deliveryPlaceTraderField As DeliveryPlaceTraderType
        
        Private deliveryPlaceCustomsOfficeField As DeliveryPlaceCustomsOfficeType
        
        Public Property DestinationTypeCode() As ChangeOfDestinationTypeCode
            Get
                Return Me.destinationTypeCodeField
            End Get
            Set
                Me.destinationTypeCodeField = value
            End Set
        End Property
        
        Public Property NewConsigneeTrader() As NewConsigneeTraderType
            Get
                Return Me.newConsigneeTraderField
            End Get
            Set
                Me.newConsigneeTraderField = value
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" & _
        "dit/adu/adi1/emcssw/Ie813RcV32Sal.xsd")>  _
    Public Class NewConsigneeTraderType
        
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
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property EoriNumber() As String
            Get
                Return Me.eoriNumberField
            End Get
            Set
                Me.eoriNumberField = value
            End Set
        End Property
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" & _
        "dit/adu/adi1/emcssw/Ie813RcV32Sal.xsd")>  _
    Public Class UpdateEaadType
        
        Private aadReferenceCodeField As String
        
        Private journeyTimeField As String
        
        Private changedTransportArrangementField As TransportArrangement
        
        Private changedTransportArrangementFieldSpecified As Boolean
        
        Private sequenceNumberField As String
        
        Private invoiceDateField As Date
        
        Private invoiceDateFieldSpecified As Boolean
        
        Private invoiceNumberField As String
        
        Private transportModeCodeField As String
        
        Private complementaryInformationField As LSDComplementaryInformationType
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property AadReferenceCode() As String
            Get
                Return Me.aadReferenceCodeField
            End Get
            Set
                Me.aadReferenceCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property JourneyTime() As String
            Get
                Return Me.journeyTimeField
            End Get
            Set
                Me.journeyTimeField = value
            End Set
        End Property
        
        Public Property ChangedTransportArrangement() As TransportArrangement
            Get
                Return Me.changedTransportArrangementField
            End Get
            Set
                Me.changedTransportArrangementField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ChangedTransportArrangementSpecified() As Boolean
            Get
                Return Me.changedTransportArrangementFieldSpecified
            End Get
            Set
                Me.changedTransportArrangementFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property SequenceNumber() As String
            Get
                Return Me.sequenceNumberField
            End Get
            Set
                Me.sequenceNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property InvoiceDate() As Date
            Get
                Return Me.invoiceDateField
            End Get
            Set
                Me.invoiceDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property InvoiceDateSpecified() As Boolean
            Get
                Return Me.invoiceDateFieldSpecified
            End Get
            Set
                Me.invoiceDateFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property InvoiceNumber() As String
            Get
                Return Me.invoiceNumberField
            End Get
            Set
                Me.invoiceNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property TransportModeCode() As String
            Get
                Return Me.transportModeCodeField
            End Get
            Set
                Me.transportModeCodeField = value
            End Set
        End Property
        
        Public Property ComplementaryInformation() As LSDComplementaryInformationType
            Get
                Return Me.complementaryInformationField
            End Get
            Set
                Me.complementaryInformationField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" & _
        "dit/adu/adi1/emcssw/Ie813RcV32Sal.xsd")>  _
    Public Class LSDComplementaryInformationType
        
        Private languageField As String
        
        Private valueField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")>  _
        Public Property language() As String
            Get
                Return Me.languageField
            End Get
            Set
                Me.languageField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlTextAttribute(DataType:="token")>  _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" & _
        "dit/adu/adi1/emcssw/Ie813RcV32Sal.xsd")>  _
    Public Class LSDSealInformationType
        
        Private languageField As String
        
        Private valueField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")>  _
        Public Property language() As String
            Get
                Return Me.languageField
            End Get
            Set
                Me.languageField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlTextAttribute(DataType:="token")>  _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" & _
        "dit/adu/adi1/emcssw/Ie813RcV32Sal.xsd")>  _
    Public Class TransportDetailsType
        
        Private transportUnitCodeField As String
        
        Private identityOfTransportUnitsField As String
        
        Private commercialSealIdentificationField As String
        
        Private complementaryInformationField As LSDComplementaryInformationType
        
        Private sealInformationField As LSDSealInformationType
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property TransportUnitCode() As String
            Get
                Return Me.transportUnitCodeField
            End Get
            Set
                Me.transportUnitCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property IdentityOfTransportUnits() As String
            Get
                Return Me.identityOfTransportUnitsField
            End Get
            Set
                Me.identityOfTransportUnitsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property CommercialSealIdentification() As String
            Get
                Return Me.commercialSealIdentificationField
            End Get
            Set
                Me.commercialSealIdentificationField = value
            End Set
        End Property
        
        Public Property ComplementaryInformation() As LSDComplementaryInformationType
            Get
                Return Me.complementaryInformationField
            End Get
            Set
                Me.complementaryInformationField = value
            End Set
        End Property
        
        Public Property SealInformation() As LSDSealInformationType
            Get
                Return Me.sealInformationField
            End Get
            Set
                Me.sealInformationField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" & _
        "dit/adu/adi1/emcssw/Ie813RcV32Sal.xsd")>  _
    Public Class NewTransporterTraderType
        
        Private vatNumberField As String
        
        Private traderNameField As String
        
        Private streetNameField As String
        
        Private streetNumberField As String
        
        Private postcodeField As String
        
        Private cityField As String
        
        Private languageField As String
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" & _
        "dit/adu/adi1/emcssw/Ie813RcV32Sal.xsd")>  _
    Public Class NewTransportArrangerTraderType
        
        Private vatNumberField As String
        
        Private traderNameField As String
        
        Private streetNameField As String
        
        Private streetNumberField As String
        
        Private postcodeField As String
        
        Private cityField As String
        
        Private languageField As String
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" & _
        "dit/adu/adi1/emcssw/Ie813RcV32Sal.xsd")>  _
    Public Class AttributesType
        
        Private dateAndTimeOfValidationOfChangeOfDestinationField As Date
        
        Private dateAndTimeOfValidationOfChangeOfDestinationFieldSpecified As Boolean
        
        Public Property DateAndTimeOfValidationOfChangeOfDestination() As Date
            Get
                Return Me.dateAndTimeOfValidationOfChangeOfDestinationField
            End Get
            Set
                Me.dateAndTimeOfValidationOfChangeOfDestinationField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DateAndTimeOfValidationOfChangeOfDestinationSpecified() As Boolean
            Get
                Return Me.dateAndTimeOfValidationOfChangeOfDestinationFieldSpecified
            End Get
            Set
                Me.dateAndTimeOfValidationOfChangeOfDestinationFieldSpecified = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" & _
        "dit/adu/adi1/emcssw/Ie813RcV32Sal.xsd")>  _
    Public Class ChangeOfDestinationType
        
        Private attributesField As AttributesType
        
        Private newTransportArrangerTraderField As NewTransportArrangerTraderType
        
        Private newTransporterTraderField As NewTransporterTraderType
        
        Private transportDetailsField() As TransportDetailsType
        
        Private updateEaadField As UpdateEaadType
        
        Private changedDestinationField As ChangedDestinationType
        
        Public Property Attributes() As AttributesType
            Get
                Return Me.attributesField
            End Get
            Set
                Me.attributesField = value
            End Set
        End Property
        
        Public Property NewTransportArrangerTrader() As NewTransportArrangerTraderType
            Get
                Return Me.newTransportArrangerTraderField
            End Get
            Set
                Me.newTransportArrangerTraderField = value
            End Set
        End Property
        
        Public Property NewTransporterTrader() As NewTransporterTraderType
            Get
                Return Me.newTransporterTraderField
            End Get
            Set
                Me.newTransporterTraderField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("TransportDetails")>  _
        Public Property TransportDetails() As TransportDetailsType()
            Get
                Return Me.transportDetailsField
            End Get
            Set
                Me.transportDetailsField = value
            End Set
        End Property
        
        Public Property UpdateEaad() As UpdateEaadType
            Get
                Return Me.updateEaadField
            End Get
            Set
                Me.updateEaadField = value
            End Set
        End Property
        
        Public Property ChangedDestination() As ChangedDestinationType
            Get
                Return Me.changedDestinationField
            End Get
            Set
                Me.changedDestinationField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" & _
        "dit/adu/adi1/emcssw/Ie813RcV32Sal.xsd")>  _
    Public Class BodyType
        
        Private changeOfDestinationField As ChangeOfDestinationType
        
        Public Property ChangeOfDestination() As ChangeOfDestinationType
            Get
                Return Me.changeOfDestinationField
            End Get
            Set
                Me.changeOfDestinationField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" & _
        "dit/adu/adi1/emcssw/Ie813RcV32Sal.xsd")>  _
    Public Class CD813AType
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Ie813RcV32CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CD813AType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CD813AType)
            End Get
        End Property
    End Class
    
End Namespace
