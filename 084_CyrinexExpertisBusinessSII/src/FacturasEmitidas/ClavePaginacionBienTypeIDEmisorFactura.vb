' Describes an issuer as a name plus exactly one identifier element. Because the type is anonymous
' in the schema, it appears only nested inside its owner and never under its own type name.
Option Compare Text
Imports System.Xml.Serialization
Imports Cyrinex.Expertis.Business.SII.FacturasEmitidas
Namespace FacturasEmitidas
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class ClavePaginacionBienTypeIDEmisorFactura

        Private nombreRazonField As String

        Private itemField As Object

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        ''' <summary>
        ''' These two attributes make Item a choice. The serializer writes NIF when the value is a
        ''' String and IDOtro when it is an IDOtroType, so Item = "ABC" yields
        ''' &lt;NIF&gt;ABC&lt;/NIF&gt;. No other runtime type can be serialized, and on reading,
        ''' whichever of the two elements is present sets Item to the matching type.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)), _
         System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

End Namespace
