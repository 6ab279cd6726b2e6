Option Compare Text
Option Strict Off
Option Explicit On

Namespace IE815_DAA_Intra
'''<remarks/>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/d"& _ 
    "ep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie815V32Ent.xsd")>  _
Partial Public Class TransportDetailsType
    
    Inherits Object
    
    Private transportUnitCodeField As String
    
    Private identityOfTransportUnitsField As String
    
    Private commercialSealIdentificationField As String
    
    Private complementaryInformationField As LSDComplementaryInformationType
    
    Private sealInformationField As LSDSealInformationType
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property TransportUnitCode() As String
        Get
            Return Me.transportUnitCodeField
        End Get
        Set
            Me.transportUnitCodeField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property IdentityOfTransportUnits() As String
        Get
            Return Me.identityOfTransportUnitsField
        End Get
        Set
            Me.identityOfTransportUnitsField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property CommercialSealIdentification() As String
        Get
            Return Me.commercialSealIdentificationField
        End Get
        Set
            Me.commercialSealIdentificationField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ComplementaryInformation() As LSDComplementaryInformationType
        Get
            Return Me.complementaryInformationField
        End Get
        Set
            Me.complementaryInformationField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property SealInformation() As LSDSealInformationType
        Get
            Return Me.sealInformationField
        End Get
        Set
            Me.sealInformationField = value
        End Set
    End Property
End Class

'''<remarks/>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/d"& _ 
    "ep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie815V32Ent.xsd")>  _
Partial Public Class FirstTransporterTraderType
    
    Inherits Object
    
    Private vatNumberField As String
    
    Private traderNameField As String
    
    Private streetNameField As String
    
    Private streetNumberField As String
    
    Private postcodeField As String
    
    Private cityField As String
    
    Private languageField As String
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property VatNumber() As String
        Get
            Return Me.vatNumberField
        End Get
        Set
            Me.vatNumberField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property TraderName() As String
        Get
            Return Me.traderNameField
        End Get
        Set
            Me.traderNameField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property StreetName() As String
        Get
            Return Me.streetNameField
        End Get
        Set
            Me.streetNameField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property StreetNumber() As String
        Get
            Return Me.streetNumberField
        End Get
        Set
            Me.streetNumberField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property Postcode() As String
        Get
            Return Me.postcodeField
        End Get
        Set
            Me.postcodeField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property City() As String
        Get
            Return Me.cityField
        End Get
        Set
            Me.cityField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")>  _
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
<Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/d"& _ 
    "ep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie815V32Ent.xsd")>  _
Partial Public Class TransportArrangerTraderType
    
    Inherits Object
    
    Private vatNumberField As String
    
    Private traderNameField As String
    
    Private streetNameField As String
    
    Private streetNumberField As String
    
    Private postcodeField As String
    
    Private cityField As String
    
    Private languageField As String
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property VatNumber() As String
        Get
            Return Me.vatNumberField
        End Get
        Set
            Me.vatNumberField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property TraderName() As String
        Get
            Return Me.traderNameField
        End Get
        Set
            Me.traderNameField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property StreetName() As String
        Get
            Return Me.streetNameField
        End Get
        Set
            Me.streetNameField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property StreetNumber() As String
        Get
            Return Me.streetNumberField
        End Get
        Set
            Me.streetNumberField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property Postcode() As String
        Get
            Return Me.postcodeField
        End Get
        Set
            Me.postcodeField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property City() As String
        Get
            Return Me.cityField
        End Get
        Set
            Me.cityField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")>  _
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
<Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/d"& _ 
    "ep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie815V32Ent.xsd")>  _
Partial Public Class CompetentAuthorityDispatchOfficeType
    
    Inherits Object
    
    Private referenceNumberField As String
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property ReferenceNumber() As String
        Get
            Return Me.referenceNumberField
        End Get
        Set
            Me.referenceNumberField = value
        End Set
    End Property
End Class

'''<remarks/>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/d"& _ 
    "ep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie815V32Ent.xsd")>  _
Partial Public Class DeliveryPlaceCustomsOfficeType
    
    Inherits Object
    
    Private referenceNumberField As String
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property ReferenceNumber() As String
        Get
            Return Me.referenceNumberField
        End Get
        Set
            Me.referenceNumberField = value
        End Set
    End Property
End Class

'''<remarks/>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/d"& _ 
    "ep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie815V32Ent.xsd")>  _
Partial Public Class DeliveryPlaceTraderType
    
    Inherits Object
    
    Private traderidField As String
    
    Private traderNameField As String
    
    Private streetNameField As String
    
    Private streetNumberField As String
    
    Private postcodeField As String
    
    Private cityField As String
    
    Private languageField As String
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property Traderid() As String
        Get
            Return Me.traderidField
        End Get
        Set
            Me.traderidField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property TraderName() As String
        Get
            Return Me.traderNameField
        End Get
        Set
            Me.traderNameField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property StreetName() As String
        Get
            Return Me.streetNameField
        End Get
        Set
            Me.streetNameField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property StreetNumber() As String
        Get
            Return Me.streetNumberField
        End Get
        Set
            Me.streetNumberField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property Postcode() As String
        Get
            Return Me.postcodeField
        End Get
        Set
            Me.postcodeField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property City() As String
        Get
            Return Me.cityField
        End Get
        Set
            Me.cityField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")>  _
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
<Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/d"& _ 
    "ep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie815V32Ent.xsd")>  _
Partial Public Class ComplementConsigneeTraderType
    
    Inherits Object
    
    Private memberStateCodeField As String
    
    Private serialNumberOfCertificateOfExemptionField As String
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property MemberStateCode() As String
        Get
            Return Me.memberStateCodeField
        End Get
        Set
            Me.memberStateCodeField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property SerialNumberOfCertificateOfExemption() As String
        Get
            Return Me.serialNumberOfCertificateOfExemptionField
        End Get
        Set
            Me.serialNumberOfCertificateOfExemptionField = value
        End Set
    End Property
End Class

'''<remarks/>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/d"& _ 
    "ep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie815V32Ent.xsd")>  _
Partial Public Class DispatchImportOfficeType
    
    Inherits Object
    
    Private referenceNumberField As String
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property ReferenceNumber() As String
        Get
            Return Me.referenceNumberField
        End Get
        Set
            Me.referenceNumberField = value
        End Set
    End Property
End Class

'''<remarks/>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/d"& _ 
    "ep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie815V32Ent.xsd")>  _
Partial Public Class PlaceOfDispatchTraderType
    
    Inherits Object
    
    Private referenceOfTaxWarehouseField As String
    
    Private traderNameField As String
    
    Private streetNameField As String
    
    Private streetNumberField As String
    
    Private postcodeField As String
    
    Private cityField As String
    
    Private languageField As String
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property ReferenceOfTaxWarehouse() As String
        Get
            Return Me.referenceOfTaxWarehouseField
        End Get
        Set
            Me.referenceOfTaxWarehouseField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property TraderName() As String
        Get
            Return Me.traderNameField
        End Get
        Set
            Me.traderNameField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property StreetName() As String
        Get
            Return Me.streetNameField
        End Get
        Set
            Me.streetNameField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property StreetNumber() As String
        Get
            Return Me.streetNumberField
        End Get
        Set
            Me.streetNumberField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property Postcode() As String
        Get
            Return Me.postcodeField
        End Get
        Set
            Me.postcodeField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property City() As String
        Get
            Return Me.cityField
        End Get
        Set
            Me.cityField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")>  _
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
<Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/d"& _ 
    "ep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie815V32Ent.xsd")>  _
Partial Public Class ConsignorTraderType
    
    Inherits Object
    
    Private traderExciseNumberField As String
    
    Private traderNameField As String
    
    Private streetNameField As String
    
    Private streetNumberField As String
    
    Private postcodeField As String
    
    Private cityField As String
    
    Private languageField As String
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property TraderExciseNumber() As String
        Get
            Return Me.traderExciseNumberField
        End Get
        Set
            Me.traderExciseNumberField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property TraderName() As String
        Get
            Return Me.traderNameField
        End Get
        Set
            Me.traderNameField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property StreetName() As String
        Get
            Return Me.streetNameField
        End Get
        Set
            Me.streetNameField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property StreetNumber() As String
        Get
            Return Me.streetNumberField
        End Get
        Set
            Me.streetNumberField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property Postcode() As String
        Get
            Return Me.postcodeField
        End Get
        Set
            Me.postcodeField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property City() As String
        Get
            Return Me.cityField
        End Get
        Set
            Me.cityField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")>  _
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
<Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/d"& _ 
    "ep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie815V32Ent.xsd")>  _
Partial Public Class ConsigneeTraderType
    
    Inherits Object
    
    Private traderidField As String
    
    Private traderNameField As String
    
    Private streetNameField As String
    
    Private streetNumberField As String
    
    Private postcodeField As String
    
    Private cityField As String
    
    Private eoriNumberField As String
    
    Private languageField As String
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property Traderid() As String
        Get
            Return Me.traderidField
        End Get
        Set
            Me.traderidField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property TraderName() As String
        Get
            Return Me.traderNameField
        End Get
        Set
            Me.traderNameField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property StreetName() As String
        Get
            Return Me.streetNameField
        End Get
        Set
            Me.streetNameField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property StreetNumber() As String
        Get
            Return Me.streetNumberField
        End Get
        Set
            Me.streetNumberField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property Postcode() As String
        Get
            Return Me.postcodeField
        End Get
        Set
            Me.postcodeField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property City() As String
        Get
            Return Me.cityField
        End Get
        Set
            Me.cityField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property EoriNumber() As String
        Get
            Return Me.eoriNumberField
        End Get
        Set
            Me.eoriNumberField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")>  _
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
<Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/d"& _ 
    "ep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie815V32Ent.xsd")>  _
Partial Public Class AttributesType
    
    Inherits Object
    
    Private submissionMessageTypeField As SubmissionType
    
    Private deferredSubmissionFlagField As Flag
    
    Private deferredSubmissionFlagFieldSpecified As Boolean
    
    '''<remarks/>
    Public Property SubmissionMessageType() As SubmissionType
        Get
            Return Me.submissionMessageTypeField
        End Get
        Set
            Me.submissionMessageTypeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property DeferredSubmissionFlag() As Flag
        Get
            Return Me.deferredSubmissionFlagField
        End Get
        Set
            Me.deferredSubmissionFlagField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property DeferredSubmissionFlagSpecified() As Boolean
        Get
            Return Me.deferredSubmissionFlagFieldSpecified
        End Get
        Set
            Me.deferredSubmissionFlagFieldSpecified = value
        End Set
    End Property
End Class

'''<remarks/>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/d"& _ 
    "ep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie815V32Ent.xsd")>  _
Partial Public Class SubmittedDraftOfEaadType
    
    Inherits Object
    
    Private attributesField As AttributesType
    
    Private consigneeTraderField As ConsigneeTraderType
    
    Private consignorTraderField As ConsignorTraderType
    
    Private placeOfDispatchTraderField As PlaceOfDispatchTraderType
    
    Private dispatchImportOfficeField As DispatchImportOfficeType
    
    Private complementConsigneeTraderField As ComplementConsigneeTraderType
    
    Private deliveryPlaceTraderField As DeliveryPlaceTraderType
    
    Private deliveryPlaceCustomsOfficeField As DeliveryPlaceCustomsOfficeType
    
    Private competentAuthorityDispatchOfficeField As CompetentAuthorityDispatchOfficeType
    
    Private transportArrangerTraderField As TransportArrangerTraderType
    
    Private firstTransporterTraderField As FirstTransporterTraderType
    
    Private transportDetailsField() As TransportDetailsType
    
    Private documentCertificateField() As DocumentCertificateType
    
    Private eaadDraftField As EaadDraftType
    
    Private headerEaadField As HeaderEaadType
    
    Private transportModeField As TransportModeType
    
    Private movementGuaranteeField As MovementGuaranteeType
    
    Private bodyEaadField() As BodyEaadType
    
    '''<remarks/>
    Public Property Attributes() As AttributesType
        Get
            Return Me.attributesField
        End Get
        Set
            Me.attributesField = value
        End Set
    End Property
    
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
    <Global.System.Xml.Serialization.XmlElementAttribute("TransportDetails")>  _
    Public Property TransportDetails() As TransportDetailsType()
        Get
            Return Me.transportDetailsField
        End Get
        Set
            Me.transportDetailsField = value
        End Set
    End Property
    
    '''<remarks/>
    <Global.System.Xml.Serialization.XmlElementAttribute("DocumentCertificate")>  _
    Public Property DocumentCertificate() As DocumentCertificateType()
        Get
            Return Me.documentCertificateField
        End Get
        Set
            Me.documentCertificateField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property EaadDraft() As EaadDraftType
        Get
            Return Me.eaadDraftField
        End Get
        Set
            Me.eaadDraftField = value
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
    <Global.System.Xml.Serialization.XmlElementAttribute("BodyEaad")>  _
    Public Property BodyEaad() As BodyEaadType()
        Get
            Return Me.bodyEaadField
        End Get
        Set
            Me.bodyEaadField = value
        End Set
    End Property
End Class

'''<remarks/>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/d"& _ 
    "ep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie815V32Ent.xsd")>  _
Partial Public Class BodyType
    
    Inherits Object
    
    Private submittedDraftOfEaadField As SubmittedDraftOfEaadType
    
    '''<remarks/>
    Public Property SubmittedDraftOfEaad() As SubmittedDraftOfEaadType
        Get
            Return Me.submittedDraftOfEaadField
        End Get
        Set
            Me.submittedDraftOfEaadField = value
        End Set
    End Property
End Class

'''<remarks/>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class Ie815V32CompletedEventArgs
    Inherits Global.System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As Global.System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As CD801AType
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),CD801AType)
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property CD704A() As CD704AType
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(1),CD704AType)
        End Get
    End Property
End Class

End Namespace
