' Holds an issued invoice's issuer tax ID (NIF) for XML serialization under the Gipuzkoa SII
' schema namespace. Being an anonymous type, it serializes as its parent element's inline content.
Imports System.ComponentModel
Imports System.Xml.Serialization
Namespace FacturasEmitidas.gipuzkoa
'''<remarks/>
<System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class IDFacturaExpedidaTypeIDEmisorFactura
    
    ''' <summary>
    ''' Issuer identified by NIF alone. Unlike IDFacturaImputacionTypeIDEmisorFactura, it carries no
    ''' NombreRazon.
    ''' </summary>
    Private nIFField As String
    
    '''<remarks/>
    Public Property NIF() As String
        Get
            ' Returns Nothing until set, and XmlSerializer then omits the element.
            Return Me.nIFField
        End Get
        Set
            ' Stores the value as given, without any format or length check.
            Me.nIFField = value
        End Set
    End Property
End Class
End Namespace
