' Maps the data of the Ie818V32Ent schema namespace for XmlSerializer, plus typed args for an
' asynchronous completion. BodyType wraps one AcceptedOrRejectedReportOfReceiptType. That class
' composes consignee, movement reference, delivery place, destination office, receipt report and
' one BodyReportOfReceiptType per body record, each of which may carry Biocarburantes and
' UnsatisfactoryReason entries. Optional value-typed members pair with an XmlIgnore'd Specified
' flag that decides whether they are written. Ie818V32CompletedEventArgs keeps the raw result
' array and casts its two parts when read, throwing any stored error first.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IE818_CertRecep_Intra
    
    ''' <summary>
    ''' Same shape as the class of this name in IE818Rc_CertRecep_Intra, but bound to the
    ''' Ie818V32Ent namespace. The two are unrelated types, so values must be copied member by
    ''' member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/dit/adu/adi1/emcssw/Ie818V32Ent.xsd")>  _
    Public Class LSDComplementaryInformationType
        
        ''' <summary>
        ''' Written as the language attribute of the element.
        ''' </summary>
        Private languageField As String
        
        ''' <summary>
        ''' Written as the element's text content, beside the attribute.
        ''' </summary>
        Private valueField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")>  _
        Public Property language As String
            Get
                Return Me.languageField
            End Get
            Set
                Me.languageField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlTextAttribute(DataType:="token")>  _
        Public Property Value As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/dit/adu/adi1/emcssw/Ie818V32Ent.xsd")>  _
    Public Class BodyType
        
        ''' <summary>
        ''' The only child of the body; Nothing omits it and leaves an empty element.
        ''' </summary>
        Private acceptedOrRejectedReportOfReceiptField As AcceptedOrRejectedReportOfReceiptType
        
        '''<remarks/>
        Public Property AcceptedOrRejectedReportOfReceipt As AcceptedOrRejectedReportOfReceiptType
            Get
                Return Me.acceptedOrRejectedReportOfReceiptField
            End Get
            Set
                Me.acceptedOrRejectedReportOfReceiptField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/dit/adu/adi1/emcssw/Ie818V32Ent.xsd")>  _
    Public Class AcceptedOrRejectedReportOfReceiptType
        
        ''' <summary>
        ''' XmlSerializer writes the properties below in their declaration order, so reordering them
        ''' changes the element sequence. The serializer does not check presence: any part left
        ''' Nothing is simply omitted.
        ''' </summary>
        Private consigneeTraderField As ConsigneeTraderType
        
        Private exciseMovementEaadField As ExciseMovementEaadType
        
        Private deliveryPlaceTraderField As DeliveryPlaceTraderType
        
        Private destinationOfficeField As DestinationOfficeType
        
        Private reportOfReceiptField As ReportOfReceiptType
        
        ''' <summary>
        ''' One entry per body record. The entries are written as repeated BodyReportOfReceipt
        ''' elements directly under this element, with no wrapper, and Nothing writes none.
        ''' </summary>
        Private bodyReportOfReceiptField() As BodyReportOfReceiptType
        
        '''<remarks/>
        Public Property ConsigneeTrader As ConsigneeTraderType
            Get
                Return Me.consigneeTraderField
            End Get
            Set
                Me.consigneeTraderField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ExciseMovementEaad As ExciseMovementEaadType
            Get
                Return Me.exciseMovementEaadField
            End Get
            Set
                Me.exciseMovementEaadField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DeliveryPlaceTrader As DeliveryPlaceTraderType
            Get
                Return Me.deliveryPlaceTraderField
            End Get
            Set
                Me.deliveryPlaceTraderField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DestinationOffice As DestinationOfficeType
            Get
                Return Me.destinationOfficeField
            End Get
            Set
                Me.destinationOfficeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ReportOfReceipt As ReportOfReceiptType
            Get
                Return Me.reportOfReceiptField
            End Get
            Set
                Me.reportOfReceiptField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("BodyReportOfReceipt")>  _
        Public Property BodyReportOfReceipt As BodyReportOfReceiptType()
            Get
                Return Me.bodyReportOfReceiptField
            End Get
            Set
                Me.bodyReportOfReceiptField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/dit/adu/adi1/emcssw/Ie818V32Ent.xsd")>  _
    Public Class ConsigneeTraderType
        
        ''' <summary>
        ''' Every string member is written as an xs:token element and omitted when Nothing; language
        ''' is the only member written as an attribute.
        ''' </summary>
        Private traderidField As String
        
        Private traderNameField As String
        
        Private streetNameField As String
        
        Private streetNumberField As String
        
        Private postcodeField As String
        
        Private cityField As String
        
        ''' <summary>
        ''' DeliveryPlaceTraderType has no counterpart to this member, so code copying one trader
        ''' class into the other must skip it.
        ''' </summary>
        Private eoriNumberField As String
        
        ''' <summary>
        ''' Serialized as an attribute on this element, not as a child element.
        ''' </summary>
        Private languageField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property Traderid As String
            Get
                Return Me.traderidField
            End Get
            Set
                ' A plain store with no trimming or validation; whatever string is set is what
                ' gets serialized.
                Me.traderidField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property TraderName As String
            Get
                Return Me.traderNameField
            End Get
            Set
                Me.traderNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property StreetName As String
            Get
                Return Me.streetNameField
            End Get
            Set
                Me.streetNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property StreetNumber As String
            Get
                Return Me.streetNumberField
            End Get
            Set
                Me.streetNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property Postcode As String
            Get
                Return Me.postcodeField
            End Get
            Set
                Me.postcodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property City As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property EoriNumber As String
            Get
                Return Me.eoriNumberField
            End Get
            Set
                Me.eoriNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")>  _
        Public Property language As String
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
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/dit/adu/adi1/emcssw/Ie818V32Ent.xsd")>  _
    Public Class ExciseMovementEaadType
        
        ''' <summary>
        ''' Kept as a string, so the value is sent exactly as given, leading zeros included.
        ''' </summary>
        Private aadReferenceCodeField As String
        
        ''' <summary>
        ''' Also a string: nothing here parses it as a number or checks a range.
        ''' </summary>
        Private sequenceNumberField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property AadReferenceCode As String
            Get
                Return Me.aadReferenceCodeField
            End Get
            Set
                Me.aadReferenceCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property SequenceNumber As String
            Get
                Return Me.sequenceNumberField
            End Get
            Set
                Me.sequenceNumberField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/dit/adu/adi1/emcssw/Ie818V32Ent.xsd")>  _
    Public Class DestinationOfficeType
        
        ''' <summary>
        ''' Sole member; Nothing leaves the office element with no ReferenceNumber child.
        ''' </summary>
        Private referenceNumberField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property ReferenceNumber As String
            Get
                Return Me.referenceNumberField
            End Get
            Set
                Me.referenceNumberField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/dit/adu/adi1/emcssw/Ie818V32Ent.xsd")>  _
    Public Class DeliveryPlaceTraderType
        
        ''' <summary>
        ''' Same members and XML layout as ConsigneeTraderType except that there is no EoriNumber.
        ''' </summary>
        Private traderidField As String
        
        Private traderNameField As String
        
        Private streetNameField As String
        
        Private streetNumberField As String
        
        Private postcodeField As String
        
        Private cityField As String
        
        ''' <summary>
        ''' An attribute, like the consignee's language.
        ''' </summary>
        Private languageField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property Traderid As String
            Get
                Return Me.traderidField
            End Get
            Set
                ' Nothing here ties this value to the consignee's Traderid; each is serialized
                ' independently.
                Me.traderidField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property TraderName As String
            Get
                Return Me.traderNameField
            End Get
            Set
                Me.traderNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property StreetName As String
            Get
                Return Me.streetNameField
            End Get
            Set
                Me.streetNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property StreetNumber As String
            Get
                Return Me.streetNumberField
            End Get
            Set
                Me.streetNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property Postcode As String
            Get
                Return Me.postcodeField
            End Get
            Set
                Me.postcodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property City As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")>  _
        Public Property language As String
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
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/dit/adu/adi1/emcssw/Ie818V32Ent.xsd")>  _
    Public Class ReportOfReceiptType
        
        ''' <summary>
        ''' DataType date makes XmlSerializer write only the calendar date, so any time of day is
        ''' dropped. With no Specified flag the element is always written, and an unset value goes
        ''' out as Date.MinValue, 0001-01-01.
        ''' </summary>
        Private dateOfArrivalOfExciseProductsField As Date
        
        ''' <summary>
        ''' An enum with no Specified flag, so it is always written; an unset field sends the enum's
        ''' zero value.
        ''' </summary>
        Private globalConclusionOfReceiptField As GlobalConclusionOfReceipt
        
        ''' <summary>
        ''' Optional; Nothing omits the element.
        ''' </summary>
        Private complementaryInformationField As LSDComplementaryInformationType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property DateOfArrivalOfExciseProducts As Date
            Get
                Return Me.dateOfArrivalOfExciseProductsField
            End Get
            Set
                Me.dateOfArrivalOfExciseProductsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property GlobalConclusionOfReceipt As GlobalConclusionOfReceipt
            Get
                Return Me.globalConclusionOfReceiptField
            End Get
            Set
                Me.globalConclusionOfReceiptField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ComplementaryInformation As LSDComplementaryInformationType
            Get
                Return Me.complementaryInformationField
            End Get
            Set
                Me.complementaryInformationField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/dit/adu/adi1/emcssw/Ie818V32Ent.xsd")>  _
    Public Class BodyReportOfReceiptType
        
        ''' <summary>
        ''' Holds every member of the IE818Rc_CertRecep_Intra class of this name, serialized with
        ''' the same attributes but in the Ie818V32Ent namespace. It adds the Epigrafe and Cantidad
        ''' members and Biocarburantes.
        ''' </summary>
        Private bodyRecordUniqueReferenceField As String
        
        ''' <summary>
        ''' Written only when IndicatorOfShortageOrExcessSpecified is True; on read, the serializer
        ''' sets that flag when the element is present.
        ''' </summary>
        Private indicatorOfShortageOrExcessField As IndicatorOfShortageOrExcess
        
        Private indicatorOfShortageOrExcessFieldSpecified As Boolean
        
        ''' <summary>
        ''' Defaults to 0, so without its Specified flag an absent element and a zero value are
        ''' indistinguishable.
        ''' </summary>
        Private observedShortageOrExcessField As Decimal
        
        Private observedShortageOrExcessFieldSpecified As Boolean
        
        Private exciseProductCodeField As String
        
        ''' <summary>
        ''' Example: RefusedQuantity = 3 while RefusedQuantitySpecified stays False sends no
        ''' RefusedQuantity element.
        ''' </summary>
        Private refusedQuantityField As Decimal
        
        Private refusedQuantityFieldSpecified As Boolean
        
        ''' <summary>
        ''' Each Epigrafe string is declared next to a Cantidad decimal. The string is omitted when
        ''' Nothing and the decimal when its Specified flag is False, independently of each other.
        ''' </summary>
        Private epigrafeProductoField As String
        
        ''' <summary>
        ''' Example: Cantidad = 0 with CantidadSpecified True writes a zero element; with the flag
        ''' False nothing is written, the same as an unset value.
        ''' </summary>
        Private cantidadField As Decimal
        
        Private cantidadFieldSpecified As Boolean
        
        Private epigrafe2Field As String
        
        ''' <summary>
        ''' Follows the same Specified rule as Cantidad, through Cantidad2Specified.
        ''' </summary>
        Private cantidad2Field As Decimal
        
        Private cantidad2FieldSpecified As Boolean
        
        Private epigrafe3Field As String
        
        ''' <summary>
        ''' Follows the same Specified rule, through Cantidad3Specified.
        ''' </summary>
        Private cantidad3Field As Decimal
        
        Private cantidad3FieldSpecified As Boolean
        
        ''' <summary>
        ''' Written as repeated Biocarburantes elements, placed before the UnsatisfactoryReason ones
        ''' because of declaration order; Nothing writes none.
        ''' </summary>
        Private biocarburantesField() As BiocarburantesTipo
        
        ''' <summary>
        ''' Each entry becomes one UnsatisfactoryReason element; Nothing or an empty array writes
        ''' none.
        ''' </summary>
        Private unsatisfactoryReasonField() As UnsatisfactoryReasonType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property BodyRecordUniqueReference As String
            Get
                Return Me.bodyRecordUniqueReferenceField
            End Get
            Set
                Me.bodyRecordUniqueReferenceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IndicatorOfShortageOrExcess As IndicatorOfShortageOrExcess
            Get
                Return Me.indicatorOfShortageOrExcessField
            End Get
            Set
                Me.indicatorOfShortageOrExcessField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IndicatorOfShortageOrExcessSpecified As Boolean
            Get
                Return Me.indicatorOfShortageOrExcessFieldSpecified
            End Get
            Set
                ' The serializer reads this flag when writing; XmlIgnore keeps the flag itself out
                ' of the XML.
                Me.indicatorOfShortageOrExcessFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ObservedShortageOrExcess As Decimal
            Get
                Return Me.observedShortageOrExcessField
            End Get
            Set
                Me.observedShortageOrExcessField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ObservedShortageOrExcessSpecified As Boolean
            Get
                Return Me.observedShortageOrExcessFieldSpecified
            End Get
            Set
                ' Must be set to True alongside ObservedShortageOrExcess, or the value stays off
                ' the wire.
                Me.observedShortageOrExcessFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property ExciseProductCode As String
            Get
                Return Me.exciseProductCodeField
            End Get
            Set
                Me.exciseProductCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RefusedQuantity As Decimal
            Get
                Return Me.refusedQuantityField
            End Get
            Set
                Me.refusedQuantityField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RefusedQuantitySpecified As Boolean
            Get
                Return Me.refusedQuantityFieldSpecified
            End Get
            Set
                ' On read, this comes back True only when the RefusedQuantity element was present.
                Me.refusedQuantityFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property EpigrafeProducto As String
            Get
                Return Me.epigrafeProductoField
            End Get
            Set
                Me.epigrafeProductoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Cantidad As Decimal
            Get
                Return Me.cantidadField
            End Get
            Set
                Me.cantidadField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CantidadSpecified As Boolean
            Get
                Return Me.cantidadFieldSpecified
            End Get
            Set
                ' Setting Cantidad alone does not write it; this flag must be True as well.
                Me.cantidadFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property Epigrafe2 As String
            Get
                Return Me.epigrafe2Field
            End Get
            Set
                Me.epigrafe2Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Cantidad2 As Decimal
            Get
                Return Me.cantidad2Field
            End Get
            Set
                Me.cantidad2Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Cantidad2Specified As Boolean
            Get
                Return Me.cantidad2FieldSpecified
            End Get
            Set
                ' Kept separate from Cantidad2, so writing the value never changes this flag.
                Me.cantidad2FieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property Epigrafe3 As String
            Get
                Return Me.epigrafe3Field
            End Get
            Set
                Me.epigrafe3Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Cantidad3 As Decimal
            Get
                Return Me.cantidad3Field
            End Get
            Set
                Me.cantidad3Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Cantidad3Specified As Boolean
            Get
                Return Me.cantidad3FieldSpecified
            End Get
            Set
                ' Same rule as the other Cantidad flags: False means Cantidad3 is omitted,
                ' whatever its value.
                Me.cantidad3FieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Biocarburantes")>  _
        Public Property Biocarburantes As BiocarburantesTipo()
            Get
                Return Me.biocarburantesField
            End Get
            Set
                ' The array is stored as given, not copied, so later changes to its entries show
                ' up when it is serialized.
                Me.biocarburantesField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("UnsatisfactoryReason")>  _
        Public Property UnsatisfactoryReason As UnsatisfactoryReasonType()
            Get
                Return Me.unsatisfactoryReasonField
            End Get
            Set
                ' The array is stored as given; Nothing means no UnsatisfactoryReason elements.
                Me.unsatisfactoryReasonField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/dit/adu/adi1/emcssw/Ie818V32Ent.xsd")>  _
    Public Class BiocarburantesTipo
        
        ''' <summary>
        ''' Written as an xs:token element; omitted when Nothing.
        ''' </summary>
        Private codigoBiocarburanteField As String
        
        ''' <summary>
        ''' No Specified flag, so it is always written: an entry left unset sends 0 rather than
        ''' omitting the percentage.
        ''' </summary>
        Private porcentajeBiocarburanteField As Decimal
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property CodigoBiocarburante As String
            Get
                Return Me.codigoBiocarburanteField
            End Get
            Set
                Me.codigoBiocarburanteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PorcentajeBiocarburante As Decimal
            Get
                Return Me.porcentajeBiocarburanteField
            End Get
            Set
                Me.porcentajeBiocarburanteField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Ie818V32CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw result array from the asynchronous call, kept as objects. The properties below cast
        ''' elements only when read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only this assembly builds these args. The exception and the cancelled flag go
        ''' to AsyncCompletedEventArgs, which the properties consult before reading.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result As CD818AType1
            Get
                ' Throws a TargetInvocationException wrapping the stored error, or an
                ' InvalidOperationException if the call was cancelled, so Result can be read only
                ' after a successful completion.
                Me.RaiseExceptionIfNecessary
                ' Element 0 is the main reply. The cast throws InvalidCastException if the element
                ' has another type, and a Nothing element returns Nothing.
                Return CType(Me.results(0),CD818AType1)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property CD704A As CD704AType
            Get
                ' Same check as Result, so after an error or cancellation both properties throw.
                Me.RaiseExceptionIfNecessary
                ' Element 1 holds the CD704A part, so the array needs at least two entries.
                ' Example: for results {reply, cd704}, Result gives reply and CD704A gives cd704.
                Return CType(Me.results(1),CD704AType)
            End Get
        End Property
    End Class
    
End Namespace
