' Bundles the arguments of accounting journal queries into serializable objects nested in
' DiarioContable, so that one object can carry a whole set of query arguments. Each constructor
' copies its arguments into public or Friend fields. Several constructors skip optional arguments
' that still hold their sentinel value (-1, an empty string or Nothing), which leaves the matching
' field untouched. DataSaldoCarteraFecha reuses DataSaldoCartera's constructor and then adds a
' date. None of these types share state, and none needs any call after construction. Option
' Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text
Option Strict On
Option Explicit On

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.Extensions

Partial Public Class DiarioContable
	Inherits BusinessHelper

	Partial Class DataCuentaDebeHaber

		''' <summary>
		''' Required arguments are always stored. Each optional argument counts as "not given" while
		''' it equals its default (-1 for the two obra bounds, a zero-length string for the rest),
		''' and in that case its field keeps whatever value it already had. For example, passing
		''' IDObraDesde = 5 stores 5, while omitting it leaves Me.IDObraDesde unchanged.
		''' OmitirNoOficial is the only optional argument stored unconditionally.
		''' </summary>
		Public Sub New( _
			ByVal IDEjercicio As String, _
			ByVal FechaApunte As Boolean, _
			ByVal MesDesde As Integer, _
			ByVal MesHasta As Integer, _
			ByVal Mayor1 As Boolean, _
			ByVal Mayor2 As Boolean, _
			ByVal Mayor3 As Boolean, _
			ByVal Mayor4 As Boolean, _
			ByVal Mayor5 As Boolean, _
			ByVal Mayor6 As Boolean, _
			ByVal Auxiliar As Boolean, _
            Optional ByVal IDObraDesde As Integer = -1, _
			Optional ByVal IDObraHasta As Integer = -1, _
			Optional ByVal IDCCosteDesde As String = "", _
			Optional ByVal IDCCosteHasta As String = "", _
			Optional ByVal IDCGestionDesde As String = "", _
			Optional ByVal IDCGestionHasta As String = "", _
			Optional ByVal OmitirNoOficial As Boolean = False, _
			Optional ByVal Filtro As String = "", _
			Optional ByVal Orden As String = "", _
			Optional ByVal IDAnalitica1D As String = "", _
			Optional ByVal IDAnalitica1H As String = "", _
			Optional ByVal IDAnalitica2D As String = "", _
			Optional ByVal IDAnalitica2H As String = "", _
			Optional ByVal IDAnalitica3D As String = "", _
			Optional ByVal IDAnalitica3H As String = "", _
			Optional ByVal IDAnalitica4D As String = "", _
			Optional ByVal IDAnalitica4H As String = "", _
			Optional ByVal IDAnalitica5D As String = "", _
			Optional ByVal IDAnalitica5H As String = "" _
		)
			Me.IDEjercicio = IDEjercicio
			Me.FechaApunte = FechaApunte
			Me.MesDesde = MesDesde
			Me.MesHasta = MesHasta
			Me.Mayor1 = Mayor1
			Me.Mayor2 = Mayor2
			Me.Mayor3 = Mayor3
			Me.Mayor4 = Mayor4
			Me.Mayor5 = Mayor5
			Me.Mayor6 = Mayor6
			Me.Auxiliar = Auxiliar
			' Because -1 is the sentinel, this constructor cannot store -1 in either obra bound.
			If (IDObraDesde <> -1) Then
				Me.IDObraDesde = IDObraDesde
			End If
			If (IDObraHasta <> -1) Then
				Me.IDObraHasta = IDObraHasta
			End If
			' String bounds are tested by length, so an empty string is skipped exactly as if the
			' argument had been omitted.
			If (Length(IDCCosteDesde) > 0) Then
				Me.IDCCosteDesde = IDCCosteDesde
			End If
			If (Length(IDCCosteHasta) > 0) Then
				Me.IDCCosteHasta = IDCCosteHasta
			End If
            If (Length(IDCGestionDesde) > 0) Then
                Me.IDCGestionDesde = IDCGestionDesde
            End If
            If (Length(IDCGestionHasta) > 0) Then
                Me.IDCGestionHasta = IDCGestionHasta
            End If
			Me.OmitirNoOficial = OmitirNoOficial
			' Filtro and Orden follow the same rule: an empty value leaves the field as it was.
			If (Length(Filtro) > 0) Then
				Me.Filtro = Filtro
			End If
            If (Length(Orden) > 0) Then
                Me.Orden = Orden
            End If
			' Each of the five D/H pairs is checked side by side, so a caller can set only one end
			' of a range and leave the other untouched.
			If (Length(IDAnalitica1D) > 0) Then
				Me.IDAnalitica1D = IDAnalitica1D
			End If
			If (Length(IDAnalitica1H) > 0) Then
				Me.IDAnalitica1H = IDAnalitica1H
			End If
			If (Length(IDAnalitica2D) > 0) Then
				Me.IDAnalitica2D = IDAnalitica2D
			End If
			If (Length(IDAnalitica2H) > 0) Then
				Me.IDAnalitica2H = IDAnalitica2H
			End If
			If (Length(IDAnalitica3D) > 0) Then
				Me.IDAnalitica3D = IDAnalitica3D
			End If
			If (Length(IDAnalitica3H) > 0) Then
				Me.IDAnalitica3H = IDAnalitica3H
			End If
			If (Length(IDAnalitica4D) > 0) Then
				Me.IDAnalitica4D = IDAnalitica4D
			End If
			If (Length(IDAnalitica4H) > 0) Then
				Me.IDAnalitica4H = IDAnalitica4H
			End If
			If (Length(IDAnalitica5D) > 0) Then
				Me.IDAnalitica5D = IDAnalitica5D
			End If
			If (Length(IDAnalitica5H) > 0) Then
				Me.IDAnalitica5H = IDAnalitica5H
			End If
		End Sub
	End Class

#Region "Métodos para los procedimientos almacenados"

    ''' <summary>
    ''' Dataset para recuperar el saldo de una determinada cuenta en un modo general (en varios ejercicios incluido).
    '''	OJO: Funcionalidad deshechada, en su lugar se usa directamente fDiarioRecuperarSaldoTipo, ya que en el caso de ejercicios
    ''' sin ningún asiento (por ejemplo, ejecutando para el último ejercicio cerrado pero existiendo un primer ejercicio posterior
    '''	ya abierto) los resultados serían erroneos en el primer ejercicio abierto
    ''' </summary>
    ''' <remarks>Internal: para evitar borrarlo porque no dispongo de SQL de llamada</remarks>
    <Serializable()> _
    Public Class DataRecuperarSaldo

        ''' <summary>
        ''' These fields are Friend, so code outside this assembly cannot read them after
        ''' construction.
        ''' </summary>
        Friend Consulta As DataTable
        Friend IDEjercicios As String
        Friend Origen As enumOrigenDetalle
        Friend Especial As enumBoolean

        ''' <summary>
        ''' All four values are stored as given. When Especial is omitted it holds
        ''' enumBoolean.NoInicializado, which cannot be told apart from passing that value
        ''' explicitly.
        ''' </summary>
        Public Sub New( _
          ByVal Consulta As DataTable, _
          ByVal IDEjercicios As String, _
          ByVal Origen As enumOrigenDetalle, _
          Optional ByVal Especial As enumBoolean = enumBoolean.NoInicializado _
    )
            Me.Consulta = Consulta
            Me.IDEjercicios = IDEjercicios
            Me.Origen = Origen
            Me.Especial = Especial
        End Sub

    End Class

    <Serializable()> _
    Public Class DataRecuperarSaldoLeasing

        Friend Consulta As DataTable
        Friend IDEjercicios As String
        ''' <summary>
        ''' Fecha is kept as a String rather than a Date, so it stays in whatever text form the
        ''' caller supplies.
        ''' </summary>
        Friend Fecha As String

        Public Sub New(ByVal Consulta As DataTable, ByVal IDEjercicios As String, ByVal Fecha As String)
            Me.Consulta = Consulta
            Me.IDEjercicios = IDEjercicios
            Me.Fecha = Fecha
        End Sub

    End Class

    <Serializable()> _
    Public Class DataSaldosCContablesPorPeriodo

        Public IDEjercicio As String
        Public IDPeriodoInicial As Integer
        Public IDPeriodoFinal As Integer
        Public LongitudCta As Integer
        Public Filtro As Filter
        Public IDCGestionDesde As String
        Public IDCGestionHasta As String

        ''' <summary>
        ''' Filtro is stored even when it is Nothing. The two IDCGestion bounds, by contrast, are
        ''' stored only when non-empty, so omitting them leaves those fields as Nothing.
        ''' </summary>
        Public Sub New( _
            ByVal IDEjercicio As String, _
            ByVal IDPeriodoInicial As Integer, _
            ByVal IDPeriodoFinal As Integer, _
            ByVal LongitudCta As Integer, _
            Optional ByVal Filtro As Filter = Nothing, _
            Optional ByVal IDCGestionDesde As String = "", _
            Optional ByVal IDCGestionHasta As String = "" _
        )
            Me.IDEjercicio = IDEjercicio
            Me.IDPeriodoInicial = IDPeriodoInicial
            Me.IDPeriodoFinal = IDPeriodoFinal
            Me.LongitudCta = LongitudCta
            Me.Filtro = Filtro
            If Length(IDCGestionDesde) > 0 Then Me.IDCGestionDesde = IDCGestionDesde
            If Length(IDCGestionHasta) > 0 Then Me.IDCGestionHasta = IDCGestionHasta
        End Sub

    End Class

    <Serializable()> _
    Public Class DataSaldoDiario

        Public IDEjercicio As String
        Public Fecha As Date

        ''' <summary>
        ''' Both values are stored as given, with no check on whether Fecha falls inside the
        ''' exercise.
        ''' </summary>
        Public Sub New( _
            ByVal IDEjercicio As String, _
            ByVal Fecha As Date _
        )
            Me.IDEjercicio = IDEjercicio
            Me.Fecha = Fecha
        End Sub

    End Class

    <Serializable()> _
    Public Class DataRecuperarSaldoCuentaEnEjercicio

        Friend IDEjercicio As String
        Friend IDCContable As String
        Friend FechaDesde As Date
        Friend FechaHasta As Date
        Friend Conciliados As enumBoolean
        Friend TipoConciliacion As enumTipoConciliacionBancaria

        ''' <summary>
        ''' An omitted date is stored as Nothing, which for a Date is Date.MinValue. The enum
        ''' arguments default to NoInicializado. All six fields are assigned even when defaulted.
        ''' </summary>
        Public Sub New( _
            ByVal IDEjercicio As String, _
            ByVal IDCContable As String, _
            Optional ByVal FechaDesde As Date = Nothing, _
            Optional ByVal FechaHasta As Date = Nothing, _
            Optional ByVal Conciliados As enumBoolean = enumBoolean.NoInicializado, _
            Optional ByVal TipoConciliacion As enumTipoConciliacionBancaria = enumTipoConciliacionBancaria.NoInicializado _
        )
            Me.IDEjercicio = IDEjercicio
            Me.IDCContable = IDCContable
            Me.FechaDesde = FechaDesde
            Me.FechaHasta = FechaHasta
            Me.Conciliados = Conciliados
            Me.TipoConciliacion = TipoConciliacion
        End Sub

    End Class

    <Serializable()> _
    Public Class DataSaldoCartera

        Public Origen As enumOrigenDetalle
        Public Especial As enumBoolean
        Public Filtro As Filter

        ''' <summary>
        ''' The constructor is reused by DataSaldoCarteraFecha through MyBase.New, so any change
        ''' here also affects that subclass.
        ''' </summary>
        Public Sub New(ByVal Origen As enumOrigenDetalle, Optional ByVal Especial As enumBoolean = enumBoolean.NoInicializado, Optional ByVal Filtro As Filter = Nothing)
            Me.Origen = Origen
            Me.Especial = Especial
            Me.Filtro = Filtro
        End Sub

    End Class

    <Serializable()> _
    Public Class DataSaldoCarteraFecha
        Inherits DataSaldoCartera

        Public Fecha As Date

        ''' <summary>
        ''' The base constructor runs first and fills Origen, Especial and Filtro; only then is
        ''' Fecha set.
        ''' </summary>
        Public Sub New(ByVal Fecha As Date, ByVal Origen As enumOrigenDetalle, Optional ByVal Especial As enumBoolean = enumBoolean.NoInicializado, Optional ByVal Filtro As Filter = Nothing)
            MyBase.New(Origen, Especial, Filtro)
            Me.Fecha = Fecha
        End Sub
    End Class

    <Serializable()> _
    Public Class DataSaldoCarteraDesglose
        Public IDCliente As String
        Public CContable As String
        Public Titulo As String
        ''' <summary>
        ''' Especial is an Integer here, unlike the enumBoolean Especial of DataSaldoCartera.
        ''' </summary>
        Public Especial As Integer
        Public Fecha As Date

        Public Sub New(ByVal IDCliente As String, ByVal CContable As String, ByVal Titulo As String, ByVal Especial As Integer, ByVal Fecha As Date)
            Me.IDCliente = IDCliente
            Me.CContable = CContable
            Me.Titulo = Titulo
            Me.Especial = Especial
            Me.Fecha = Fecha
        End Sub

    End Class
    <Serializable()> _
    Public Class DataGetFacTotalClieAno
        Public AnoFecha As Integer
        Public IDCliente As String

        ''' <summary>
        ''' The parameterless constructor leaves AnoFecha at 0 and IDCliente at Nothing; both are
        ''' public and can be set afterwards.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Sub New(ByVal AnoFecha As Integer, ByVal IDCliente As String)
            Me.AnoFecha = AnoFecha
            Me.IDCliente = IDCliente
        End Sub
    End Class

    <Serializable()> _
    Public Class DataRptExtractoDiario
        Public FechaDesde As Date
        Public FechaHasta As Date
        Public Filtro As Filter
        Public OrderBy As String
        Public MonedaA As Boolean
        Public MostrarSaldoCero As Boolean

        ''' <summary>
        ''' All six report settings are stored exactly as passed, with no defaults and no check that
        ''' FechaDesde precedes FechaHasta.
        ''' </summary>
        Public Sub New( _
            ByVal FechaDesde As Date, _
            ByVal FechaHasta As Date, _
            ByVal Filtro As Filter, _
            ByVal OrderBy As String, _
            ByVal MonedaA As Boolean, _
            ByVal MostrarSaldoCero As Boolean _
            )
            Me.FechaDesde = FechaDesde
            Me.FechaHasta = FechaHasta
            Me.Filtro = Filtro
            Me.OrderBy = OrderBy
            Me.MonedaA = MonedaA
            Me.MostrarSaldoCero = MostrarSaldoCero
        End Sub
    End Class

#End Region


    <Serializable()> _
    Public Class DataSaldosPatrimonio

        Public EjerciciosPatrimonio As EjercicioPatrimonioInfo()
        Public CuentasPatrimonio As DataTable
        Public CambiosPatrimonio As DataTable

        ''' <summary>
        ''' The array and both DataTables are reference types, so these fields refer to the caller's
        ''' objects, and later changes to them are visible here.
        ''' </summary>
        Public Sub New(ByVal EjerciciosPatrimonio As EjercicioPatrimonioInfo(), ByVal CuentasPatrimonio As DataTable, ByVal CambiosPatrimonio As DataTable)
            Me.EjerciciosPatrimonio = EjerciciosPatrimonio
            Me.CuentasPatrimonio = CuentasPatrimonio
            Me.CambiosPatrimonio = CambiosPatrimonio
        End Sub
    End Class

    ''' <summary>
    ''' There is no explicit constructor, so an instance starts with Nothing strings and zero
    ''' integers until each field is assigned.
    ''' </summary>
    <Serializable()> _
    Public Class EjercicioPatrimonioInfo
        Public IDEjercicio As String
        Public IDEjercicioAnterior As String
        Public MesDesde As Integer
        Public MesHasta As Integer
        Public Año As Integer
    End Class

    ''' <summary>
    ''' No values are given, so Cliente is 0 and Proveedor is 1.
    ''' </summary>
    Public Enum enumTipoUsuario
        Cliente
        Proveedor
    End Enum

    <Serializable()> _
    Public Class DataPropuestaCopiaAsiento
        Public IDEjercicioOrigen As String
        Public NAsientoOrigen As Integer
        Public IDEjercicioDestino As String
        Public FechaApunte As Date
        Public Asiento As DataTable
        Public Analitica As DataTable

        ''' <summary>
        ''' Asiento and Analitica are not set by this constructor, so they stay Nothing until
        ''' assigned directly.
        ''' </summary>
        Public Sub New(ByVal IDEjercicioOrigen As String, ByVal NAsientoOrigen As Integer, ByVal IDEjercicioDestino As String, ByVal FechaApunte As Date)
            Me.IDEjercicioOrigen = IDEjercicioOrigen
            Me.NAsientoOrigen = NAsientoOrigen
            Me.IDEjercicioDestino = IDEjercicioDestino
            Me.FechaApunte = FechaApunte
        End Sub
    End Class

    <Serializable()> _
    Public Class DataGetSqlRegularizacionDivisas
        Public IDEjercicio As String
        Public Fecha As Date
        Public IDDivisa As String
        Public CambioDivisa As Double
        Public Filtro As Filter

        Public Sub New(ByVal IDEjercicio As String, ByVal Fecha As Date, ByVal IDDivisa As String, ByVal CambioDivisa As Double, ByVal Filtro As Filter)
            Me.IDEjercicio = IDEjercicio
            Me.Fecha = Fecha
            Me.IDDivisa = IDDivisa
            Me.CambioDivisa = CambioDivisa
            ' Filtro is assigned only when it is not Nothing. Since the field already starts as
            ' Nothing, an omitted filter leaves it Nothing either way.
            If Not Filtro Is Nothing Then Me.Filtro = Filtro
        End Sub
    End Class

    <Serializable()> _
    Public Class DataGetCambioDivisa
        Public IDDivisa As String
        Public Fecha As Date

        ''' <summary>
        ''' Both values are stored as given; the date is kept as a Date, not text.
        ''' </summary>
        Public Sub New(ByVal IDDivisa As String, ByVal Fecha As Date)
            Me.IDDivisa = IDDivisa
            Me.Fecha = Fecha
        End Sub
    End Class

End Class
