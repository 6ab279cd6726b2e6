' Holds the data classes that XmlSerializer maps to and from the IE871 message elements in the
' target namespace, plus the event-argument type that returns the outcome of an asynchronous
' Ie871V32 call. ExplanationOnReasonForShortageType is the hub: BodyType holds one, and it holds
' the submitter attributes, consignee and consignor traders, movement reference, overall analysis,
' repeated body analyses and dispatch office. Every property here only reads or writes its private
' backing field with no checks, so any validation is left to the serializer or the receiving
' service. Ie871V32CompletedEventArgs rethrows any stored error and then reads its results from an
' object array by fixed index.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IE871_PE_Intra
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/dit/adu/adi1/emcssw/Ie871V32Ent.xsd")>  _
    Public Class DispatchImportOfficeType
        
        ''' <summary>
        ''' Backing field for ReferenceNumber; it stays Nothing until set, and while Nothing the
        ''' serializer writes no ReferenceNumber element at all. Element names across this file come
        ''' from property names, so renaming a property changes the XML it produces.
        ''' </summary>
        Private referenceNumberField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property ReferenceNumber() As String
            Get
                Return Me.referenceNumberField
            End Get
            Set
                ' The setter stores the string exactly as given; the token data type only names
                ' the schema type, and no trimming or whitespace collapsing happens in this
                ' setter.
                Me.referenceNumberField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/dit/adu/adi1/emcssw/Ie871V32Ent.xsd")>  _
    Public Class LSDExplanationType
        
        ''' <summary>
        ''' Written as a language attribute on the element rather than as a child element, because
        ''' its property carries XmlAttribute.
        ''' </summary>
        Private languageField As String
        
        ''' <summary>
        ''' Becomes the element's own text through XmlText, so an explanation is one element with a
        ''' language attribute and inner text. For example, language "es" with value "Seal broken"
        ''' gives a single Explanation element whose attribute is es and whose content is Seal
        ''' broken.
        ''' </summary>
        Private valueField As String
        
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
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/dit/adu/adi1/emcssw/Ie871V32Ent.xsd")>  _
    Public Class BodyAnalysisType
        
        ''' <summary>
        ''' Product code for this body line, written as an ExciseProductCode child element when not
        ''' Nothing.
        ''' </summary>
        Private exciseProductCodeField As String
        
        ''' <summary>
        ''' Reference that ties this analysis line to a body record; kept as text, so any leading
        ''' zeros are kept as given.
        ''' </summary>
        Private bodyRecordUniqueReferenceField As String
        
        ''' <summary>
        ''' Optional nested explanation; when Nothing, no Explanation element is written.
        ''' </summary>
        Private explanationField As LSDExplanationType
        
        ''' <summary>
        ''' Decimal defaults to 0, so this field alone cannot tell a measured quantity of zero from
        ''' one that was never set; the flag below decides whether it is written.
        ''' </summary>
        Private actualQuantityField As Decimal
        
        ''' <summary>
        ''' Paired with ActualQuantity by XmlSerializer's Specified naming rule: while False the
        ''' quantity is left out of the output even if it holds a value, and when the element is
        ''' read in, the serializer sets this to True. Example: ActualQuantity = 12.5 with the flag
        ''' False writes nothing; after setting it to True, 12.5 is written.
        ''' </summary>
        Private actualQuantityFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property ExciseProductCode() As String
            Get
                Return Me.exciseProductCodeField
            End Get
            Set
                Me.exciseProductCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property BodyRecordUniqueReference() As String
            Get
                Return Me.bodyRecordUniqueReferenceField
            End Get
            Set
                Me.bodyRecordUniqueReferenceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Explanation() As LSDExplanationType
            Get
                Return Me.explanationField
            End Get
            Set
                Me.explanationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ActualQuantity() As Decimal
            Get
                Return Me.actualQuantityField
            End Get
            Set
                ' Setting the quantity does not raise ActualQuantitySpecified; callers must set
                ' that flag to True as a separate step or the value is dropped on serialization.
                Me.actualQuantityField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ActualQuantitySpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag itself from being written as an element; it only steers
                ' whether ActualQuantity appears.
                Return Me.actualQuantityFieldSpecified
            End Get
            Set
                Me.actualQuantityFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/dit/adu/adi1/emcssw/Ie871V32Ent.xsd")>  _
    Public Class LSDGlobalExplanationType
        
        ''' <summary>
        ''' Same shape as LSDExplanationType but a distinct type, so the two are not
        ''' interchangeable: AnalysisType.GlobalExplanation accepts only this one and
        ''' BodyAnalysisType.Explanation only the other.
        ''' </summary>
        Private languageField As String
        
        ''' <summary>
        ''' Text content of the GlobalExplanation element via XmlText, alongside the language
        ''' attribute.
        ''' </summary>
        Private valueField As String
        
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
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/dit/adu/adi1/emcssw/Ie871V32Ent.xsd")>  _
    Public Class AnalysisType
        
        ''' <summary>
        ''' Date is a value type with no Specified flag here, so this element is always written;
        ''' left unset it holds Date.MinValue and serializes as 0001-01-01.
        ''' </summary>
        Private dateOfAnalysisField As Date
        
        ''' <summary>
        ''' Optional overall explanation for the analysis; Nothing writes no GlobalExplanation
        ''' element.
        ''' </summary>
        Private globalExplanationField As LSDGlobalExplanationType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property DateOfAnalysis() As Date
            Get
                ' The date data type means only the calendar date is emitted; any time of day
                ' stored in the value is dropped on output and comes back as midnight when read.
                Return Me.dateOfAnalysisField
            End Get
            Set
                Me.dateOfAnalysisField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property GlobalExplanation() As LSDGlobalExplanationType
            Get
                Return Me.globalExplanationField
            End Get
            Set
                Me.globalExplanationField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/dit/adu/adi1/emcssw/Ie871V32Ent.xsd")>  _
    Public Class ConsignorTraderType
        
        ''' <summary>
        ''' Each string field in this class maps to one child element of the consignor trader; any
        ''' field left Nothing produces no element.
        ''' </summary>
        Private traderExciseNumberField As String
        
        Private traderNameField As String
        
        Private streetNameField As String
        
        Private streetNumberField As String
        
        Private postcodeField As String
        
        Private cityField As String
        
        ''' <summary>
        ''' Written as a language attribute on the ConsignorTrader element itself, separate from the
        ''' child elements holding name and address text.
        ''' </summary>
        Private languageField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property TraderExciseNumber() As String
            Get
                Return Me.traderExciseNumberField
            End Get
            Set
                Me.traderExciseNumberField = value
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
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/dit/adu/adi1/emcssw/Ie871V32Ent.xsd")>  _
    Public Class ExciseMovementEadType
        
        ''' <summary>
        ''' Movement reference code, kept as plain text and sent as an AadReferenceCode element.
        ''' </summary>
        Private aadReferenceCodeField As String
        
        ''' <summary>
        ''' Sequence number held as a string rather than a number, so formatting such as leading
        ''' zeros passes through unchanged.
        ''' </summary>
        Private sequenceNumberField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property AadReferenceCode() As String
            Get
                Return Me.aadReferenceCodeField
            End Get
            Set
                Me.aadReferenceCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property SequenceNumber() As String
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
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/dit/adu/adi1/emcssw/Ie871V32Ent.xsd")>  _
    Public Class ConsigneeTraderType
        
        ''' <summary>
        ''' The element name follows the property spelling Traderid exactly, so changing its case or
        ''' spelling changes the XML element name.
        ''' </summary>
        Private traderidField As String
        
        Private traderNameField As String
        
        Private streetNameField As String
        
        Private streetNumberField As String
        
        Private postcodeField As String
        
        Private cityField As String
        
        ''' <summary>
        ''' Present only on the consignee, not on ConsignorTraderType; written as an EoriNumber
        ''' element when not Nothing.
        ''' </summary>
        Private eoriNumberField As String
        
        ''' <summary>
        ''' Language attribute on the ConsigneeTrader element, as with the consignor.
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
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/dit/adu/adi1/emcssw/Ie871V32Ent.xsd")>  _
    Public Class AttributesType
        
        ''' <summary>
        ''' Whatever value is stored here is written as the SubmitterType child element of
        ''' Attributes.
        ''' </summary>
        Private submitterTypeField As SubmitterType
        
        '''<remarks/>
        Public Property SubmitterType() As SubmitterType
            Get
                Return Me.submitterTypeField
            End Get
            Set
                Me.submitterTypeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/dit/adu/adi1/emcssw/Ie871V32Ent.xsd")>  _
    Public Class ExplanationOnReasonForShortageType
        
        ''' <summary>
        ''' Each reference field below is an optional child part of the shortage explanation; any
        ''' left Nothing is simply not written.
        ''' </summary>
        Private attributesField As AttributesType
        
        Private consigneeTraderField As ConsigneeTraderType
        
        Private exciseMovementEadField As ExciseMovementEadType
        
        Private consignorTraderField As ConsignorTraderType
        
        Private analysisField As AnalysisType
        
        ''' <summary>
        ''' Array of body analysis lines; the XmlElement attribute on its property writes each item
        ''' as a repeated BodyAnalysis element directly under the parent, with no wrapping list
        ''' element, so a Nothing or zero-length array writes none.
        ''' </summary>
        Private bodyAnalysisField() As BodyAnalysisType
        
        Private dispatchImportOfficeField As DispatchImportOfficeType
        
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
        Public Property ExciseMovementEad() As ExciseMovementEadType
            Get
                Return Me.exciseMovementEadField
            End Get
            Set
                Me.exciseMovementEadField = value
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
        Public Property Analysis() As AnalysisType
            Get
                Return Me.analysisField
            End Get
            Set
                Me.analysisField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("BodyAnalysis")>  _
        Public Property BodyAnalysis() As BodyAnalysisType()
            Get
                ' Returns the stored array itself, not a copy, so changing its items changes what
                ' this object will serialize.
                Return Me.bodyAnalysisField
            End Get
            Set
                ' Stores the caller's array by reference; later edits the caller makes to that
                ' array are seen here.
                Me.bodyAnalysisField = value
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
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/dit/adu/adi1/emcssw/Ie871V32Ent.xsd")>  _
    Public Class BodyType
        
        ''' <summary>
        ''' Single child holding the whole shortage explanation; BodyType adds no data of its own.
        ''' </summary>
        Private explanationOnReasonForShortageField As ExplanationOnReasonForShortageType
        
        '''<remarks/>
        Public Property ExplanationOnReasonForShortage() As ExplanationOnReasonForShortageType
            Get
                Return Me.explanationOnReasonForShortageField
            End Get
            Set
                ' Replacing this reference swaps the entire explanation tree at once.
                Me.explanationOnReasonForShortageField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Ie871V32CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results passed in by the caller; Result reads slot 0 and CD704A reads slot 1, so the
        ''' array must hold the main reply first and the CD704A part second.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in the same assembly can build these arguments with a result array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the error, the cancelled flag and the user state that
            ' RaiseExceptionIfNecessary consults before any result is read.
            MyBase.New(exception, cancelled, userState)
            ' The array is kept by reference; nothing is copied or checked for length here.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As IE871Type1
            Get
                ' Throws before any cast: an InvalidOperationException if the call was cancelled,
                ' or a TargetInvocationException wrapping the stored error if one was set, so a
                ' failed call never yields a value here.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 cast to IE871Type1; an array with no items throws
                ' IndexOutOfRangeException, a slot holding another type throws
                ' InvalidCastException, and a Nothing slot returns Nothing.
                Return CType(Me.results(0),IE871Type1)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property CD704A() As CD704AType
            Get
                ' Same error check as Result, so reading either property on a failed or cancelled
                ' call throws the same way.
                Me.RaiseExceptionIfNecessary
                ' Slot 1 needs an array of at least two items, otherwise IndexOutOfRangeException;
                ' a Nothing slot returns Nothing.
                Return CType(Me.results(1),CD704AType)
            End Get
        End Property
    End Class
    
End Namespace
