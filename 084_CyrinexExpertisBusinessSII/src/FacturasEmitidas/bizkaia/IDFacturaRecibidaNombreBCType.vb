' Models a received-invoice key made of issuer, series number and issue date, with its schema type
' in the SuministroInformacion.xsd namespace. Every property is a bare field accessor. An object
' is filled by setting properties or by deserialization, then handed to XmlSerializer. Members
' left unset stay Nothing and their elements are left out.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> Partial Public Class IDFacturaRecibidaNombreBCType

        ''' <summary>
        ''' Received-invoice key for the payments filter; its issuer carries a name plus NIF or
        ''' IDOtro. It has no NumSerieFacturaEmisorResumenFin, so it does not mirror
        ''' IDFacturaRecibidaType.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaRecibidaNombreBCTypeIDEmisorFactura

        ''' <summary>
        ''' Series number text is passed through unchanged; nothing caps its length or rejects an
        ''' empty string.
        ''' </summary>
        Private numSerieFacturaEmisorField As String

        Private fechaExpedicionFacturaEmisorField As String

        Public Property IDEmisorFactura() As IDFacturaRecibidaNombreBCTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCTypeIDEmisorFactura)
                Me.iDEmisorFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' Setting Nothing drops the series-number element from the output rather than writing an
        ''' empty one.
        ''' </summary>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        ''' <summary>
        ''' Date kept as text; nothing here checks its format.
        ''' </summary>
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
