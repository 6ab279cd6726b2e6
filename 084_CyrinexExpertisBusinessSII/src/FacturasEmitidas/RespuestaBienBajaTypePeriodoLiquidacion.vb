' Holds the Ejercicio and Periodo pair for a RespuestaBienBajaType line. AnonymousType marks it as
' an inline type in the schema, so it exists only as that line's PeriodoLiquidacion element.
Option Compare Text

Namespace FacturasEmitidas
    '
    'Clase RespuestaBienBajaTypePeriodoLiquidacion generada automáticamente por xsd, a partir de elemento complexType
    '
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaBienBajaTypePeriodoLiquidacion

        ''' <summary>
        ''' Ejercicio is kept as text, so no numeric or range check is applied here.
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

        ''' <summary>
        ''' Serialized after Ejercicio, following declaration order.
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
