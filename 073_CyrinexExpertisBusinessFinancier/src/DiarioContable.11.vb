' Defines the serializable argument objects that the shared tasks of DiarioContable receive as one
' data parameter, plus two such tasks. Each container only stores what its constructor receives,
' and any field a constructor does not set keeps its type default until a caller assigns it.
' GetCambioDivisa builds a one-row SQL query against a database scalar function, prefixing the
' schema name it obtains through ProcessServer, and falls back to zero when inputs or results are
' absent. UpdateDiarioContable hands a non-empty table to UpdateTable.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General


Partial Public Class DiarioContable
    Inherits BusinessHelper

#Region " Declaraciones / Clases Auxiliares "

#Region " Clases auxiliares "

    ''' <summary>
    ''' Pairs IDEjercicio with a Filter, both stored as passed, so a Nothing filter stays Nothing.
    ''' </summary>
    <Serializable()> _
    Public Class DataObtenerAsientosEliminar
        Public IDEjercicio As String
        Public Filtro As Filter
        Public Sub New(ByVal IDEjercicio As String, ByVal Filtro As Filter)
            Me.IDEjercicio = IDEjercicio
            Me.Filtro = Filtro
        End Sub
    End Class

    <Serializable()> _
    Public Class DataDeleteApuntesFiltroRestricciones
        Public IDEjercicio As String
        Public Filtro As Filter
        ''' <summary>
        ''' FiltroWhere is not set by the constructor and stays Nothing until a caller assigns it
        ''' directly.
        ''' </summary>
        Public FiltroWhere As String
        Public Sub New(ByVal IDEjercicio As String, ByVal Filtro As Filter)
            Me.IDEjercicio = IDEjercicio
            Me.Filtro = Filtro
        End Sub
    End Class

    <Serializable()> _
    Public Class DataDeleteApuntesFiltro
        ''' <summary>
        ''' These fields are Friend, so although the class is public, code outside this assembly can
        ''' only fill them through the constructor below and can never read them back.
        ''' </summary>
        Friend IDEjercicio As String
        Friend FilterIDApuntes As Filter
        Friend Where As String


        ''' <summary>
        ''' Without an access modifier the constructor is Public, which makes it the only way code
        ''' outside the assembly can set the Friend fields.
        ''' </summary>
        Sub New(ByVal IDEjercicio As String, ByVal FilterIDApuntes As Filter, ByVal Where As String)
            Me.IDEjercicio = IDEjercicio
            Me.FilterIDApuntes = FilterIDApuntes
            Me.Where = Where
        End Sub
    End Class

    <Serializable()> _
    Public Class DataDeleteWhereFilter
        Public IDEjercicio As String
        Public Filtro As Filter
        ''' <summary>
        ''' Filtro can be omitted, which leaves the field Nothing.
        ''' </summary>
        Public Sub New(ByVal IDEjercicio As String, Optional ByVal Filtro As Filter = Nothing)
            Me.IDEjercicio = IDEjercicio
            Me.Filtro = Filtro
        End Sub
    End Class

    ''' <summary>
    ''' Unlike the other containers here, this one has no Serializable attribute, so runtime
    ''' serialization of an instance fails. It holds a live IPropertyAccessor reference in Current
    ''' rather than plain values.
    ''' </summary>
    Public Class DataRecuperarDatosCuenta
        Public IDEjercicio As String
        Public IDCContable As String
        Public Current As IPropertyAccessor
        Public Sub New(ByVal IDEjercicio As String, ByVal IDCContable As String, ByVal Current As IPropertyAccessor)
            Me.IDEjercicio = IDEjercicio
            Me.IDCContable = IDCContable
            Me.Current = Current
        End Sub
    End Class

    <Serializable()> _
    Public Class DataObtenerAnaliticaCuenta
        Friend IDEjercicio As String
        Friend IDCContable As String
        ''' <summary>
        ''' No relation between ImporteA and ImporteB is enforced. Outside the assembly they can
        ''' only be set through the constructor.
        ''' </summary>
        Friend ImporteA As Double
        Friend ImporteB As Double

        Public Sub New(ByVal IDEjercicio As String, ByVal IDCContable As String, ByVal ImporteA As Double, ByVal ImporteB As Double)
            Me.IDCContable = IDCContable
            Me.IDEjercicio = IDEjercicio
            Me.ImporteA = ImporteA
            Me.ImporteB = ImporteB
        End Sub

    End Class

    <Serializable()> _
    Public Class DataActualizarAnalitica
        Friend IDApunte As Integer
        Friend ImpApunteA As Double
        Friend Analitica As DataTable
        Friend FechaApunte As Date

        ''' <summary>
        ''' Date is a value type, so omitting FechaApunte stores the minimum Date value rather than
        ''' a null. Readers can test for a missing date with FechaApunte = Nothing.
        ''' </summary>
        Public Sub New(ByVal IDApunte As Integer, ByVal ImpApunteA As Double, ByVal Analitica As DataTable, Optional ByVal FechaApunte As Date = Nothing)
            Me.IDApunte = IDApunte
            Me.ImpApunteA = ImpApunteA
            Me.Analitica = Analitica
            Me.FechaApunte = FechaApunte
        End Sub

    End Class

    <Serializable()> _
    Public Class DataReasignarAnalitica
        Public IDEjercicio As String
        Public IDCentroOrigen As String
        Public IDMesCierreDesde As Integer
        Public IDMesCierreHasta As Integer
        ''' <summary>
        ''' The initializer gives every instance an empty list, so an object built with the
        ''' parameterless constructor is ready to have destinations added.
        ''' </summary>
        Public CentrosDestino As New List(Of DataCentroDestino)

        Public Sub New()

        End Sub

        Public Sub New(ByVal IDEjercicio As String, ByVal IDCentroOrigen As String, _
                       ByVal IDMesCierreDesde As Integer, ByVal IDMesCierreHasta As Integer, _
                       ByVal CentrosDestino As List(Of DataCentroDestino))
            Me.IDEjercicio = IDEjercicio
            Me.IDCentroOrigen = IDCentroOrigen
            Me.IDMesCierreDesde = IDMesCierreDesde
            Me.IDMesCierreHasta = IDMesCierreHasta
            ' This replaces the initial list with the caller's own List reference, so later
            ' changes made by either side are shared. Passing Nothing leaves the field Nothing.
            Me.CentrosDestino = CentrosDestino
        End Sub
    End Class

    <Serializable()> _
    Public Class DataCentroDestino
        Public IDCentro As String
        ''' <summary>
        ''' The value is stored as given, with no range or total check against the other
        ''' destinations, so destinations of 60 and 50 are both accepted.
        ''' </summary>
        Public Porcentaje As Double

        Public Sub New()

        End Sub

        Public Sub New(ByVal IDCentro As String, ByVal Porcentaje As Double)
            Me.IDCentro = IDCentro
            Me.Porcentaje = Porcentaje
        End Sub

    End Class

    <Serializable()> _
    Public Class DataExportacion
        Public IDEjercicio As String
        Public BBDDDestino As String
        Public Apuntes As DataTable


        Public Sub New(ByVal IDEjercicio As String, ByVal BBDDDestino As String, Optional ByVal Apuntes As DataTable = Nothing)
            Me.IDEjercicio = IDEjercicio
            Me.BBDDDestino = BBDDDestino

            ' Only a non-null table is assigned, but the field already defaults to Nothing, so an
            ' omitted Apuntes leaves it Nothing either way.
            If Not Apuntes Is Nothing Then
                Me.Apuntes = Apuntes
            End If

        End Sub

    End Class

    <Serializable()> _
    Public Class DataCierrePeriodo
        Public IDEjercicio As String
        Public PeriodoCierre As Integer


        Public Sub New(ByVal IDEjercicio As String, ByVal PeriodoCierre As Integer)
            Me.IDEjercicio = IDEjercicio
            Me.PeriodoCierre = PeriodoCierre
        End Sub

    End Class

    <Serializable()> _
    Public Class DataCuentaAcumulado
        Public IDEjercicio As String
        Public IDCContable As String
        ''' <summary>
        ''' Despite its name, FechaApunte is a Boolean flag, not a date.
        ''' </summary>
        Public FechaApunte As Boolean
        Public OmitirNoOficial As Boolean

        ''' <summary>
        ''' OmitirNoOficial is False when the caller leaves it out.
        ''' </summary>
        Public Sub New(ByVal IDEjercicio As String, ByVal IDCContable As String, ByVal FechaApunte As Boolean, Optional ByVal OmitirNoOficial As Boolean = False)
            Me.IDEjercicio = IDEjercicio
            Me.IDCContable = IDCContable
            Me.FechaApunte = FechaApunte
            Me.OmitirNoOficial = OmitirNoOficial
        End Sub
    End Class

    ''' <summary>
    ''' Each constructor fills a different subset of fields, and everything else keeps its default.
    ''' That means Nothing for the strings and Filtro, the minimum Date for unset dates, 0 for the
    ''' three saldo amounts and the zero value of the enum for Tipo.
    ''' </summary>
    <Serializable()> _
    Public Class DataExtractoCuenta

        Public IDEjercicio As String
        Public IDCContable As String
        Public Filtro As Filter

        Public FechaDesde As Date
        Public FechaHasta As Date
        Public Tipo As DiarioContable.enumTipoUsuario
        Public IDClteProv As String
        ''' <summary>
        ''' No constructor sets SaldoA, SaldoB or SaldoDivisa, so they start at 0.
        ''' </summary>
        Public SaldoA As Double
        Public SaldoB As Double
        Public SaldoDivisa As Double
        ''' <summary>
        ''' IDEjercicioAnterior and Filtro are set by no constructor, so callers assign them
        ''' directly.
        ''' </summary>
        Public IDEjercicioAnterior As String

        Public Sub New()

        End Sub

        Public Sub New(ByVal IDEjercicio As String, ByVal IDCContable As String)
            Me.IDEjercicio = IDEjercicio
            Me.IDCContable = IDCContable
        End Sub

        ''' <summary>
        ''' This overload leaves IDEjercicio as Nothing, and so does the next one.
        ''' </summary>
        Public Sub New(ByVal FechaDesde As Date, ByVal FechaHasta As Date, ByVal IDCContable As String)
            Me.FechaDesde = FechaDesde
            Me.FechaHasta = FechaHasta
            Me.IDCContable = IDCContable
        End Sub

        Public Sub New(ByVal FechaDesde As Date, ByVal FechaHasta As Date, ByVal Tipo As DiarioContable.enumTipoUsuario, ByVal IDClteProv As String)
            Me.FechaDesde = FechaDesde
            Me.FechaHasta = FechaHasta
            Me.Tipo = Tipo
            Me.IDClteProv = IDClteProv
        End Sub
    End Class

    <Serializable()> _
    Public Class DataRenumerarAsientos
        Public IDEjercicio As String
        Public NAsientoDesde As Integer
        Public NAsientoNuevo As Integer
        Public Orden As String

        Public Sub New(ByVal IDEjercicio As String, ByVal NAsientoDesde As Integer, ByVal NAsientoNuevo As Integer, ByVal Orden As String)
            Me.IDEjercicio = IDEjercicio
            Me.NAsientoDesde = NAsientoDesde
            Me.NAsientoNuevo = NAsientoNuevo
            Me.Orden = Orden
        End Sub
    End Class

    <Serializable()> _
    Public Class DataComprobarNumeroAsiento
        Public Filtro As Filter

        Public Sub New()

        End Sub

        Public Sub New(ByVal Filtro As Filter)
            Me.Filtro = Filtro
        End Sub
    End Class

    <Serializable()> _
    Public Class DataReemplazarCuenta
        Public Filtro As Filter
        Public CuentaVieja As String
        Public CuentaNueva As String

        Public Sub New(ByVal Filtro As Filter, ByVal CuentaVieja As String, ByVal CuentaNueva As String)
            Me.Filtro = Filtro
            Me.CuentaVieja = CuentaVieja
            Me.CuentaNueva = CuentaNueva
        End Sub
    End Class

    <Serializable()> _
    Public Class DataComprobarAsientosDisponibles
        Public Filtro As Filter
        Public Orden As String

        Public Sub New(ByVal Filtro As Filter, ByVal Orden As String)
            Me.Filtro = Filtro
            Me.Orden = Orden
        End Sub
    End Class

    <Serializable()> _
    Public Class DataAsiento
        Public IDEjercicio As String
        Public NAsiento As Integer
        Public FechaAsiento As Date

        Public Sub New(ByVal IDEjercicio As String, ByVal NAsiento As Integer, ByVal FechaAsiento As Date)
            Me.IDEjercicio = IDEjercicio
            Me.NAsiento = NAsiento
            Me.FechaAsiento = FechaAsiento
        End Sub
    End Class

    <Serializable()> _
    Public Class DataAsientoRegularizacion
        Inherits DataAsiento
        Public IDCContable As String

        Public Sub New(ByVal IDEjercicio As String, ByVal NAsiento As Integer, ByVal FechaAsiento As Date, ByVal IDCContable As String)
            ' The base DataAsiento constructor fills the three shared fields before the account is
            ' added.
            MyBase.New(IDEjercicio, NAsiento, FechaAsiento)
            Me.IDCContable = IDCContable
        End Sub

    End Class

    <Serializable()> _
    Public Class DataAsientoRegularizacion8y9
        Public IDEjercicio As String
        Public FechaAsiento As Nullable(Of Date)
        Public Regularizacion As DataTable
        ''' <summary>
        ''' NAsiento is not a constructor parameter and stays 0 until it is assigned.
        ''' </summary>
        Public NAsiento As Integer

        Public Sub New(ByVal IDEjercicio As String, ByVal Regularizacion As DataTable, Optional ByVal FechaAsiento As Date = Nothing)
            Me.IDEjercicio = IDEjercicio
            Me.Regularizacion = Regularizacion

            ' Only a date other than Nothing is stored, so an omitted FechaAsiento leaves the
            ' Nullable without a value instead of holding the minimum Date. Passing the minimum
            ' Date explicitly has the same effect as omitting it.
            If FechaAsiento <> Nothing Then
                Me.FechaAsiento = FechaAsiento
            End If

        End Sub

    End Class

    <Serializable()> _
    Public Class DataAsientoRegularizacionExistencias

        Public IDTipoApunte As String
        Public NAsiento As Integer
        Public FechaAsiento As Date
        Public Regularizacion As DataTable
        Public AnaliticaOrigen As DataTable
        Public AnaliticaDestino As DataTable

        Public Sub New(ByVal IDTipoApunte As String, ByVal NAsiento As Integer, ByVal FechaAsiento As Date, ByVal Regularizacion As DataTable, ByVal AnaliticaOrigen As DataTable, ByVal AnaliticaDestino As DataTable)
            Me.IDTipoApunte = IDTipoApunte
            Me.NAsiento = NAsiento
            Me.FechaAsiento = FechaAsiento
            Me.Regularizacion = Regularizacion
            Me.AnaliticaOrigen = AnaliticaOrigen
            Me.AnaliticaDestino = AnaliticaDestino
        End Sub
    End Class

    <Serializable()> _
    Public Class DataAsientosDescuadrados
        Friend IDEjercicio As String
        Friend DescuadrePorFecha As Boolean

        ''' <summary>
        ''' The parameter blnDescuadrePorFecha feeds the field DescuadrePorFecha and defaults to
        ''' False.
        ''' </summary>
        Public Sub New(ByVal IDEjercicio As String, Optional ByVal blnDescuadrePorFecha As Boolean = False)
            Me.IDEjercicio = IDEjercicio
            Me.DescuadrePorFecha = blnDescuadrePorFecha
        End Sub
    End Class

    <Serializable()> _
    Public Class DataCuentaSaldo
        Public IDEjercicio As String
        Public FechaHasta As Nullable(Of Date)
        Public Filtro As Filter


        Public Sub New()

        End Sub

        Public Sub New(ByVal IDEjercicio As String, ByVal Filtro As Filter, Optional ByVal FechaHasta As Date = Nothing)
            Me.IDEjercicio = IDEjercicio
            Me.Filtro = Filtro

            ' As in DataAsientoRegularizacion8y9, FechaHasta.HasValue stays False unless a date
            ' other than Nothing was supplied.
            If FechaHasta <> Nothing Then
                Me.FechaHasta = FechaHasta
            End If

        End Sub

    End Class

    <Serializable()> _
    Public Class DataConstruirConsulta
        ''' <summary>
        ''' Holds the clause texts of a SQL statement as separate strings. There is no constructor,
        ''' so each clause starts as Nothing and is filled field by field.
        ''' </summary>
        Public strSELECT As String
        Public strFROM As String
        Public strWHERE As String
        Public strGROUPBY As String

    End Class

    <Serializable()> _
    Public Class DataReemplazarParametrosConsulta
        ''' <summary>
        ''' Keeps SQL text and a reference to a DataGetSaldoContable object together as one task
        ''' argument.
        ''' </summary>
        Public ParametrosConsulta As DataGetSaldoContable
        Public ConsultaSQL As String

        Public Sub New(ByVal ConsultaSQL As String, ByVal ParametrosConsulta As DataGetSaldoContable)
            Me.ConsultaSQL = ConsultaSQL
            Me.ParametrosConsulta = ParametrosConsulta
        End Sub

    End Class

    <Serializable()> _
    Partial Public Class DataCuentaDebeHaber

        ''' <summary>
        ''' There is no constructor, so every field is assigned directly. Booleans start False,
        ''' strings start as Nothing and Nullable fields start without a value.
        ''' </summary>
        Public IDEjercicio As String

        Public FechaApunte As Boolean

        Public MesDesde As Integer
        Public MesHasta As Integer

        Public Mayor1 As Boolean
        Public Mayor2 As Boolean
        Public Mayor3 As Boolean
        Public Mayor4 As Boolean
        Public Mayor5 As Boolean
        Public Mayor6 As Boolean
        Public Auxiliar As Boolean


        ''' <summary>
        ''' The obra bounds are Nullable integers, so a missing bound (HasValue False) can be told
        ''' apart from 0.
        ''' </summary>
        Public IDObraDesde As Nullable(Of Integer)
        Public IDObraHasta As Nullable(Of Integer)
        Public IDCCosteDesde As String
        Public IDCCosteHasta As String

        Public IDCGestionDesde As String
        Public IDCGestionHasta As String
        Public OmitirNoOficial As Boolean
        ''' <summary>
        ''' Here Filtro is plain text, unlike the Filter objects held by the other containers.
        ''' </summary>
        Public Filtro As String

        Public Orden As String


        Public PorCentroCoste As Boolean
        Public FechaDesde As Nullable(Of Date)
        Public FechaHasta As Nullable(Of Date)
        ''' <summary>
        ''' The IDAnalitica fields come in five numbered pairs with D and H suffixes, and each is an
        ''' independent string.
        ''' </summary>
        Public IDAnalitica1D As String
        Public IDAnalitica1H As String
        Public IDAnalitica2D As String
        Public IDAnalitica2H As String
        Public IDAnalitica3D As String
        Public IDAnalitica3H As String
        Public IDAnalitica4D As String
        Public IDAnalitica4H As String
        Public IDAnalitica5D As String
        Public IDAnalitica5H As String

        Public ComparativaApertura As Boolean

    End Class

#End Region

#End Region

#Region " Métodos Públicos "

    ''' <summary>
    ''' Returns the rate that the database function fDivisaCambio gives for IDDivisa on Fecha. It
    ''' returns 0 when IDDivisa has no length, when Fecha equals Nothing (the minimum Date), when
    ''' the query yields no row or when Nz falls back to its 0 default.
    ''' </summary>
    <Task()> Public Shared Function GetCambioDivisa(ByVal data As DataGetCambioDivisa, ByVal services As ServiceProvider) As Double
        Dim strEsquemaBD As String
        Dim dt As DataTable
        Dim strConsulta As String
        ' dCambio starts at 0, and that is the value every skipped branch returns.
        Dim dCambio As Double
        If Length(data.IDDivisa) > 0 AndAlso data.Fecha <> Nothing Then

            ' The schema name is fetched on each call and prefixed to the function name, so
            ' fDivisaCambio resolves in that schema.
            strEsquemaBD = ProcessServer.ExecuteTask(Of Object, String)(AddressOf Comunes.GetEsquemaBD, Nothing, services)
            ' Single quotes inside IDDivisa are doubled so the string literal stays closed, for
            ' example A'B becomes 'A''B'. Fecha is written as yyyyMMdd, eight digits with no
            ' separators.
            strConsulta = "SELECT " & strEsquemaBD & ".fDivisaCambio('" & Replace(data.IDDivisa, "'", "''") & "', '" & Format(data.Fecha, "yyyyMMdd") & "') AS CambioDivisa"
            ' Filter runs the raw statement with no IFilter and returns a DataTable. Because the
            ' SELECT has no FROM, it yields a single row.
            dt = New DataEngine().Filter(strConsulta, CType(Nothing, IFilter), Nothing, Nothing, False, False)
            If dt.Rows.Count > 0 Then
                ' Only the CambioDivisa column of the first row is read, with 0 given to Nz as the
                ' fallback.
                dCambio = Nz(dt.Rows(0)("CambioDivisa"), 0)
            Else

            End If

        Else

        End If
        Return dCambio
    End Function

    ''' <summary>
    ''' Does nothing for a Nothing or empty table, and otherwise passes the whole table to
    ''' UpdateTable in a single call.
    ''' </summary>
    <Task()> Public Shared Sub UpdateDiarioContable(ByVal DtDiario As DataTable, ByVal services As ServiceProvider)
        If DtDiario IsNot Nothing AndAlso DtDiario.Rows.Count > 0 Then
            UpdateTable(DtDiario)
        End If
    End Sub
#End Region

#Region " Métodos Privados "

#End Region

End Class
