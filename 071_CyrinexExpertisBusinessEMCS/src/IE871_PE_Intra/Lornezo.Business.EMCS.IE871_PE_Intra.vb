' Provides one data-only header class serialized by XmlSerializer into the schema namespace named
' on it. Each of seven private fields is read and written through a matching public property, and
' each property becomes an element of the same name. Option Compare Text sets case-insensitive
' string comparison for this file, though no comparison appears in it.
Option Compare Text
Option Explicit On
Option Strict On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IE871_PE_Intra

    ''' <summary>
    ''' Formatter serialization may use the private fields because of Serializable, while
    ''' XmlSerializer reads and writes the public properties. The debugger steps over every
    ''' accessor.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/ad" & _
        "uanas/es/aeat/dit/adu/adi1/emcssw/tmsV32.xsd")> _
    Public Class HeaderType

        ''' <summary>
        ''' String fields default to Nothing, and such a property produces no element when
        ''' serialized.
        ''' </summary>
        Private messageSenderField As String

        Private nombreSenderField As String

        Private messageRecipientField As String

        ''' <summary>
        ''' Unlike the strings, this field is a value type whose default is Date.MinValue.
        ''' </summary>
        Private dateOfPreparationField As Date

        Private timeOfPreparationField As String

        Private messageIdentifierField As String

        Private correlationIdentifierField As String

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property MessageSender() As String
            Get
                Return Me.messageSenderField
            End Get
            Set(ByVal value As String)
                Me.messageSenderField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property NombreSender() As String
            Get
                Return Me.nombreSenderField
            End Get
            Set(ByVal value As String)
                Me.nombreSenderField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property MessageRecipient() As String
            Get
                Return Me.messageRecipientField
            End Get
            Set(ByVal value As String)
                Me.messageRecipientField = value
            End Set
        End Property

        ''' <summary>
        ''' The date DataType keeps only the day and drops the time. No DateOfPreparationSpecified
        ''' member exists, so the element is always written, reading 0001-01-01 if never set.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
        Public Property DateOfPreparation() As Date
            Get
                Return Me.dateOfPreparationField
            End Get
            Set(ByVal value As Date)
                Me.dateOfPreparationField = value
            End Set
        End Property

        ''' <summary>
        ''' Has no DataType and is emitted verbatim, and the class performs no format check.
        ''' </summary>
        Public Property TimeOfPreparation() As String
            Get
                Return Me.timeOfPreparationField
            End Get
            Set(ByVal value As String)
                Me.timeOfPreparationField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property MessageIdentifier() As String
            Get
                Return Me.messageIdentifierField
            End Get
            Set(ByVal value As String)
                Me.messageIdentifierField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property CorrelationIdentifier() As String
            Get
                Return Me.correlationIdentifierField
            End Get
            Set(ByVal value As String)
                Me.correlationIdentifierField = value
            End Set
        End Property
    End Class

End Namespace
