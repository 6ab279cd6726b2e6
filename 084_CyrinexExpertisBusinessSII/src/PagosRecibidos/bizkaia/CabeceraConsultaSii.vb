' Holds the header of a query request: the schema version and the one holder the query is made
' for. XmlSerializer writes both as child elements in the order the properties are declared.
Imports System.Xml.Serialization

Namespace PagosRecibidos.bizkaia
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class CabeceraConsultaSii
    
    ''' <summary>
    ''' Declared first, so IDVersionSii precedes Titular in the XML.
    ''' </summary>
    Private iDVersionSiiField As VersionSiiType
    
    ''' <summary>
    ''' Holder the query is made for. It is a single object, not an array, so one header names one
    ''' holder.
    ''' </summary>
    Private titularField As PersonaFisicaJuridicaUnicaESType
    
    '''<remarks/>
    Public Property IDVersionSii() As VersionSiiType
        Get
            Return Me.iDVersionSiiField
        End Get
        Set
            Me.iDVersionSiiField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Titular() As PersonaFisicaJuridicaUnicaESType
        Get
            Return Me.titularField
        End Get
        Set
            Me.titularField = value
        End Set
    End Property
End Class
End Namespace
