' Describes the header XmlSerializer reads and writes for the IE118_CertRecep_Inter message
' classes, in the shared header schema namespace. It holds sender and recipient, preparation date
' and time, and a message identifier plus a related one. Every property simply returns or replaces
' its private field. The XML follows the properties, not the fields: element names are the
' property names, and element order is the property declaration order.
Option Compare Text
Option Strict Off
Option Explicit On

Namespace IE118_CertRecep_Inter
    
    ''' <summary>
    ''' The XML type name and namespace match the other CabeceraTipo classes, but the enclosing
    ''' namespace keeps this a separate CLR type that cannot be swapped for theirs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/dit/adu/adi0/emcs/sw/cab.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CabeceraTipo
        
        Private emisorMensajeField As String
        
        Private nombreEmisorField As String
        
        Private receptorMensajeField As String
        
        ''' <summary>
        ''' Defaults to Date.MinValue and, lacking a Specified flag, is always emitted, so an unset
        ''' value goes out as 0001-01-01.
        ''' </summary>
        Private fechaPreparacionField As Date
        
        Private identificadorMensajeField As String
        
        Private identificadorRelacionadoField As String
        
        ''' <summary>
        ''' This field is declared after the identifier fields, but the XML order follows the
        ''' properties, where HoraPreparacion comes right after FechaPreparacion; only moving the
        ''' property would change the element order.
        ''' </summary>
        Private horaPreparacionField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property EmisorMensaje() As String
            Get
                Return Me.emisorMensajeField
            End Get
            Set
                Me.emisorMensajeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property NombreEmisor() As String
            Get
                Return Me.nombreEmisorField
            End Get
            Set
                Me.nombreEmisorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property ReceptorMensaje() As String
            Get
                Return Me.receptorMensajeField
            End Get
            Set
                Me.receptorMensajeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType date keeps only the day, so any time of day in the value is lost on write and
        ''' reads back as midnight.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FechaPreparacion() As Date
            Get
                Return Me.fechaPreparacionField
            End Get
            Set
                Me.fechaPreparacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The time is an unchecked string written as given, and Nothing drops the element
        ''' entirely.
        ''' </summary>
        Public Property HoraPreparacion() As String
            Get
                Return Me.horaPreparacionField
            End Get
            Set
                Me.horaPreparacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property IdentificadorMensaje() As String
            Get
                Return Me.identificadorMensajeField
            End Get
            Set
                Me.identificadorMensajeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property IdentificadorRelacionado() As String
            Get
                Return Me.identificadorRelacionadoField
            End Get
            Set
                Me.identificadorRelacionadoField = value
            End Set
        End Property
    End Class
    
End Namespace
