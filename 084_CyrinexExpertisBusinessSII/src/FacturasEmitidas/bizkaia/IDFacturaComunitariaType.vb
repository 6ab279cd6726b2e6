' Identifies one invoice by issuer, series number and issue date, for XML in the
' SuministroInformacion.xsd namespace. The issuer is a nested
' IDFacturaComunitariaTypeIDEmisorFactura, whose Item holds either a NIF string or an IDOtroType.
' RegistroRespuestaConsultaDetOperIntracomunitariasType carries this type as its IDFactura.
Option Compare Text
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml
Imports System.Xml.Serialization

Namespace FacturasEmitidas.bizkaia
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> Partial Public Class IDFacturaComunitariaType

        ''' <summary>
        ''' When Nothing, no IDEmisorFactura element is written. When set, its name and its
        ''' NIF-or-IDOtro choice are serialized beneath it.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaComunitariaTypeIDEmisorFactura

        ''' <summary>
        ''' The series number and the issue date are free text, written and read back verbatim with
        ''' no format or date check.
        ''' </summary>
        Private numSerieFacturaEmisorField As String

        Private fechaExpedicionFacturaEmisorField As String

        Public Property IDEmisorFactura() As IDFacturaComunitariaTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaTypeIDEmisorFactura)
                Me.iDEmisorFacturaField = value
            End Set
        End Property

        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class

End Namespace
