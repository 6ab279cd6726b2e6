' Holds the objects that XmlSerializer fills from query replies. One family derives from
' RespuestaConsultaLRFacturasType, which carries the settlement period, pagination indicator and
' query result; each subclass adds a flat array of records for one register. A separate
' RespuestaConsultaCobrosType, built on RespuestaConsultaFacturaCobrosType, carries collection
' records plus an optional pagination key. The XmlInclude list on the base class lets a reply
' declared as that base be read as whichever listed subclass the XML names through xsi:type.
' Nothing here computes anything: every member is a plain stored value.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml
Imports System.Xml.Serialization

Namespace CobrosEmitidos.gipuzkoa
    <Serializable(), _
  DebuggerStepThrough(), _
  DesignerCategory("code"), _
  System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
  XmlType(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaCobrosType
        Inherits SII.CobrosEmitidos.gipuzkoa.RespuestaConsultaFacturaCobrosType

        ''' <summary>
        ''' Holds the records of the reply. It is Nothing when the XML has no
        ''' RegistroRespuestaConsultaCobros element, so callers must check it before looping.
        ''' </summary>
        Private registroRespuestaConsultaCobrosField() As RegistroRespuestaConsultaCobrosType
        ''' <summary>
        ''' Holds the pagination key as a Double. When the element is absent the value stays 0, so
        ''' it only means something when the paired Specified flag is True.
        ''' </summary>
        Private clavePaginacionField As Double
        ''' <summary>
        ''' Presence flag for the key, following XmlSerializer's convention of pairing a member with
        ''' a member of the same name plus "Specified".
        ''' </summary>
        Private clavePaginacionFieldSpecified As Boolean

        ''' <summary>
        ''' Because XmlElement is placed on an array, the records repeat directly under the parent
        ''' with this name and no wrapping element. For example, three
        ''' RegistroRespuestaConsultaCobros siblings deserialize into an array of length 3.
        ''' </summary>
        <XmlElement("RegistroRespuestaConsultaCobros")> _
        Public Property RegistroRespuestaConsultaCobros() As RegistroRespuestaConsultaCobrosType()
            Get
                Return Me.registroRespuestaConsultaCobrosField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaCobrosType())
                Me.registroRespuestaConsultaCobrosField = value
            End Set
        End Property

        ''' <summary>
        ''' The getter does no presence check. On a reply without the element it returns 0, which
        ''' cannot be told apart from a real key of 0 without reading ClavePaginacionSpecified.
        ''' </summary>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As Double)
                Me.clavePaginacionField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer sets it to True when it
        ''' reads a ClavePaginacion element, and when writing it emits ClavePaginacion only if the
        ''' flag is True. Code that sets ClavePaginacion must therefore set this flag as well.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.clavePaginacionFieldSpecified = value
            End Set
        End Property
    End Class

    <Serializable(), _
    DebuggerStepThrough(), _
    DesignerCategory("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    XmlType(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"), _
    XmlInclude(GetType(RespuestaConsultaLRFacturasEmitidasType)), _
    XmlInclude(GetType(RespuestaConsultaLRFacturasRecibidasType)), _
    XmlInclude(GetType(RespuestaConsultaLRBienesInversionType)), _
    XmlInclude(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)), _
    XmlInclude(GetType(RespuestaConsultaLRCobrosMetalicoType)), _
    XmlInclude(GetType(RespuestaConsultaLRAgenciasViajesType)), _
    XmlInclude(GetType(RespuestaConsultaLROperacionesSegurosType))> _
    Partial Public Class RespuestaConsultaLRFacturasType
        Inherits SII.CobrosEmitidos.gipuzkoa.ConsultaInformacion

        ''' <summary>
        ''' Holds the settlement period shared by every register-specific reply. On writing, these
        ''' base members come before the subclass record array. Because the class inherits
        ''' ConsultaInformacion, the inherited members are also mapped and are filled when the reply
        ''' carries them.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
        ''' <summary>
        ''' Holds the pagination indicator for the whole reply. It travels next to, not inside, the
        ''' per-register record arrays of the subclasses.
        ''' </summary>
        Private indicadorPaginacionField As IndicadorPaginacionType
        ''' <summary>
        ''' Holds the outcome of the query as a whole, as opposed to the per-record data in the
        ''' subclass arrays.
        ''' </summary>
        Private resultadoConsultaField As ResultadoConsultaType

        ''' <summary>
        ''' A pass-through accessor. Its element name PeriodoLiquidacion is taken from the property
        ''' name.
        ''' </summary>
        Public Property PeriodoLiquidacion() As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaConsultaLRFacturasTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property

        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set(ByVal value As IndicadorPaginacionType)
                Me.indicadorPaginacionField = value
            End Set
        End Property

        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(ByVal value As ResultadoConsultaType)
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class

    <Serializable(), _
    DebuggerStepThrough(), _
    DesignerCategory("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    XmlType(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRFacturasTypePeriodoLiquidacion

        ''' <summary>
        ''' AnonymousType:=True maps this class to an unnamed schema type nested inside the
        ''' PeriodoLiquidacion element, so it never appears under its own name in xsi:type. The
        ''' fiscal year is kept as a String, so no numeric parsing or range check happens here.
        ''' </summary>
        Private ejercicioField As String

        ''' <summary>
        ''' Holds the period within the year as a TipoPeriodoType, stored exactly as deserialized.
        ''' </summary>
        Private periodoField As TipoPeriodoType

        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                Me.ejercicioField = value
            End Set
        End Property

        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
    End Class

    <Serializable(), _
    DebuggerStepThrough(), _
    DesignerCategory("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    XmlType(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLROperacionesSegurosType
        Inherits SII.CobrosEmitidos.gipuzkoa.RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Each subclass adds only this record array on top of the shared base data. The field is
        ''' Nothing when the reply has no matching elements.
        ''' </summary>
        Private registroRespuestaConsultaLROperacionesSegurosField() As RegistroRespuestaConsultaOperacionesSegurosType

        ''' <summary>
        ''' The element name includes "LR" while the record type name does not. Renaming the
        ''' property therefore must keep this XmlElement name for replies to keep deserializing.
        ''' </summary>
        <XmlElement("RegistroRespuestaConsultaLROperacionesSeguros")> _
        Public Property RegistroRespuestaConsultaLROperacionesSeguros() As RegistroRespuestaConsultaOperacionesSegurosType()
            Get
                Return Me.registroRespuestaConsultaLROperacionesSegurosField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaOperacionesSegurosType())
                Me.registroRespuestaConsultaLROperacionesSegurosField = value
            End Set
        End Property
    End Class

    <Serializable(), _
    DebuggerStepThrough(), _
    DesignerCategory("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    XmlType(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRAgenciasViajesType
        Inherits SII.CobrosEmitidos.gipuzkoa.RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Holds the travel-agency records. This is the same flat-array pattern, and the field is
        ''' Nothing when no such element is present.
        ''' </summary>
        Private registroRespuestaConsultaLRAgenciasViajesField() As RegistroRespuestaConsultaAgenciasViajesType

        ''' <summary>
        ''' The repeated element name is fixed here and is independent of the property name.
        ''' </summary>
        <XmlElement("RegistroRespuestaConsultaLRAgenciasViajes")> _
        Public Property RegistroRespuestaConsultaLRAgenciasViajes() As RegistroRespuestaConsultaAgenciasViajesType()
            Get
                Return Me.registroRespuestaConsultaLRAgenciasViajesField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaAgenciasViajesType())
                Me.registroRespuestaConsultaLRAgenciasViajesField = value
            End Set
        End Property
    End Class

    <Serializable(), _
    DebuggerStepThrough(), _
    DesignerCategory("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    XmlType(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRCobrosMetalicoType
        Inherits SII.CobrosEmitidos.gipuzkoa.RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Holds the cash-collection records, filled from repeated
        ''' RegistroRespuestaConsultaLRCobrosMetalico elements.
        ''' </summary>
        Private registroRespuestaConsultaLRCobrosMetalicoField() As RegistroRespuestaConsultaCobrosMetalicoType

        <XmlElement("RegistroRespuestaConsultaLRCobrosMetalico")> _
        Public Property RegistroRespuestaConsultaLRCobrosMetalico() As RegistroRespuestaConsultaCobrosMetalicoType()
            Get
                Return Me.registroRespuestaConsultaLRCobrosMetalicoField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaCobrosMetalicoType())
                Me.registroRespuestaConsultaLRCobrosMetalicoField = value
            End Set
        End Property
    End Class

    <Serializable(), _
    DebuggerStepThrough(), _
    DesignerCategory("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    XmlType(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRDetOperIntracomunitariasType
        Inherits SII.CobrosEmitidos.gipuzkoa.RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Holds the records of detailed intra-community operations, following the same array
        ''' pattern.
        ''' </summary>
        Private registroRespuestaConsultaLRDetOperIntracomunitariasField() As RegistroRespuestaConsultaDetOperIntracomunitariasType

        <XmlElement("RegistroRespuestaConsultaLRDetOperIntracomunitarias")> _
        Public Property RegistroRespuestaConsultaLRDetOperIntracomunitarias() As RegistroRespuestaConsultaDetOperIntracomunitariasType()
            Get
                Return Me.registroRespuestaConsultaLRDetOperIntracomunitariasField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaDetOperIntracomunitariasType())
                Me.registroRespuestaConsultaLRDetOperIntracomunitariasField = value
            End Set
        End Property
    End Class

    <Serializable(), _
    DebuggerStepThrough(), _
    DesignerCategory("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    XmlType(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRBienesInversionType
        Inherits SII.CobrosEmitidos.gipuzkoa.RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' The record type is named RegistroRespuestaConsultaBienesType, while the element and
        ''' property use BienesInversion.
        ''' </summary>
        Private registroRespuestaConsultaLRBienesInversionField() As RegistroRespuestaConsultaBienesType

        ''' <summary>
        ''' Each RegistroRespuestaConsultaLRBienesInversion element becomes one array entry, in
        ''' document order.
        ''' </summary>
        <XmlElement("RegistroRespuestaConsultaLRBienesInversion")> _
        Public Property RegistroRespuestaConsultaLRBienesInversion() As RegistroRespuestaConsultaBienesType()
            Get
                Return Me.registroRespuestaConsultaLRBienesInversionField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaBienesType())
                Me.registroRespuestaConsultaLRBienesInversionField = value
            End Set
        End Property
    End Class

    <Serializable(), _
    DebuggerStepThrough(), _
    DesignerCategory("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    XmlType(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRFacturasRecibidasType
        Inherits SII.CobrosEmitidos.gipuzkoa.RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Holds the received-invoice records. The field is Nothing rather than an empty array when
        ''' none arrive.
        ''' </summary>
        Private registroRespuestaConsultaLRFacturasRecibidasField() As RegistroRespuestaConsultaRecibidasType

        <XmlElement("RegistroRespuestaConsultaLRFacturasRecibidas")> _
        Public Property RegistroRespuestaConsultaLRFacturasRecibidas() As RegistroRespuestaConsultaRecibidasType()
            Get
                Return Me.registroRespuestaConsultaLRFacturasRecibidasField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaRecibidasType())
                Me.registroRespuestaConsultaLRFacturasRecibidasField = value
            End Set
        End Property
    End Class

    <Serializable(), _
    DebuggerStepThrough(), _
    DesignerCategory("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    XmlType(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRFacturasEmitidasType
        Inherits SII.CobrosEmitidos.gipuzkoa.RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Holds the issued-invoice records, the last of the register-specific arrays listed in the
        ''' base class's XmlInclude attributes.
        ''' </summary>
        Private registroRespuestaConsultaLRFacturasEmitidasField() As RegistroRespuestaConsultaEmitidasType

        <XmlElement("RegistroRespuestaConsultaLRFacturasEmitidas")> _
        Public Property RegistroRespuestaConsultaLRFacturasEmitidas() As RegistroRespuestaConsultaEmitidasType()
            Get
                Return Me.registroRespuestaConsultaLRFacturasEmitidasField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaEmitidasType())
                Me.registroRespuestaConsultaLRFacturasEmitidasField = value
            End Set
        End Property
    End Class
End Namespace
