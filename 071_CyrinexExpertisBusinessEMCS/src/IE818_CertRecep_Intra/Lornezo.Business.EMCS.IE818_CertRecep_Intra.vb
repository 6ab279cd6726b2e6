' Declares one header class that XmlSerializer maps to the schema namespace given on it. Seven
' private fields sit behind seven public properties that only get and set them, and each property
' becomes an element bearing its own name. Option Compare Text would make any string comparison in
' this file case-insensitive, but the file makes none.
Option Compare Text
Option Explicit On
Option Strict On
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IE818_CertRecep_Intra

    ''' <summary>
    ''' The Serializable attribute lets formatters persist the private fields, whereas XmlSerializer
    ''' works through the public properties. DebuggerStepThrough keeps the debugger from stepping
    ''' into accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/ad" & _
        "uanas/es/aeat/dit/adu/adi1/emcssw/tmsV32.xsd")> _
    Public Class HeaderType

        ''' <summary>
        ''' Each string starts as Nothing, and a Nothing value is omitted from the XML instead of
        ''' being emitted empty.
        ''' </summary>
        Private messageSenderField As String

        Private nombreSenderField As String

        Private messageRecipientField As String

        ''' <summary>
        ''' Holds Date.MinValue until assigned, since a Date can never be Nothing.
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
        ''' Serialized with the date part only, so hours and minutes vanish. With no
        ''' DateOfPreparationSpecified member, the element is always emitted, and an unassigned
        ''' value appears as 0001-01-01.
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
        ''' Carries no DataType. The string is emitted as set, and this class validates nothing
        ''' about it.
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
