' Defines classes that XmlSerializer maps to and from a cancellation-confirmation response
' message, plus the event arguments that carry that message back from an asynchronous call. The
' object graph starts at CD810AType, which holds a HeaderType and a BodyType. BodyType wraps
' ConfirmationOfCancellationOfEaadType, which groups the attributes, the excise movement reference
' and the cancellation element. Each class is a plain holder: properties read and write private
' fields with no checks, so any shape rules come from the XML schema and not from this code.
' Ie810RcV32CompletedEventArgs hands the deserialized CD810AType to callers once the call
' completes.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Lornezo.Business.EMCS.IE810Rc_Cancel_Intra
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas" & _ 
        "/es/aeat/dit/adu/adi1/emcssw/Ie810RcV32Sal.xsd")>  _
    Public Class ExciseMovementEaadType
        
        ''' <summary>
        ''' Holds the movement's reference code, mapped as an xs:token element; if left Nothing,
        ''' XmlSerializer omits the element when writing.
        ''' </summary>
        Private aadReferenceCodeField As String
        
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
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas" & _ 
        "/es/aeat/dit/adu/adi1/emcssw/Ie810RcV32Sal.xsd")>  _
    Public Class AttributesType
        
        ''' <summary>
        ''' Date is a value type, so this field always holds a value (Date.MinValue if never set)
        ''' even when the element is absent from the XML.
        ''' </summary>
        Private dateAndTimeOfValidationOfCancellationField As Date
        
        ''' <summary>
        ''' XmlSerializer's Specified convention pairs this flag with the date above: the element is
        ''' written only when the flag is True, and on reading the flag becomes True only if the
        ''' element was present.
        ''' </summary>
        Private dateAndTimeOfValidationOfCancellationFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property DateAndTimeOfValidationOfCancellation() As Date
            Get
                Return Me.dateAndTimeOfValidationOfCancellationField
            End Get
            Set
                ' Setting the date alone does not cause it to be serialized; callers must also set
                ' DateAndTimeOfValidationOfCancellationSpecified to True or the value is silently
                ' dropped.
                Me.dateAndTimeOfValidationOfCancellationField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DateAndTimeOfValidationOfCancellationSpecified() As Boolean
            Get
                ' XmlIgnore keeps this flag out of the XML itself; it only steers whether the date
                ' element is emitted.
                Return Me.dateAndTimeOfValidationOfCancellationFieldSpecified
            End Get
            Set
                Me.dateAndTimeOfValidationOfCancellationFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas" & _ 
        "/es/aeat/dit/adu/adi1/emcssw/Ie810RcV32Sal.xsd")>  _
    Public Class ConfirmationOfCancellationOfEaadType
        
        ''' <summary>
        ''' Attributes section of the confirmation; Nothing means the element is omitted on write
        ''' and was absent on read.
        ''' </summary>
        Private attributesField As AttributesType
        
        ''' <summary>
        ''' Identifies which movement the cancellation applies to, via its reference code.
        ''' </summary>
        Private exciseMovementEaadField As ExciseMovementEaadType
        
        ''' <summary>
        ''' Cancellation details for the movement; like the other reference-typed members, Nothing
        ''' leaves the element out.
        ''' </summary>
        Private cancellationField As CancellationType
        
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
        Public Property ExciseMovementEaad() As ExciseMovementEaadType
            Get
                Return Me.exciseMovementEaadField
            End Get
            Set
                Me.exciseMovementEaadField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Cancellation() As CancellationType
            Get
                Return Me.cancellationField
            End Get
            Set
                Me.cancellationField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas" & _ 
        "/es/aeat/dit/adu/adi1/emcssw/Ie810RcV32Sal.xsd")>  _
    Public Class BodyType
        
        ''' <summary>
        ''' Sole child of the body, so the confirmation is reached as
        ''' CD810AType.Body.ConfirmationOfCancellationOfEaad and each step may be Nothing.
        ''' </summary>
        Private confirmationOfCancellationOfEaadField As ConfirmationOfCancellationOfEaadType
        
        '''<remarks/>
        Public Property ConfirmationOfCancellationOfEaad() As ConfirmationOfCancellationOfEaadType
            Get
                Return Me.confirmationOfCancellationOfEaadField
            End Get
            Set
                Me.confirmationOfCancellationOfEaadField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas" & _ 
        "/es/aeat/dit/adu/adi1/emcssw/tmsV32.xsd")>  _
    Public Class HeaderType
        
        ''' <summary>
        ''' HeaderType declares a different XML namespace from the body types, so header content is
        ''' read and written under that namespace rather than the body's.
        ''' </summary>
        Private messageSenderField As String
        
        Private nombreSenderField As String
        
        Private messageRecipientField As String
        
        ''' <summary>
        ''' With DataType "date", XmlSerializer writes only the calendar part of this Date and
        ''' ignores its time of day.
        ''' </summary>
        Private dateOfPreparationField As Date
        
        ''' <summary>
        ''' With DataType "time", only the time of day is written; one DateTime can be assigned to
        ''' both this and DateOfPreparation, each carrying its own half. Neither has a Specified
        ''' flag, so both are always written, as Date.MinValue if unset.
        ''' </summary>
        Private timeOfPreparationField As Date
        
        ''' <summary>
        ''' Identifier of this message, mapped as xs:token.
        ''' </summary>
        Private messageIdentifierField As String
        
        ''' <summary>
        ''' Correlation identifier, also an xs:token; like the other string fields it is omitted
        ''' when Nothing.
        ''' </summary>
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas" & _ 
        "/es/aeat/dit/adu/adi1/emcssw/Ie810RcV32Sal.xsd")>  _
    Public Class CD810AType
        
        ''' <summary>
        ''' Root of the response: header fields describe the message, the body carries the
        ''' confirmation.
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub Ie810RcV32CompletedEventHandler(ByVal sender As Object, ByVal e As Ie810RcV32CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Ie810RcV32CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result values from the completed call; the response object is expected at index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so these arguments are only built inside this assembly; error, cancellation and
        ''' user state go to AsyncCompletedEventArgs, which exposes them as Error, Cancelled and
        ''' UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CD810AType
            Get
                ' Throws before results is touched: a TargetInvocationException wrapping Error if
                ' the call failed, or an InvalidOperationException if it was cancelled, so Result
                ' never quietly returns Nothing for a failed call.
                Me.RaiseExceptionIfNecessary
                ' Casts the first result to CD810AType; if the call succeeded but the stored
                ' object is Nothing, Result returns Nothing, so callers still need a null check
                ' before reading Header or Body.
                Return CType(Me.results(0),CD810AType)
            End Get
        End Property
    End Class
End Namespace
