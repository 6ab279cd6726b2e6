' Models one invoice record of the customer-side query reply so that XmlSerializer can map it to
' and from the RespuestaConsultaLR namespace. The record is a plain container of five child
' objects, each read and written through its property. Nothing here validates the children or ties
' them to one another, so the record holds whatever the reply supplied or the caller set.
Option Compare Text

Imports System.ComponentModel
Imports Cyrinex.Expertis.Business.SepaSrv.Presentaciones.Emision


Namespace FacturasEmitidas.bizkaia
    ''' <summary>
    ''' One invoice row in a customer-side reply: invoice key, settlement period, the invoice data
    ''' as declared, the customer and the balance state. Each child stays Nothing when its element
    ''' is missing, so test before dereferencing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaFactInformadasClienteType

        Private iDFacturaField As IDFacturaImputacionType

        ''' <summary>
        ''' Uses the inline period class declared for this element, which holds Ejercicio as text
        ''' and Periodo as TipoPeriodoType.
        ''' </summary>
        Private periodoLiquidacionField As RegistroRespuestaConsultaFactInformadasClienteTypePeriodoLiquidacion

        Private datosFacturaInformadaClienteField As FacturaRespuestaInformadaClienteType

        Private clienteField As PersonaFisicaJuridicaUnicaESType

        ''' <summary>
        ''' To read the balance state, first test this field for Nothing, then check
        ''' EstadoCuadreSpecified on it, and only then use EstadoCuadre.
        ''' </summary>
        Private estadoFacturaField As EstadoFacturaImputacionType

        ''' <summary>
        ''' No XmlElement attribute renames these properties, so each property name is the element
        ''' name the serializer looks for. Renaming a property changes which element it reads and
        ''' writes.
        ''' </summary>
        Public Property IDFactura() As IDFacturaImputacionType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaImputacionType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property PeriodoLiquidacion() As RegistroRespuestaConsultaFactInformadasClienteTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaFactInformadasClienteTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Declared as FacturaRespuestaInformadaClienteType, so it also carries the base
        ''' FacturaRespuestaType members such as amounts and rectifications.
        ''' </summary>
        Public Property DatosFacturaInformadaCliente() As FacturaRespuestaInformadaClienteType
            Get
                Return Me.datosFacturaInformadaClienteField
            End Get
            Set(ByVal value As FacturaRespuestaInformadaClienteType)
                Me.datosFacturaInformadaClienteField = value
            End Set
        End Property

        Public Property Cliente() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.clienteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.clienteField = value
            End Set
        End Property

        Public Property EstadoFactura() As EstadoFacturaImputacionType
            Get
                Return Me.estadoFacturaField
            End Get
            Set(ByVal value As EstadoFacturaImputacionType)
                Me.estadoFacturaField = value
            End Set
        End Property
    End Class

End Namespace
