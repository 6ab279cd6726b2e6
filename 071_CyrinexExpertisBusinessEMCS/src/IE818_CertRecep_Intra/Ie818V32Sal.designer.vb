Option Compare Text
Option Strict Off
Option Explicit On

Namespace IE818_CertRecep_Intra
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#")>  _
    Partial Public Class KeyValueType
        
        Private itemField As Object
        
        Private textField() As String
        
        <System.Xml.Serialization.XmlElementAttribute("RSAKeyValue", GetType(RSAKeyValueType)),  _
         System.Xml.Serialization.XmlElementAttribute("DSAKeyValue", GetType(DSAKeyValueType)),  _
         System.Xml.Serialization.XmlAnyElementAttribute()>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlTextAttribute()>  _
        Public Property Text() As String()
            Get
                Return Me.textField
            End Get
            Set
                Me.textField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/a"& _ 
        "eat/dit/adu/adi1/emcssw/Ie818V32Ent.xsd")>  _
    Partial Public Class UnsatisfactoryReasonType
        
        Private unsatisfactoryReasonCodeField As String
        
        Private complementaryInformationField As LSDComplementaryInformationType
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property UnsatisfactoryReasonCode() As String
            Get
                Return Me.unsatisfactoryReasonCodeField
            End Get
            Set
                Me.unsatisfactoryReasonCodeField = value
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="AcceptedOrRejectedReportOfReceiptType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/a"& _ 
        "eat/dit/adu/adi1/emcssw/Ie818V32Sal.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class AcceptedOrRejectedReportOfReceiptType1
        
        Private attributesField As AttributesType
        
        Private consigneeTraderField As ConsigneeTraderType1
        
        Private exciseMovementEaadField As ExciseMovementEaadType1
        
        Private deliveryPlaceTraderField As DeliveryPlaceTraderType1
        
        Private destinationOfficeField As DestinationOfficeType1
        
        Private reportOfReceiptField As ReportOfReceiptType1
        
        Private bodyReportOfReceiptField() As BodyReportOfReceiptType1
        
        Public Property Attributes() As AttributesType
            Get
                Return Me.attributesField
            End Get
            Set
                Me.attributesField = value
            End Set
        End Property
        
        Public Property ConsigneeTrader() As ConsigneeTraderType1
            Get
                Return Me.consigneeTraderField
            End Get
            Set
                Me.consigneeTraderField = value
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
        
        Public Property DeliveryPlaceTrader() As DeliveryPlaceTraderType1
            Get
                Return Me.deliveryPlaceTraderField
            End Get
            Set
                Me.deliveryPlaceTraderField = value
            End Set
        End Property
        
        Public Property DestinationOffice() As DestinationOfficeType1
            Get
                Return Me.destinationOfficeField
            End Get
            Set
                Me.destinationOfficeField = value
            End Set
        End Property
        
        Public Property ReportOfReceipt() As ReportOfReceiptType1
            Get
                Return Me.reportOfReceiptField
            End Get
            Set
                Me.reportOfReceiptField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("BodyReportOfReceipt")>  _
        Public Property BodyReportOfReceipt() As BodyReportOfReceiptType1()
            Get
                Return Me.bodyReportOfReceiptField
            End Get
            Set
                Me.bodyReportOfReceiptField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="BodyType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/a"& _ 
        "eat/dit/adu/adi1/emcssw/Ie818V32Sal.xsd")>  _
    Partial Public Class BodyType1
        
        Private acceptedOrRejectedReportOfReceiptField As AcceptedOrRejectedReportOfReceiptType1
        
        Public Property AcceptedOrRejectedReportOfReceipt() As AcceptedOrRejectedReportOfReceiptType1
            Get
                Return Me.acceptedOrRejectedReportOfReceiptField
            End Get
            Set
                Me.acceptedOrRejectedReportOfReceiptField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="CD818AType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/a"& _ 
        "eat/dit/adu/adi1/emcssw/Ie818V32Sal.xsd")>  _
    Partial Public Class CD818AType1
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/a"& _ 
        "eat/dit/adu/adi1/emcssw/Ie818V32Sal.xsd")>  _
    Partial Public Class AttributesType
        
        Private dateAndTimeOfValidationOfReportOfReceiptField As Date
        
        Private dateAndTimeOfValidationOfReportOfReceiptFieldSpecified As Boolean
        
        Private certificadoElectronicoField As String
        
        Public Property DateAndTimeOfValidationOfReportOfReceipt() As Date
            Get
                Return Me.dateAndTimeOfValidationOfReportOfReceiptField
            End Get
            Set
                Me.dateAndTimeOfValidationOfReportOfReceiptField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DateAndTimeOfValidationOfReportOfReceiptSpecified() As Boolean
            Get
                Return Me.dateAndTimeOfValidationOfReportOfReceiptFieldSpecified
            End Get
            Set
                Me.dateAndTimeOfValidationOfReportOfReceiptFieldSpecified = value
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
    
End Namespace
