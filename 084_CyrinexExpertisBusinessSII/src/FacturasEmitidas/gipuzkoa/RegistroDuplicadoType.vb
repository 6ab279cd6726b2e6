' Holds the details of a duplicate record as three child elements: a state, an error code kept as
' text, and its description. XmlSerializer reads and writes them in declaration order, in the
' SuministroInformacion schema namespace.
Option Compare Text

Imports System
Imports System.Xml.Serialization

Namespace FacturasEmitidas.gipuzkoa

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Partial Public Class RegistroDuplicadoType

        ''' <summary>
        ''' This is an EstadoRegistroSIIType, not the EstadoRegistroType that the response line
        ''' classes use, so the two states cannot be assigned to each other without a conversion.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroSIIType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Public Property EstadoRegistro() As EstadoRegistroSIIType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroSIIType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' DataType "integer" tells XmlSerializer the element is a schema integer, but the value
        ''' stays a String, so this class never parses it or risks numeric overflow; a Nothing value
        ''' writes no element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

    End Class

End Namespace
