' Models the key of a received-invoice response record for XmlSerializer, with its schema type in
' the SuministroInformacion.xsd namespace. It has four members: issuer, series number, optional
' end-of-summary series number and issue date. The class only stores values. Reading a response
' fills these fields through the setters, and nothing is derived or checked, so consumers must
' handle any member being Nothing. Reordering the properties can change the element order the
' serializer writes and expects.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> Partial Public Class IDFacturaRecibidaType

        ''' <summary>
        ''' Key of a received-invoice response record. Besides the series number it carries
        ''' NumSerieFacturaEmisorResumenFin, which the payments-filter key
        ''' IDFacturaRecibidaNombreBCType lacks. A record key therefore can't be copied
        ''' member-for-member into a payments filter.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaRecibidaTypeIDEmisorFactura

        ''' <summary>
        ''' No link is enforced between this value and NumSerieFacturaEmisorResumenFin, so either
        ''' can be set without the other.
        ''' </summary>
        Private numSerieFacturaEmisorField As String

        Private numSerieFacturaEmisorResumenFinField As String

        ''' <summary>
        ''' The issue date is raw text, so sorting or comparing keys by it works on characters, not
        ''' calendar dates.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        ''' <summary>
        ''' When a response lacks the issuer element, this stays Nothing, so check it before
        ''' dereferencing.
        ''' </summary>
        Public Property IDEmisorFactura() As IDFacturaRecibidaTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaTypeIDEmisorFactura)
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

        ''' <summary>
        ''' When Nothing, XmlSerializer leaves this element out entirely.
        ''' </summary>
        Public Property NumSerieFacturaEmisorResumenFin() As String
            Get
                Return Me.numSerieFacturaEmisorResumenFinField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorResumenFinField = value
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
