' Declares the invoice identifier used for imputation: IDFacturaImputacionType combines an issuer,
' held as an IDFacturaImputacionTypeIDEmisorFactura, with the series number and issue date. It
' only stores values, and the serializer writes issuer, number and date in that property order.
Option Compare Text

Imports Cyrinex.Expertis.Business.SepaSrv.Presentaciones.Emision.FacturasPresOG
Imports System.ComponentModel

Namespace FacturasEmitidas.bizkaia
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class IDFacturaImputacionType

        ''' <summary>
        ''' Nothing leaves the IDEmisorFactura element out entirely; when set, its name and NIF are
        ''' written as children of it.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaImputacionTypeIDEmisorFactura

        ''' <summary>
        ''' IDFacturaARType holds the same number and date without the issuer.
        ''' </summary>
        Private numSerieFacturaEmisorField As String

        Private fechaExpedicionFacturaEmisorField As String

        Public Property IDEmisorFactura() As IDFacturaImputacionTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As IDFacturaImputacionTypeIDEmisorFactura)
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
