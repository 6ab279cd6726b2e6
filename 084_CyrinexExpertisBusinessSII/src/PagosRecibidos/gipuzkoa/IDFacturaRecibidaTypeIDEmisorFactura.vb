' Defines the invoice identifier used by RegistroRespuestaConsultaRecibidasType.
' IDFacturaRecibidaType holds an issuer, two series-number strings and an issue-date string. Its
' issuer is the anonymous IDFacturaRecibidaTypeIDEmisorFactura, which has a single choice member.
' Unlike the issuer in IDFacturaComunitariaType, this one carries no NombreRazon, and the two
' issuer classes are unrelated, so one issuer object cannot fill both identifier kinds.
Option Compare Text
Imports System.Xml.Serialization
Imports System.ComponentModel

Namespace PagosRecibidos.gipuzkoa
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
Public Class IDFacturaRecibidaType

    Private iDEmisorFacturaField As IDFacturaRecibidaTypeIDEmisorFactura

    Private numSerieFacturaEmisorField As String

    ''' <summary>
    ''' Declared between NumSerieFacturaEmisor and FechaExpedicionFacturaEmisor, so when set it is
    ''' written in that position; left as Nothing, it is omitted.
    ''' </summary>
    Private numSerieFacturaEmisorResumenFinField As String

    Private fechaExpedicionFacturaEmisorField As String

    '''<remarks/>
    Public Property IDEmisorFactura() As IDFacturaRecibidaTypeIDEmisorFactura
        Get
            Return Me.iDEmisorFacturaField
        End Get
        Set(ByVal value As IDFacturaRecibidaTypeIDEmisorFactura)
            Me.iDEmisorFacturaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property NumSerieFacturaEmisor() As String
        Get
            Return Me.numSerieFacturaEmisorField
        End Get
        Set(ByVal value As String)
            Me.numSerieFacturaEmisorField = value
        End Set
    End Property

    '''<remarks/>
    Public Property NumSerieFacturaEmisorResumenFin() As String
        Get
            Return Me.numSerieFacturaEmisorResumenFinField
        End Get
        Set(ByVal value As String)
            Me.numSerieFacturaEmisorResumenFinField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FechaExpedicionFacturaEmisor() As String
        Get
            Return Me.fechaExpedicionFacturaEmisorField
        End Get
        Set(ByVal value As String)
            Me.fechaExpedicionFacturaEmisorField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
Public Class IDFacturaRecibidaTypeIDEmisorFactura

    Private itemField As Object

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)), _
     System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))> _
    Public Property Item() As Object
        Get
            ' The choice rule matches the other issuer class: a String becomes NIF and an
            ' IDOtroType becomes IDOtro. Any other type fails at serialization, and Nothing omits
            ' the element.
            Return Me.itemField
        End Get
        Set(ByVal value As Object)
            Me.itemField = value
        End Set
    End Property
End Class

End Namespace
