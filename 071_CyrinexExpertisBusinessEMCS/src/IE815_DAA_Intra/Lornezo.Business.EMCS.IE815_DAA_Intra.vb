' Defines a single XML-serializable header type for the schema namespace named on it. The class
' holds data only: each of its seven private fields is exposed through one plain public property,
' and XmlSerializer writes each property as an element with the property's name. Option Compare
' Text affects only string comparisons in this file, and the class performs none.
Option Compare Text
Option Explicit On
Option Strict On
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IE815_DAA_Intra

    ''' <summary>
    ''' The fields are reachable by formatter-based serialization because of Serializable.
    ''' XmlSerializer uses only the public properties, and the debugger steps over their accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/ad" & _
        "uanas/es/aeat/dit/adu/adi1/emcssw/tmsV32.xsd")> _
    Public Class HeaderType

        ''' <summary>
        ''' String fields start as Nothing. A property left at Nothing produces no element at all,
        ''' rather than an empty one.
        ''' </summary>
        Private messageSenderField As String

        Private nombreSenderField As String

        Private messageRecipientField As String

        ''' <summary>
        ''' This value type cannot be Nothing. Left unset, it holds Date.MinValue.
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
        ''' Only the date part is serialized, and any time component is dropped. Because no
        ''' DateOfPreparationSpecified member exists, this element always appears, showing
        ''' 0001-01-01 when never assigned.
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
        ''' The only property without a DataType. Its text goes out as given, with no format check
        ''' in this class.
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
