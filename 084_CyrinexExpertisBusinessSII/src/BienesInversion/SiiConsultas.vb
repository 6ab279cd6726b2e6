' Defines the classes that XmlSerializer maps to the SII schemas: a collections query that adds
' one collections filter to the inherited ConsultaInformacion content, a base record type whose
' only member is a settlement period, and that period with its year and period code. Each property
' is a plain get/set over a private field with no checks, so what the caller assigns is exactly
' what the serializer writes. Because none of the members carries an XmlElement attribute, each
' element takes its property's name and the namespace of the XmlType that declares it.
Imports System.Xml.Serialization

Namespace BienesInversion

    ''' <summary>
    ''' Collections query request. The namespace literal is split at a different point than
    ''' elsewhere but joins to the same ConsultaLR.xsd URI.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
            System.Diagnostics.DebuggerStepThroughAttribute(), _
            System.ComponentModel.DesignerCategoryAttribute("code"), _
            System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
        "i/fact/ws/ConsultaLR.xsd")> _
    Public Class ConsultaCobrosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Left as Nothing, the FiltroConsultaCobros element is dropped from the request rather
        ''' than written empty.
        ''' </summary>
        Private filtroConsultaCobrosField As LRFiltroCobrosType

        ''' <summary>
        ''' Written after every inherited ConsultaInformacion member and qualified with the
        ''' ConsultaLR.xsd namespace, even where the inherited elements use another namespace.
        ''' </summary>
        Public Property FiltroConsultaCobros() As LRFiltroCobrosType
            Get
                Return Me.filtroConsultaCobrosField
            End Get
            Set(ByVal value As LRFiltroCobrosType)
                Me.filtroConsultaCobrosField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Base for records and filters. Any subclass used through a member typed as RegistroSii must
    ''' be listed in this XmlInclude set, or serialization fails for that instance.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
            System.Diagnostics.DebuggerStepThroughAttribute(), _
            System.ComponentModel.DesignerCategoryAttribute("code"), _
            System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fa" & _
        "ct/ws/SuministroInformacion.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroDetOperIntracomunitariasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaCobrosMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRfacturasEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaExpedidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFacturasRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroAgenciasViajesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRAgenciasViajesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaAgenciasViajesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRCobrosMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRegistroLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionIntracomunitariaType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaOperacionIntracomunitariaType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroBienInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroOperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroCobrosMetalicoType))> _
    Public Class RegistroSii

        ''' <summary>
        ''' Because base members are written before derived ones, PeriodoLiquidacion is the first
        ''' element of every subclass.
        ''' </summary>
        Private periodoLiquidacionField As RegistroSiiPeriodoLiquidacion

        ''' <summary>
        ''' Serialized as a PeriodoLiquidacion element in the SuministroInformacion.xsd namespace; a
        ''' Nothing value omits the whole period block from every subclass's output.
        ''' </summary>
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
    ''' AnonymousType:=True means the schema defines this content inline under PeriodoLiquidacion,
    ''' so it is only ever written as that element's children and never as a named schema type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
            System.Diagnostics.DebuggerStepThroughAttribute(), _
            System.ComponentModel.DesignerCategoryAttribute("code"), _
            System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/" & _
        "es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class RegistroSiiPeriodoLiquidacion

        ''' <summary>
        ''' Kept as a string, so the serializer writes it verbatim with no numeric or range check.
        ''' </summary>
        Private ejercicioField As String

        ''' <summary>
        ''' Periodo follows Ejercicio in the output because the serializer writes members in their
        ''' declaration order.
        ''' </summary>
        Private periodoField As TipoPeriodoType

        ''' <summary>
        ''' Assigning "2017" gives &lt;Ejercicio&gt;2017&lt;/Ejercicio&gt;, and assigning Nothing
        ''' leaves the element out.
        ''' </summary>
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                Me.ejercicioField = value
            End Set
        End Property

        ''' <summary>
        ''' Whatever TipoPeriodoType value is assigned here is written as the Periodo element,
        ''' because the setter stores it unchanged.
        ''' </summary>
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
    End Class

End Namespace
