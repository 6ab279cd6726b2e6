' Holds the issuer's name and NIF for IDFacturaImputacionType. AnonymousType is True, so the class
' stands for a type declared inline in the schema, and the serializer gives it no named XML type.
Imports System.ComponentModel
Imports System.Xml.Serialization
Namespace FacturasEmitidas.gipuzkoa
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class IDFacturaImputacionTypeIDEmisorFactura
    
    Private nombreRazonField As String
    
    ''' <summary>
    ''' Holds the same two text fields as PersonaFisicaJuridicaUnicaESType but is a separate class,
    ''' so values do not convert between the two.
    ''' </summary>
    Private nIFField As String
    
    '''<remarks/>
    Public Property NombreRazon() As String
        Get
            Return Me.nombreRazonField
        End Get
        Set
            Me.nombreRazonField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property NIF() As String
        Get
            Return Me.nIFField
        End Get
        Set
            Me.nIFField = value
        End Set
    End Property
End Class
End Namespace
