' Identifies the counterpart in a query: a NombreRazon plus exactly one identifier element, chosen
' between an NIF string and an IDOtro structure.
Option Compare Text

Namespace FacturasRecibidas.gipuzkoa
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class ContraparteConsultaType

        Private nombreRazonField As String

        Private itemField As Object

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        ''' <summary>
        ''' The runtime type of Item decides the element name: a String is written as NIF and an
        ''' IDOtroType as IDOtro. On reading, the element name picks the type. Any other type
        ''' assigned here makes serialization fail.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)), _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class
End Namespace
