' Defines RegistroSii, a base record that carries only PeriodoLiquidacion, together with LRFiltro
' classes that inherit it, all mapped for XmlSerializer. Through XmlInclude, RegistroSii lists the
' derived classes that may appear wherever a RegistroSii is declared. Each LRFiltro class adds its
' own criteria and a ClavePaginacion member, and its optional criteria are switched on by
' XmlIgnore'd Specified flags. The base is in the SuministroInformacion.xsd namespace and the
' LRFiltro classes are in ConsultaLR.xsd, so one serialized filter uses both namespaces.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace CobrosEmitidos.bizkaia

    ''' <summary>
    ''' These entries let the serializer accept any listed class where RegistroSii is the declared
    ''' type. It writes xsi:type on output and uses it on input to pick the class; a class missing
    ''' from this list cannot be serialized through a RegistroSii reference.
    ''' </summary>
    <XmlType([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),
     XmlInclude(GetType(LRAgenciasViajesType)),
     XmlInclude(GetType(LRBajaAgenciasViajesType)),
     XmlInclude(GetType(LRfacturasEmitidasType)),
     XmlInclude(GetType(LRBajaExpedidasType)),
     XmlInclude(GetType(LRFacturasRecibidasType)),
     XmlInclude(GetType(LRBajaRecibidasType)),
     XmlInclude(GetType(LRBienesInversionType)),
     XmlInclude(GetType(LRBajaBienesInversionType)),
     XmlInclude(GetType(LRBajaOperacionIntracomunitariaType)),
     XmlInclude(GetType(LRCobrosMetalicoType)),
     XmlInclude(GetType(LRBajaCobrosMetalicoType)),
     XmlInclude(GetType(LROperacionesSegurosType)),
     XmlInclude(GetType(LRBajaRegistroLROperacionesSegurosType)),
     XmlInclude(GetType(LROperacionIntracomunitariaType)),
     XmlInclude(GetType(LRFiltroBienInversionType)),
     XmlInclude(GetType(LRFiltroEmitidasType)),
     XmlInclude(GetType(LRFiltroRecibidasType)),
     XmlInclude(GetType(LRFiltroOperacionesSegurosType)),
     XmlInclude(GetType(LRFiltroAgenciasViajesType)),
     XmlInclude(GetType(LRFiltroDetOperIntracomunitariasType)),
     XmlInclude(GetType(LRFiltroCobrosMetalicoType)),
     DebuggerStepThrough(),
     DesignerCategory("code"),
     GeneratedCode("System.Xml", "2.0.50727.8018"),
     Serializable()>
    Public Class RegistroSii

        ''' <summary>
        ''' Inherited by each LRFiltro class below. Because it is declared on the base, it is
        ''' written before their own members and qualified with the base's namespace.
        ''' </summary>
        Private periodoLiquidacionField As RegistroSiiPeriodoLiquidacion

        Public Property PeriodoLiquidacion() As RegistroSiiPeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RegistroSiiPeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Anonymous type for the inline content of the PeriodoLiquidacion element, in the same
    ''' namespace as RegistroSii.
    ''' </summary>
    <XmlType(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),
     DebuggerStepThrough(),
     DesignerCategory("code"),
     GeneratedCode("System.Xml", "2.0.50727.8018"),
     Serializable()>
    Public Class RegistroSiiPeriodoLiquidacion

        ''' <summary>
        ''' Ejercicio is plain text written verbatim. Periodo has no Specified flag, so no flag
        ''' controls it.
        ''' </summary>
        Private ejercicioField As String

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

    ''' <summary>
    ''' Members declared here are qualified with ConsultaLR.xsd, while the inherited
    ''' PeriodoLiquidacion keeps SuministroInformacion.xsd. A reader matching elements by a single
    ''' namespace would miss one part.
    ''' </summary>
    <XmlType([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"),
     DebuggerStepThrough(),
     DesignerCategory("code"),
     GeneratedCode("System.Xml", "2.0.50727.8018"),
     Serializable()>
    Public Class LRFiltroAgenciasViajesType
        Inherits RegistroSii

        ''' <summary>
        ''' Uses ContraparteConsultaType, while the paging key below uses PersonaFisicaJuridicaType,
        ''' so the two cannot be assigned to each other. Nothing omits the element.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private registroModificadoField As FacturaModificadaType

        ''' <summary>
        ''' Backs RegistroModificadoSpecified; the value in registroModificadoField has effect only
        ''' while this is True.
        ''' </summary>
        Private registroModificadoFieldSpecified As Boolean

        Private clavePaginacionField As LRFiltroAgenciasViajesTypeClavePaginacion

        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As ContraparteConsultaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property RegistroModificado() As FacturaModificadaType
            Get
                Return Me.registroModificadoField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.registroModificadoField = value
            End Set
        End Property

        ''' <summary>
        ''' RegistroModificado is written only while this flag is True, and a read sets it True
        ''' exactly when the element appears.
        ''' </summary>
        <XmlIgnore()>
        Public Property RegistroModificadoSpecified() As Boolean
            Get
                Return Me.registroModificadoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.registroModificadoFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Written last among this class's members. Nothing omits it, and a value is written as a
        ''' ClavePaginacion element holding the nested Contraparte.
        ''' </summary>
        Public Property ClavePaginacion() As LRFiltroAgenciasViajesTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As LRFiltroAgenciasViajesTypeClavePaginacion)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Anonymous type for the inline content of ClavePaginacion, in the ConsultaLR.xsd namespace,
    ''' holding only a counterparty.
    ''' </summary>
    <XmlType(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"),
     DebuggerStepThrough(),
     DesignerCategory("code"),
     GeneratedCode("System.Xml", "2.0.50727.8018"),
     Serializable()>
    Public Class LRFiltroAgenciasViajesTypeClavePaginacion

        Private contraparteField As PersonaFisicaJuridicaType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Same member shape and order as LRFiltroAgenciasViajesType, except that the modified-record
    ''' member is called CobroModificado. The output element name therefore differs even though the
    ''' type, FacturaModificadaType, is the same.
    ''' </summary>
    <XmlType([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"),
     DebuggerStepThrough(),
     DesignerCategory("code"),
     GeneratedCode("System.Xml", "2.0.50727.8018"),
     Serializable()>
    Public Class LRFiltroCobrosMetalicoType
        Inherits RegistroSii

        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private cobroModificadoField As FacturaModificadaType

        Private cobroModificadoFieldSpecified As Boolean

        Private clavePaginacionField As LRFiltroCobrosMetalicoTypeClavePaginacion

        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As ContraparteConsultaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property CobroModificado() As FacturaModificadaType
            Get
                Return Me.cobroModificadoField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.cobroModificadoField = value
            End Set
        End Property

        ''' <summary>
        ''' Controls whether CobroModificado is written at all; after a read it shows whether that
        ''' element was present.
        ''' </summary>
        <XmlIgnore()>
        Public Property CobroModificadoSpecified() As Boolean
            Get
                Return Me.cobroModificadoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cobroModificadoFieldSpecified = value
            End Set
        End Property

        Public Property ClavePaginacion() As LRFiltroCobrosMetalicoTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As LRFiltroCobrosMetalicoTypeClavePaginacion)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Separate from LRFiltroAgenciasViajesTypeClavePaginacion even though both hold only a
    ''' PersonaFisicaJuridicaType Contraparte. They are distinct types, so one instance cannot be
    ''' assigned where the other is expected.
    ''' </summary>
    <XmlType(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"),
     DebuggerStepThrough(),
     DesignerCategory("code"),
     GeneratedCode("System.Xml", "2.0.50727.8018"),
     Serializable()>
    Public Class LRFiltroCobrosMetalicoTypeClavePaginacion

        Private contraparteField As PersonaFisicaJuridicaType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Adds an optional ClaveOperacion between Contraparte and FechaPresentacion, and calls its
    ''' modified-record member OperacionModificada. Declaration order fixes that element sequence.
    ''' </summary>
    <XmlType([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"),
     DebuggerStepThrough(),
     DesignerCategory("code"),
     GeneratedCode("System.Xml", "2.0.50727.8018"),
     Serializable()>
    Public Class LRFiltroOperacionesSegurosType
        Inherits RegistroSii

        Private contraparteField As ContraparteConsultaType

        Private claveOperacionField As ClaveOperacionType

        Private claveOperacionFieldSpecified As Boolean

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private operacionModificadaField As FacturaModificadaType

        Private operacionModificadaFieldSpecified As Boolean

        Private clavePaginacionField As LRFiltroOperacionesSegurosTypeClavePaginacion

        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As ContraparteConsultaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(ByVal value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property

        ''' <summary>
        ''' The filter's ClaveOperacion is written only while this is True; the value alone is
        ''' ignored on write.
        ''' </summary>
        <XmlIgnore()>
        Public Property ClaveOperacionSpecified() As Boolean
            Get
                Return Me.claveOperacionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.claveOperacionFieldSpecified = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property OperacionModificada() As FacturaModificadaType
            Get
                Return Me.operacionModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.operacionModificadaField = value
            End Set
        End Property

        ''' <summary>
        ''' Gates OperacionModificada in the same way as the flag above; each optional criterion has
        ''' its own switch.
        ''' </summary>
        <XmlIgnore()>
        Public Property OperacionModificadaSpecified() As Boolean
            Get
                Return Me.operacionModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.operacionModificadaFieldSpecified = value
            End Set
        End Property

        Public Property ClavePaginacion() As LRFiltroOperacionesSegurosTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As LRFiltroOperacionesSegurosTypeClavePaginacion)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The paging key here has two parts, counterparty then operation key, written in that order
    ''' inside ClavePaginacion.
    ''' </summary>
    <XmlType(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"),
     DebuggerStepThrough(),
     DesignerCategory("code"),
     GeneratedCode("System.Xml", "2.0.50727.8018"),
     Serializable()>
    Public Class LRFiltroOperacionesSegurosTypeClavePaginacion

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Unlike the filter's ClaveOperacion, this one has no Specified flag, so it is written
        ''' whenever the paging key is written.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(ByVal value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Has IDFactura where the classes above have Contraparte. Its paging key is the named type
    ''' IDFacturaComunitariaType rather than a nested anonymous class.
    ''' </summary>
    <XmlType([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"),
     DebuggerStepThrough(),
     DesignerCategory("code"),
     GeneratedCode("System.Xml", "2.0.50727.8018"),
     Serializable()>
    Public Class LRFiltroDetOperIntracomunitariasType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        Private facturaModificadaFieldSpecified As Boolean

        Private clavePaginacionField As IDFacturaComunitariaType

        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta1Type)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.facturaModificadaField = value
            End Set
        End Property

        ''' <summary>
        ''' FacturaModificada is sent only while this is True; after a read it reflects whether the
        ''' element was present.
        ''' </summary>
        <XmlIgnore()>
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        Public Property ClavePaginacion() As IDFacturaComunitariaType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Same sequence as LRFiltroDetOperIntracomunitariasType, with IdentificacionBien placed
    ''' between FacturaModificada and ClavePaginacion. The paging key is the named type
    ''' ClavePaginacionBienType.
    ''' </summary>
    <XmlType([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"),
     DebuggerStepThrough(),
     DesignerCategory("code"),
     GeneratedCode("System.Xml", "2.0.50727.8018"),
     Serializable()>
    Public Class LRFiltroBienInversionType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        Private facturaModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' Plain text, written verbatim and omitted when Nothing; it has no Specified flag.
        ''' </summary>
        Private identificacionBienField As String

        Private clavePaginacionField As ClavePaginacionBienType

        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta1Type)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.facturaModificadaField = value
            End Set
        End Property

        ''' <summary>
        ''' Switches FacturaModificada on and off in the output, independently of IdentificacionBien
        ''' and the paging key.
        ''' </summary>
        <XmlIgnore()>
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set(ByVal value As String)
                Me.identificacionBienField = value
            End Set
        End Property

        Public Property ClavePaginacion() As ClavePaginacionBienType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As ClavePaginacionBienType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
End Namespace
