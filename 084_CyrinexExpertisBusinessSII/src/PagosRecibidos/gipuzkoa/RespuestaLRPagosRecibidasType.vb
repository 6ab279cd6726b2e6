Imports System
Imports System.Xml.Serialization
Imports System.Xml
Imports System.ComponentModel
Imports System.Web.Services.Protocols
Imports System.CodeDom.Compiler
Imports System.Web.Services

Namespace PagosRecibidos.gipuzkoa
''' <summary>
''' Adds per-line results after the inherited CSV, DatosPresentacion, Cabecera and EstadoEnvio
''' elements.
''' </summary>
<System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
Public Class RespuestaLRPagosRecibidasType
    Inherits RespuestaCobrosPagosType

    Private respuestaLineaField() As RespuestaRecibidaPagoType

    ''' <summary>
    ''' Each result is a repeated RespuestaLinea element with no wrapper. The array is Nothing when
    ''' the reply contains no lines, so test it before iterating.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
    Public Property RespuestaLinea() As RespuestaRecibidaPagoType()
        Get
            Return Me.respuestaLineaField
        End Get
        Set(ByVal value As RespuestaRecibidaPagoType())
            Me.respuestaLineaField = Value
        End Set
    End Property
End Class
End Namespace
