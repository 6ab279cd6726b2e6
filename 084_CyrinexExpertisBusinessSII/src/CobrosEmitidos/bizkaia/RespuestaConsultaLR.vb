' Maps the XML of the RespuestaConsultaLR schema namespace onto classes that XmlSerializer reads
' and writes. A shared base class holds the settlement period, the pagination indicator and the
' query result. Seven subclasses each add one array of records of a different kind. The XmlInclude
' list on the base lets the serializer resolve an xsi:type attribute to the right subclass when a
' member is declared as the base type. A separate collections response adds its own record array
' and an optional pagination key guarded by a Specified flag. Every property reads or writes its
' backing field with no checks, so the schema and the serializer set all the rules.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CobrosEmitidos.bizkaia
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType))> _
    Partial Public Class RespuestaConsultaLRFacturasType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Holds the period the queried records belong to; the serializer leaves it Nothing when
        ''' the element is absent from the incoming XML.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
        ''' <summary>
        ''' Paging state reported by the response, shared by all seven record subclasses so callers
        ''' can check it without knowing which subclass they received.
        ''' </summary>
        Private indicadorPaginacionField As IndicadorPaginacionType
        ''' <summary>
        ''' Outcome of the query as a whole, kept on the base so it is readable before casting to a
        ''' subclass to reach the records.
        ''' </summary>
        Private resultadoConsultaField As ResultadoConsultaType

        ''' <summary>
        ''' Shared by every subclass through inheritance, so a change here alters the XML of all
        ''' seven response kinds.
        ''' </summary>
        Public Property PeriodoLiquidacion() As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
            Get
                ' Returns the stored object itself, so changes made through the result alter this
                ' response.
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaConsultaLRFacturasTypePeriodoLiquidacion)
                ' Accepts Nothing; XmlSerializer then writes no PeriodoLiquidacion element.
                Me.periodoLiquidacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Declared on the base so paging can be driven generically over any ledger response.
        ''' </summary>
        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                ' Plain field read with no defaulting or validation.
                Return Me.indicadorPaginacionField
            End Get
            Set(ByVal value As IndicadorPaginacionType)
                ' Stores the value unchanged, with no check against ResultadoConsulta or the
                ' record count.
                Me.indicadorPaginacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Read this before the subclass record array, since the array may be empty or Nothing when
        ''' the query found nothing.
        ''' </summary>
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                ' Plain field read.
                Return Me.resultadoConsultaField
            End Get
            Set(ByVal value As ResultadoConsultaType)
                ' Plain field write with no side effects on the other base members.
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRFacturasTypePeriodoLiquidacion

        ''' <summary>
        ''' Kept as text rather than a number, so whatever the XML carries is stored as is and any
        ''' numeric rule must be checked by the caller.
        ''' </summary>
        Private ejercicioField As String

        ''' <summary>
        ''' Paired with Ejercicio to name one period; the class is marked as an anonymous XML type,
        ''' so it appears only nested inside the base response.
        ''' </summary>
        Private periodoField As TipoPeriodoType

        ''' <summary>
        ''' Stored verbatim; XmlSerializer writes no element when the value is Nothing.
        ''' </summary>
        Public Property Ejercicio() As String
            Get
                ' Returns the exact text read from the XML.
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                ' No trimming or format check on assignment.
                Me.ejercicioField = value
            End Set
        End Property

        ''' <summary>
        ''' Typed as TipoPeriodoType, so the serializer converts between that type and the element
        ''' text.
        ''' </summary>
        Public Property Periodo() As TipoPeriodoType
            Get
                ' Plain field read.
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                ' Plain field write.
                Me.periodoField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRFacturasRecibidasType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Holds the records for received invoices; the array is replaced as a whole, never grown
        ''' in place.
        ''' </summary>
        Private registroRespuestaConsultaLRFacturasRecibidasField() As RegistroRespuestaConsultaRecibidasType

        ''' <summary>
        ''' XmlElement on an array makes each record a sibling element with this name and no
        ''' wrapping parent, so three records yield three repeated elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasRecibidas")> _
        Public Property RegistroRespuestaConsultaLRFacturasRecibidas() As RegistroRespuestaConsultaRecibidasType()
            Get
                ' Returns the array itself, so edits to its items change this response.
                Return Me.registroRespuestaConsultaLRFacturasRecibidasField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaRecibidasType())
                ' Nothing means no record elements are written; an empty array writes none as
                ' well.
                Me.registroRespuestaConsultaLRFacturasRecibidasField = value
            End Set
        End Property
    End Class


    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRFacturasEmitidasType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Holds the records for issued invoices, the counterpart of the received-invoices
        ''' subclass.
        ''' </summary>
        Private registroRespuestaConsultaLRFacturasEmitidasField() As RegistroRespuestaConsultaEmitidasType

        ''' <summary>
        ''' Records repeat as flat elements of this name directly under the response element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasEmitidas")> _
        Public Property RegistroRespuestaConsultaLRFacturasEmitidas() As RegistroRespuestaConsultaEmitidasType()
            Get
                ' No copy is made; callers share the array instance.
                Return Me.registroRespuestaConsultaLRFacturasEmitidasField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaEmitidasType())
                ' Replaces the whole array; no check ties its length to the pagination indicator.
                Me.registroRespuestaConsultaLRFacturasEmitidasField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRBienesInversionType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Holds the investment-goods records.
        ''' </summary>
        Private registroRespuestaConsultaLRBienesInversionField() As RegistroRespuestaConsultaBienesType

        ''' <summary>
        ''' Same flat repetition pattern as the other subclasses, with this element name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRBienesInversion")> _
        Public Property RegistroRespuestaConsultaLRBienesInversion() As RegistroRespuestaConsultaBienesType()
            Get
                ' Plain field read.
                Return Me.registroRespuestaConsultaLRBienesInversionField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaBienesType())
                ' Plain field write.
                Me.registroRespuestaConsultaLRBienesInversionField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRDetOperIntracomunitariasType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Holds the records for DetOperIntracomunitarias.
        ''' </summary>
        Private registroRespuestaConsultaLRDetOperIntracomunitariasField() As RegistroRespuestaConsultaDetOperIntracomunitariasType

        ''' <summary>
        ''' Each array item becomes one element with this name, in array order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRDetOperIntracomunitarias")> _
        Public Property RegistroRespuestaConsultaLRDetOperIntracomunitarias() As RegistroRespuestaConsultaDetOperIntracomunitariasType()
            Get
                ' Plain field read.
                Return Me.registroRespuestaConsultaLRDetOperIntracomunitariasField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaDetOperIntracomunitariasType())
                ' Plain field write.
                Me.registroRespuestaConsultaLRDetOperIntracomunitariasField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRCobrosMetalicoType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Holds the cash-collection records.
        ''' </summary>
        Private registroRespuestaConsultaLRCobrosMetalicoField() As RegistroRespuestaConsultaCobrosMetalicoType

        ''' <summary>
        ''' Each array item becomes one element with this name, in array order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRCobrosMetalico")> _
        Public Property RegistroRespuestaConsultaLRCobrosMetalico() As RegistroRespuestaConsultaCobrosMetalicoType()
            Get
                ' Plain field read.
                Return Me.registroRespuestaConsultaLRCobrosMetalicoField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaCobrosMetalicoType())
                ' Plain field write.
                Me.registroRespuestaConsultaLRCobrosMetalicoField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLROperacionesSegurosType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Holds the insurance-operation records.
        ''' </summary>
        Private registroRespuestaConsultaLROperacionesSegurosField() As RegistroRespuestaConsultaOperacionesSegurosType

        ''' <summary>
        ''' Each array item becomes one element with this name, in array order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLROperacionesSeguros")> _
        Public Property RegistroRespuestaConsultaLROperacionesSeguros() As RegistroRespuestaConsultaOperacionesSegurosType()
            Get
                ' Plain field read.
                Return Me.registroRespuestaConsultaLROperacionesSegurosField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaOperacionesSegurosType())
                ' Plain field write.
                Me.registroRespuestaConsultaLROperacionesSegurosField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRAgenciasViajesType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Holds the travel-agency records.
        ''' </summary>
        Private registroRespuestaConsultaLRAgenciasViajesField() As RegistroRespuestaConsultaAgenciasViajesType

        ''' <summary>
        ''' Each array item becomes one element with this name, in array order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRAgenciasViajes")> _
        Public Property RegistroRespuestaConsultaLRAgenciasViajes() As RegistroRespuestaConsultaAgenciasViajesType()
            Get
                ' Plain field read.
                Return Me.registroRespuestaConsultaLRAgenciasViajesField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaAgenciasViajesType())
                ' Plain field write.
                Me.registroRespuestaConsultaLRAgenciasViajesField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaCobrosType
        Inherits RespuestaConsultaFacturaCobrosType

        ''' <summary>
        ''' This class extends RespuestaConsultaFacturaCobrosType rather than the ledger base, so it
        ''' does not carry the period and pagination members defined above.
        ''' </summary>
        Private registroRespuestaConsultaCobrosField() As RegistroRespuestaConsultaCobrosType
        ''' <summary>
        ''' Value types cannot be Nothing, so an unset key reads 0; the companion flag below is the
        ''' only way to tell a real 0 from an absent key.
        ''' </summary>
        Private clavePaginacionField As Double
        ''' <summary>
        ''' Backs the Specified property that XmlSerializer checks before writing ClavePaginacion.
        ''' </summary>
        Private clavePaginacionFieldSpecified As Boolean

        ''' <summary>
        ''' Collection records repeat as flat elements of this name, in array order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaCobros")> _
        Public Property RegistroRespuestaConsultaCobros() As RegistroRespuestaConsultaCobrosType()
            Get
                ' Returns the array itself.
                Return Me.registroRespuestaConsultaCobrosField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaCobrosType())
                ' Plain field write.
                Me.registroRespuestaConsultaCobrosField = value
            End Set
        End Property

        ''' <summary>
        ''' Setting this alone does not put it in the XML; ClavePaginacionSpecified must also be
        ''' True, or the element is left out.
        ''' </summary>
        Public Property ClavePaginacion() As Double
            Get
                ' Returns 0 when the XML had no key, so check ClavePaginacionSpecified first.
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As Double)
                ' Does not set ClavePaginacionSpecified; callers must set both for the value to be
                ' sent.
                Me.clavePaginacionField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML; by the Specified naming rule the serializer
        ''' sets it True when the element is read and writes ClavePaginacion only while it is True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                ' Plain field read.
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' Setting False hides ClavePaginacion on output without clearing the stored value.
                Me.clavePaginacionFieldSpecified = value
            End Set
        End Property
    End Class
End Namespace
