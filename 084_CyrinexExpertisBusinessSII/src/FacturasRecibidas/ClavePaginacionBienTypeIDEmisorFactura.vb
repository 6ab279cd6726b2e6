' Holds a name plus a single identifier that is written either as a NIF element or as an IDOtro
' element. The type is anonymous in the SuministroInformacion schema namespace, so XmlSerializer
' writes it only as the content of an enclosing element.
Option Compare Text
Imports System.Xml.Serialization

Namespace FacturasRecibidas

  <SerializableAttribute(), _
     DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     XmlType(AnonymousType:=True, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
  Public Class ClavePaginacionBienTypeIDEmisorFactura

    Private nombreRazonField As String

    ''' <summary>
    ''' The serializer picks the element name from Item's runtime type. A String is written as NIF
    ''' and an IDOtroType as IDOtro. Nothing writes neither, and any other type makes serialization
    ''' throw. On reading, the element name decides which type Item receives.
    ''' </summary>
    Private itemField As Object

    Public Property NombreRazon() As String
      Get
        Return Me.nombreRazonField
      End Get
      Set(ByVal value As String)
        Me.nombreRazonField = value
      End Set
    End Property

    '''<summary>
    '''Obtiene o establece el valor Item.
    '''</summary>
    <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)), _
     System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))> _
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
