' Holds XmlSerializer data shapes in the SuministroInformacion.xsd namespace: a presentation-date
' range, an issued-invoice identifier whose issuer carries only a NIF, an identifier made of
' series-number and issue date alone, and a counterparty with a name plus a NIF-or-IDOtro choice.
' IDFacturaExpedidaType is the identifier that RegistroRespuestaConsultaEmitidasType uses for a
' returned record. Every property only reads or writes its backing field, and all dates and
' numbers are kept as strings.
Imports Lornezo.Business.SII.Comun

Namespace InmueblesAdicionales.bizkaia
'''<remarks/>
<System.Serializable(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RangoFechaPresentacionType

    ''' <summary>
    ''' Both bounds are plain text, with no check that Desde comes before Hasta. Each bound is
    ''' written only when it is not Nothing, so setting just one writes just one element.
    ''' </summary>
    Private desdeField As String

    Private hastaField As String

    '''<remarks/>
    Public Property Desde() As String
        Get
            Return Me.desdeField
        End Get
        Set(ByVal value As String)
            Me.desdeField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Hasta() As String
        Get
            Return Me.hastaField
        End Get
        Set(ByVal value As String)
            Me.hastaField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code")>
Public Class IDFacturaExpedidaType

    ''' <summary>
    ''' The issuer holds only a NIF, so an issuer identified through IDOtro cannot be expressed with
    ''' this type.
    ''' </summary>
    Private iDEmisorFacturaField As IDFacturaExpedidaTypeIDEmisorFactura

    Private numSerieFacturaEmisorField As String

    ''' <summary>
    ''' An optional second series-number. When it is left Nothing it is omitted, and only
    ''' NumSerieFacturaEmisor is written.
    ''' </summary>
    Private numSerieFacturaEmisorResumenFinField As String

    Private fechaExpedicionFacturaEmisorField As String

    '''<remarks/>
    Public Property IDEmisorFactura() As IDFacturaExpedidaTypeIDEmisorFactura
        Get
            Return Me.iDEmisorFacturaField
        End Get
        Set(ByVal value As IDFacturaExpedidaTypeIDEmisorFactura)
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
<System.Serializable(),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code")>
Public Class IDFacturaExpedidaTypeIDEmisorFactura

    ''' <summary>
    ''' A plain String rather than the Object choice used by the other issuer classes, so there is
    ''' no IDOtro alternative here.
    ''' </summary>
    Private nIFField As String

    '''<remarks/>
    Public Property NIF() As String
        Get
            Return Me.nIFField
        End Get
        Set(ByVal value As String)
            Me.nIFField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class IDFacturaConsulta2Type

    ''' <summary>
    ''' Has no issuer part: this identifier is only the series-number and issue date, both free
    ''' text.
    ''' </summary>
    Private numSerieFacturaEmisorField As String

    Private fechaExpedicionFacturaEmisorField As String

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
<System.Serializable(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class ContraparteConsultaType

    Private nombreRazonField As String

    ''' <summary>
    ''' Same choice as the issuer classes in ConsultaLR.vb: a String is written as NIF and an
    ''' IDOtroType as IDOtro.
    ''' </summary>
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
    <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
     System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
    Public Property Item() As Object
        Get
            ' After reading, type-test the value: a String means NIF, an IDOtroType means IDOtro,
            ' and Nothing means neither appeared.
            Return Me.itemField
        End Get
        Set(ByVal value As Object)
            ' Any other runtime type compiles, because the property is Object, but makes
            ' XmlSerializer fail when writing.
            Me.itemField = value
        End Set
    End Property
End Class


End Namespace
