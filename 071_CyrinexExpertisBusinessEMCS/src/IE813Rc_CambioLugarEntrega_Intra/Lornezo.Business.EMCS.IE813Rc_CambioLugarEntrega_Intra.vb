' Declares one XML-serializable message header in the schema namespace named on the class. Seven
' private fields each back one public read/write property with no logic of its own, and
' XmlSerializer turns each property into a child element named after it. Option Compare Text would
' make the string comparisons written in this file case-insensitive, though the class makes none.
Option Compare Text
Option Explicit On
Option Strict On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IE813Rc_CambioLugarEntrega_Intra

    ''' <summary>
    ''' Serializable also permits formatter serialization of the private fields, while XmlSerializer
    ''' touches only the public properties. DebuggerStepThrough makes the debugger skip over the
    ''' accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/ad" & _
        "uanas/es/aeat/dit/adu/adi1/emcssw/tmsV32.xsd")> _
    Public Class HeaderType

        ''' <summary>
        ''' Every string field stays Nothing until it is set. A Nothing string property is left out
        ''' of the XML rather than written as an empty element.
        ''' </summary>
        Private messageSenderField As String

        Private nombreSenderField As String

        Private messageRecipientField As String

        ''' <summary>
        ''' As a Date, this field starts at Date.MinValue and can never be Nothing.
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
        ''' DataType date writes only the calendar part, so any time of day set here is lost. The
        ''' class has no DateOfPreparationSpecified member, so the element is always written, and an
        ''' unset value gives 0001-01-01.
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
        ''' Without a DataType, this string is written exactly as set, and nothing in the class
        ''' checks its format.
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
