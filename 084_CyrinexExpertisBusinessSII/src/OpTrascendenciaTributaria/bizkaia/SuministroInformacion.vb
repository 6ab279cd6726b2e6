' Defines RegistroSii, the base class that the listed record, baja and filter types derive from,
' together with its PeriodoLiquidacion, which holds an Ejercicio string and a Periodo value. The
' XmlInclude list tells XmlSerializer which subclasses may appear where RegistroSii is the
' declared type. Each listed subclass is written with an xsi:type and read back as that class.
Imports System.Xml.Serialization
Namespace OpTrascendenciaTributaria.bizkaia

    ''' <summary>
    ''' A subclass missing from this XmlInclude list makes serialization fail with an
    ''' unexpected-type error once it is stored in a RegistroSii-typed member. New record classes
    ''' must therefore be added here as well as derived from RegistroSii.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"), _
     XmlInclude(GetType(LRfacturasEmitidasType)), _
     XmlInclude(GetType(LRBajaExpedidasType)), _
     XmlInclude(GetType(LRFacturasRecibidasType)), _
     XmlInclude(GetType(LRBajaRecibidasType)), _
     XmlInclude(GetType(LRBienesInversionType)), _
     XmlInclude(GetType(LRAgenciasViajesType)), _
     XmlInclude(GetType(LRBajaAgenciasViajesType)), _
     XmlInclude(GetType(LRBajaBienesInversionType)), _
     XmlInclude(GetType(LRCobrosMetalicoType)), _
     XmlInclude(GetType(LRBajaCobrosMetalicoType)), _
     XmlInclude(GetType(LROperacionesSegurosType)), _
     XmlInclude(GetType(LRBajaRegistroLROperacionesSegurosType)), _
     XmlInclude(GetType(LROperacionIntracomunitariaType)), _
     XmlInclude(GetType(LRBajaOperacionIntracomunitariaType)), _
     XmlInclude(GetType(LRFiltroEmitidasType)), _
     XmlInclude(GetType(LRFiltroRecibidasType)), _
     XmlInclude(GetType(LRFiltroBienInversionType)), _
     XmlInclude(GetType(LRFiltroDetOperIntracomunitariasType)), _
     XmlInclude(GetType(LRFiltroOperacionesSegurosType)), _
     XmlInclude(GetType(LRFiltroAgenciasViajesType)), _
     XmlInclude(GetType(LRFiltroCobrosMetalicoType)) _
    > _
    Public Class RegistroSii

        ''' <summary>
        ''' Every derived record inherits this single field, so leaving it Nothing drops
        ''' PeriodoLiquidacion from any of them.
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

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class RegistroSiiPeriodoLiquidacion

        ''' <summary>
        ''' Ejercicio is stored as a string and written verbatim, with no numeric or range check
        ''' here.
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

End Namespace
