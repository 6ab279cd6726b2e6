' Carries the key that LRFiltroBienInversionType sends in its ClavePaginacion element: an issuer
' block plus three strings, serialized as elements in declaration order under the namespace named
' in its XmlType attribute. Every property just stores and returns its field, so nothing is
' validated, trimmed or formatted on the way to or from XML.
Imports System.Xml.Serialization

Namespace BienesInversion.bizkaia
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class ClavePaginacionBienType
    Inherits Object
    
    ''' <summary>
    ''' Left as Nothing, the IDEmisorFactura element is omitted on serialization, because no
    ''' IsNullable setting is given.
    ''' </summary>
    Private iDEmisorFacturaField As ClavePaginacionBienTypeIDEmisorFactura
    
    Private numSerieFacturaEmisorField As String
    
    Private fechaExpedicionFacturaEmisorField As String
    
    Private identificacionBienField As String
    
    Public Property IDEmisorFactura() As ClavePaginacionBienTypeIDEmisorFactura
        Get
            Return Me.iDEmisorFacturaField
        End Get
        Set
            Me.iDEmisorFacturaField = value
        End Set
    End Property
    
    Public Property NumSerieFacturaEmisor() As String
        Get
            Return Me.numSerieFacturaEmisorField
        End Get
        Set
            Me.numSerieFacturaEmisorField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Kept as a String, so the date goes out exactly as it was set, and callers must supply the
    ''' format the schema expects.
    ''' </summary>
    Public Property FechaExpedicionFacturaEmisor() As String
        Get
            Return Me.fechaExpedicionFacturaEmisorField
        End Get
        Set
            Me.fechaExpedicionFacturaEmisorField = value
        End Set
    End Property
    
    Public Property IdentificacionBien() As String
        Get
            Return Me.identificacionBienField
        End Get
        Set
            Me.identificacionBienField = value
        End Set
    End Property
End Class

End Namespace
