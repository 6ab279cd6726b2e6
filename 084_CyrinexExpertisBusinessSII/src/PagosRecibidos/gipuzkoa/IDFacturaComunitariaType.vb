' Defines the invoice identifier used by RegistroRespuestaConsultaBienesType and
' RegistroRespuestaConsultaDetOperIntracomunitariasType. IDFacturaComunitariaType holds an issuer
' plus NumSerieFacturaEmisor and FechaExpedicionFacturaEmisor strings. The issuer is an
' IDFacturaComunitariaTypeIDEmisorFactura carrying a NombreRazon and one identifier choice. The
' issuer class is mapped as an anonymous XML type, so it has no schema type name of its own and
' exists only as the content of the IDEmisorFactura element.
Option Compare Text

Namespace PagosRecibidos.gipuzkoa
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
Public Class IDFacturaComunitariaType

    Private iDEmisorFacturaField As IDFacturaComunitariaTypeIDEmisorFactura

    Private numSerieFacturaEmisorField As String

    Private fechaExpedicionFacturaEmisorField As String

    '''<remarks/>
    Public Property IDEmisorFactura() As IDFacturaComunitariaTypeIDEmisorFactura
        Get
            Return Me.iDEmisorFacturaField
        End Get
        Set(ByVal value As IDFacturaComunitariaTypeIDEmisorFactura)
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
Public Class IDFacturaComunitariaTypeIDEmisorFactura

    ''' <summary>
    ''' Declared before Item, so NombreRazon is written ahead of the NIF or IDOtro element.
    ''' </summary>
    Private nombreRazonField As String

    Private itemField As Object

    '''<remarks/>
    Public Property NombreRazon() As String
        Get
            Return Me.nombreRazonField
        End Get
        Set(ByVal value As String)
            Me.nombreRazonField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)), _
     System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))> _
    Public Property Item() As Object
        Get
            ' Item holds one of two choices, picked by runtime type: a String such as "X" is
            ' written as <NIF>X</NIF>, and an IDOtroType is written as an IDOtro element. On
            ' reading, whichever element is present decides the type stored here. Any other type
            ' makes serialization fail, and Nothing writes neither element, so callers test the
            ' type with TypeOf before casting.
            Return Me.itemField
        End Get
        Set(ByVal value As Object)
            Me.itemField = value
        End Set
    End Property
End Class
End Namespace
