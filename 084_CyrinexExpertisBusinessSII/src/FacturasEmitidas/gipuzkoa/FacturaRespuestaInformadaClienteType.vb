' Extends the common invoice-response fields of FacturaRespuestaType with the breakdown,
' accounting registration date and payments of an invoice informed by a client. XmlSerializer
' writes the inherited elements first and these three after them. On read, it recognizes this
' subclass through the XmlInclude list on FacturaRespuestaType.
Imports System.ComponentModel
Imports System.Xml.Serialization
Namespace FacturasEmitidas.gipuzkoa
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class FacturaRespuestaInformadaClienteType
    Inherits FacturaRespuestaType
    
    Private desgloseFacturaField As DesgloseFacturaRecibidasType
    
    ''' <summary>
    ''' The date is held as text, so its format is whatever the caller or the incoming XML supplied.
    ''' </summary>
    Private fechaRegContableField As String
    
    Private pagosField As FacturaARType
    
    '''<remarks/>
    Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
        Get
            Return Me.desgloseFacturaField
        End Get
        Set
            Me.desgloseFacturaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property FechaRegContable() As String
        Get
            Return Me.fechaRegContableField
        End Get
        Set
            Me.fechaRegContableField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Pagos() As FacturaARType
        Get
            Return Me.pagosField
        End Get
        Set
            Me.pagosField = value
        End Set
    End Property
End Class
End Namespace
