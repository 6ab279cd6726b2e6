' Identifies an invoice by issuer, series number and issue date, and serves as the IDFactura of
' RegistroRespuestaConsultaFactInformadasClienteType. The issuer is a nested
' IDFacturaImputacionTypeIDEmisorFactura object, written as an IDEmisorFactura element before the
' two text values.
Imports System.ComponentModel
Imports System.Xml.Serialization
Namespace FacturasEmitidas.gipuzkoa
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class IDFacturaImputacionType
    
    ''' <summary>
    ''' This field is reference-typed with no flag, so the IDEmisorFactura element is omitted only
    ''' when it is Nothing.
    ''' </summary>
    Private iDEmisorFacturaField As IDFacturaImputacionTypeIDEmisorFactura
    
    ''' <summary>
    ''' Series and date pass through as text with no validation, matching the two fields of
    ''' IDFacturaARType.
    ''' </summary>
    Private numSerieFacturaEmisorField As String
    
    Private fechaExpedicionFacturaEmisorField As String
    
    '''<remarks/>
    Public Property IDEmisorFactura() As IDFacturaImputacionTypeIDEmisorFactura
        Get
            Return Me.iDEmisorFacturaField
        End Get
        Set
            Me.iDEmisorFacturaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property NumSerieFacturaEmisor() As String
        Get
            Return Me.numSerieFacturaEmisorField
        End Get
        Set
            Me.numSerieFacturaEmisorField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property FechaExpedicionFacturaEmisor() As String
        Get
            Return Me.fechaExpedicionFacturaEmisorField
        End Get
        Set
            Me.fechaExpedicionFacturaEmisorField = value
        End Set
    End Property
End Class
End Namespace
