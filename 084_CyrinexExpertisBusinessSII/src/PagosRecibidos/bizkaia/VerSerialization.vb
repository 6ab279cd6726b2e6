' Holds the records of a query reply as plain data, in the RespuestaConsultaLR schema namespace:
' one class for received invoices and one for investment goods. XmlSerializer fills these objects
' when it reads a reply and reads them back when it writes one. It does both through the public
' properties, and each property only stores or returns its private backing field. No setter checks
' its value, so whatever is assigned, Nothing included, is kept as is. The two classes share the
' presentation-data type and differ in their id, payload and status types.
Option Compare Text
Option Strict On
Option Explicit On

Imports System.Xml.Serialization

Namespace PagosRecibidos.bizkaia

    ''' <summary>
    ''' Record of a received-invoice query reply. It is the only one that uses EstadoFacturaType for
    ''' status and the only one that adds DatosDescuadreContraparte.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     XmlType([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaRecibidasType

        ''' <summary>
        ''' XmlSerializer writes members in declaration order. Moving a property changes the element
        ''' order in any serialized copy.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaType

        ''' <summary>
        ''' Holds the received-invoice payload. The XML element takes its name from the
        ''' DatosFacturaRecibida property, because no attribute renames it.
        ''' </summary>
        Private datosFacturaRecibidaField As FacturaRespuestaRecibidaType

        Private datosPresentacionField As DatosPresentacion2Type

        Private estadoFacturaField As EstadoFacturaType

        ''' <summary>
        ''' It stays Nothing when the reply has no such element, so check it before use.
        ''' </summary>
        Private datosDescuadreContraparteField As DatosDescuadreContraparteType

        ''' <summary>
        ''' Renaming this property renames the XML element, because no attribute fixes the name.
        ''' Replies that still carry IDFactura would then no longer bind to it.
        ''' </summary>
        Public Property IDFactura() As IDFacturaRecibidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property DatosFacturaRecibida() As FacturaRespuestaRecibidaType
            Get
                Return Me.datosFacturaRecibidaField
            End Get
            Set(ByVal value As FacturaRespuestaRecibidaType)
                Me.datosFacturaRecibidaField = value
            End Set
        End Property

        ''' <summary>
        ''' Uses the same DatosPresentacion2Type as the goods record, so one routine that reads
        ''' presentation details can serve both records.
        ''' </summary>
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacion2Type)
                Me.datosPresentacionField = value
            End Set
        End Property

        ''' <summary>
        ''' The status here is typed EstadoFacturaType, while the goods record uses
        ''' EstadoFactura2Type. Code that handles both records deals with two status types.
        ''' </summary>
        Public Property EstadoFactura() As EstadoFacturaType
            Get
                Return Me.estadoFacturaField
            End Get
            Set(ByVal value As EstadoFacturaType)
                Me.estadoFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' Declared last, so when present it is written after the status element.
        ''' </summary>
        Public Property DatosDescuadreContraparte() As DatosDescuadreContraparteType
            Get
                Return Me.datosDescuadreContraparteField
            End Get
            Set(ByVal value As DatosDescuadreContraparteType)
                Me.datosDescuadreContraparteField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Record of an investment-goods query reply. It uses the community invoice id and
    ''' EstadoFactura2Type, the same pair as the intra-community record.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     XmlType([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaBienesType

        ''' <summary>
        ''' Typed IDFacturaComunitariaType, not the received-invoice id type. Code that reads ids
        ''' from both record classes must handle each type separately.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Holds the investment-goods data. It sits where the received record keeps its invoice
        ''' payload, between the id and the presentation data.
        ''' </summary>
        Private datosBienInversionField As BienDeInversionType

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
        ''' The setter stores the value as given and validates nothing. Any check against the
        ''' allowed statuses has to happen in the calling code.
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
