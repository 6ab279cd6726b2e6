' Represents one investment-goods record returned by a query, with its schema type in the
' RespuestaConsultaLR.xsd namespace. Deserialization fills four members through the plain setters:
' invoice key, goods data, submission data and status. Nothing validates or links them, so any of
' them may be Nothing when the response omits that element.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> Partial Public Class RegistroRespuestaConsultaBienesType

        ''' <summary>
        ''' One investment-goods record in a query response. Its key is IDFacturaComunitariaType,
        ''' the same as the intra-community record, and its status is EstadoFactura2Type. It has no
        ''' DatosDescuadreContraparte member, unlike the issued and received records.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Holds the deserialized BienDeInversionType object as it is; this class copies nothing
        ''' out of it.
        ''' </summary>
        Private datosBienInversionField As BienDeInversionType

        ''' <summary>
        ''' Typed as DatosPresentacion2Type, so assigning any other presentation type fails to
        ''' compile, since no conversion is defined here.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacion2Type

        Private estadoFacturaField As EstadoFactura2Type

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property DatosBienInversion() As BienDeInversionType
            Get
                Return Me.datosBienInversionField
            End Get
            Set(ByVal value As BienDeInversionType)
                Me.datosBienInversionField = value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacion2Type)
                Me.datosPresentacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Holds the status object as returned. This class does not tie it to DatosBienInversion,
        ''' so a record can carry either one without the other.
        ''' </summary>
        Public Property EstadoFactura() As EstadoFactura2Type
            Get
                Return Me.estadoFacturaField
            End Get
            Set(ByVal value As EstadoFactura2Type)
                Me.estadoFacturaField = value
            End Set
        End Property
    End Class

End Namespace
