' Defines the header XmlSerializer uses for the IE813_DAA_CambioDest_Intra message classes, in the
' same schema namespace as the other HeaderType classes. It stores who sends and receives the
' message, when it was prepared, and identifiers for the message and a correlated one. The
' properties only get and set private fields, with no validation. The serialized element names and
' their order come directly from the property declarations.
Option Compare Text
Option Strict Off
Option Explicit On

Namespace IE813_DAA_CambioDest_Intra
    
    ''' <summary>
    ''' Because it sits in its own namespace block, this is a separate CLR type from the other
    ''' HeaderType classes, even though its XML type name and namespace are the same.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/dit/adu/adi1/emcssw/tmsV32.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class HeaderType
        
        ''' <summary>
        ''' For each string field, Nothing means the element is omitted on write and absent elements
        ''' read back as Nothing.
        ''' </summary>
        Private messageSenderField As String
        
        Private nombreSenderField As String
        
        Private messageRecipientField As String
        
        ''' <summary>
        ''' This value-type field has no Specified flag, so it is always serialized; if never set it
        ''' is written as 0001-01-01.
        ''' </summary>
        Private dateOfPreparationField As Date
        
        Private timeOfPreparationField As String
        
        Private messageIdentifierField As String
        
        Private correlationIdentifierField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property MessageSender() As String
            Get
                Return Me.messageSenderField
            End Get
            Set
                Me.messageSenderField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property NombreSender() As String
            Get
                Return Me.nombreSenderField
            End Get
            Set
                Me.nombreSenderField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property MessageRecipient() As String
            Get
                Return Me.messageRecipientField
            End Get
            Set
                Me.messageRecipientField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With DataType date only the calendar day is written; the time of day is dropped and
        ''' reads back as midnight.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property DateOfPreparation() As Date
            Get
                Return Me.dateOfPreparationField
            End Get
            Set
                Me.dateOfPreparationField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The preparation time is carried as free text in xs:string and is written verbatim.
        ''' </summary>
        Public Property TimeOfPreparation() As String
            Get
                Return Me.timeOfPreparationField
            End Get
            Set
                Me.timeOfPreparationField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The identifiers use DataType token, so they map to xs:token in the schema rather than
        ''' xs:string.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property MessageIdentifier() As String
            Get
                Return Me.messageIdentifierField
            End Get
            Set
                Me.messageIdentifierField = value
            End Set
        End Property
        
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
    
End Namespace
