' Carries every parameter for building a custom balance report: which balance, the database alias,
' the balance and report types, and which optional columns to show. It also holds the currency,
' date and period selection, and the ranges over works, management centres, cost centres and five
' analytic levels. The template table travels with it too. It is Serializable, so it can be passed
' whole to PlantillaBalanceInforme.PrepararBalancePersonalizado, which hands it to
' ScriptEvaluador.
Imports Cyrinex.Expertis.Business.BusinessEnum

<Serializable()> _
Public Class BalancePersonalizadoInfoRequest

    Public IDBalance As String
    Public DataBaseAliasReport As String

    Public TipoBalance As enumbpTipoBalance
    Public TipoInforme As enumbpTipoInforme
    ''' <summary>
    ''' Several column and option flags are declared in one statement, and all of them default to
    ''' False.
    ''' </summary>
    Public ColumnaAñoAnterior, EjercicioTributario, ColumnaAcumulado, ColumnaPorcentaje, ColumnaPresupuesto, ColumnaNotas, MostrarVariaciones As Boolean
    Public NColumnas As Integer

    Public ImportesEspeciales As DataTable

    Public EjercicioActual As String
    ''' <summary>
    ''' The property has no field of its own, so EjercicioNIIF and EjercicioTributario read and
    ''' write the same value.
    ''' </summary>
    Public Property EjercicioNIIF() As Boolean
        Get
            Return EjercicioTributario
        End Get
        Set(ByVal value As Boolean)
            EjercicioTributario = value
        End Set
    End Property
    Public TipoMoneda As enumbpTipoMoneda
    Public TipoFecha As enumbpTipoFecha
    Public TipoPeriodo As enumbpTipoPeriodo

    Public MesDesde As Integer
    Public MesHasta As Integer
    Public FechaDesde As Date
    Public FechaHasta As Date
    Public ObraDesde As Integer
    Public ObraHasta As Integer
    Public CGestionDesde As String
    Public CGestionHasta As String
    Public CCosteDesde As String
    Public CCosteHasta As String
    Public CGestionDesdeDesc As String
    Public CGestionHastaDesc As String
    Public CCosteDesdeDesc As String
    Public CCosteHastaDesc As String
    Public NivelAnalitica1Desde As String
    Public NivelAnalitica1Hasta As String
    Public NivelAnalitica2Desde As String
    Public NivelAnalitica2Hasta As String
    Public NivelAnalitica3Desde As String
    Public NivelAnalitica3Hasta As String
    Public NivelAnalitica4Desde As String
    Public NivelAnalitica4Hasta As String
    Public NivelAnalitica5Desde As String
    Public NivelAnalitica5Hasta As String

    Public OmitirNoOficial As Boolean
    Public MostrarDetalle As Boolean
    Public PorCambioPatrimonio As Boolean

    Public PlantillaBalance As DataTable


End Class
