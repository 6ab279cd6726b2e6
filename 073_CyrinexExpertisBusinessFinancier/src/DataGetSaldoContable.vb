' Serializable parameter set for a balance query: an IDEjercicio, month bounds, date bounds, and
' ranges over accounts, cost and management centres, five analytic levels and IDObra, plus several
' flags. The constructor takes every value positionally with sentinel defaults. It copies only the
' values that differ from their sentinel, so unset Nullable fields stay null and unset strings
' stay Nothing.
Option Compare Text
Option Strict On
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.General
<Serializable()> Public Class DataGetSaldoContable
    Public IDEjercicio As String
    Public FechaApunte As Boolean
    ''' <summary>
    ''' Nullable so that an absent month bound can be told apart from any real month number.
    ''' </summary>
    Public MesDesde As Nullable(Of Integer)
    Public MesHasta As Nullable(Of Integer)
    Public Porcentaje As Double
    Public MonedaA As Boolean
    Public IDCentroCosteDesde As String
    Public IDCentroCosteHasta As String
    Public IDCentroGestionDesde As String
    Public IDCentroGestionHasta As String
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
    Public IDCContableDesde As String
    Public IDCContableHasta As String
    ''' <summary>
    ''' Nullable for the same reason as the month bounds; a -1 passed to the constructor maps to
    ''' null.
    ''' </summary>
    Public IDObraDesde As Nullable(Of Int32)
    Public IDObraHasta As Nullable(Of Int32)
    Public OmitirNoOficial As Boolean
    Public FiltroPorFecha As Boolean
    ''' <summary>
    ''' Plain Date, not Nullable: an unset bound holds the Date default, midnight of 1 January of
    ''' year 1.
    ''' </summary>
    Public FechaDesde As Date
    Public FechaHasta As Date
    Public PorCambioPatrimonio As Boolean

    ''' <summary>
    ''' Only IDEjercicio, FechaApunte and Porcentaje are required. The optional arguments are
    ''' positional, so a caller that needs a later one must pass the earlier ones or use named
    ''' arguments.
    ''' </summary>
    Public Sub New(ByVal IDEjercicio As String, ByVal FechaApunte As Boolean, ByVal Porcentaje As Double, _
        Optional ByVal MonedaA As Boolean = True, _
        Optional ByVal MesDesde As Integer = -1, Optional ByVal MesHasta As Integer = -1, _
    Optional ByVal IDCContableDesde As String = "", Optional ByVal IDCContableHasta As String = "", Optional ByVal IDCentroCosteDesde As String = "", Optional ByVal IDCentroCosteHasta As String = "", _
    Optional ByVal IDCentroGestionDesde As String = "", Optional ByVal IDCentroGestionHasta As String = "", Optional ByVal IDObraDesde As Integer = -1, Optional ByVal IDObraHasta As Integer = -1, _
    Optional ByVal OmitirNoOficial As Boolean = True, Optional ByVal FiltroPorFecha As Boolean = False, _
    Optional ByVal FechaDesde As Date = #12:00:00 AM#, _
    Optional ByVal FechaHasta As Date = #12:00:00 AM#, Optional ByVal PorCambioPatrimonio As Boolean = False, Optional ByVal NivelAnalitica1Desde As String = "", Optional ByVal NivelAnalitica1Hasta As String = "", Optional ByVal NivelAnalitica2Desde As String = "", Optional ByVal NivelAnalitica2Hasta As String = "", Optional ByVal NivelAnalitica3Desde As String = "", Optional ByVal NivelAnalitica3Hasta As String = "", Optional ByVal NivelAnalitica4Desde As String = "", Optional ByVal NivelAnalitica4Hasta As String = "", Optional ByVal NivelAnalitica5Desde As String = "", Optional ByVal NivelAnalitica5Hasta As String = "")
        Me.IDEjercicio = IDEjercicio
        Me.FechaApunte = FechaApunte
        Me.Porcentaje = Porcentaje
        Me.MonedaA = MonedaA

        ' -1 is the sentinel for a value that was not given. For example, MesDesde = 3 sets the
        ' field to 3, while the default -1 leaves it null.
        If MesDesde <> -1 Then Me.MesDesde = MesDesde
        If MesHasta <> -1 Then Me.MesHasta = MesHasta

        ' Strings are copied only when they are non-empty, so passing "" leaves the field Nothing
        ' rather than holding an empty string.
        If Length(IDCContableDesde) > 0 Then Me.IDCContableDesde = IDCContableDesde
        If Length(IDCContableHasta) > 0 Then Me.IDCContableHasta = IDCContableHasta

        If Length(IDCentroCosteDesde) > 0 Then Me.IDCentroCosteDesde = IDCentroCosteDesde
        If Length(IDCentroCosteHasta) > 0 Then Me.IDCentroCosteHasta = IDCentroCosteHasta

        If Length(IDCentroGestionDesde) > 0 Then Me.IDCentroGestionDesde = IDCentroGestionDesde
        If Length(IDCentroGestionHasta) > 0 Then Me.IDCentroGestionHasta = IDCentroGestionHasta

        ' The IDObra range uses the same -1 sentinel as the months.
        If IDObraDesde <> -1 Then Me.IDObraDesde = IDObraDesde
        If IDObraHasta <> -1 Then Me.IDObraHasta = IDObraHasta

        ' Flags are copied unconditionally; OmitirNoOficial defaults to True and FiltroPorFecha
        ' defaults to False.
        Me.OmitirNoOficial = OmitirNoOficial
        Me.FiltroPorFecha = FiltroPorFecha

        ' The default #12:00:00 AM# is the Date default, which equals Nothing, so an omitted date
        ' leaves the field at that same default value.
        If FechaDesde <> Nothing Then Me.FechaDesde = FechaDesde
        If FechaHasta <> Nothing Then Me.FechaHasta = FechaHasta
        Me.PorCambioPatrimonio = PorCambioPatrimonio

        ' Each analytic level pair follows the same non-empty rule as the account and centre
        ' ranges.
        If Length(NivelAnalitica1Desde) > 0 Then Me.NivelAnalitica1Desde = NivelAnalitica1Desde
        If Length(NivelAnalitica1Hasta) > 0 Then Me.NivelAnalitica1Hasta = NivelAnalitica1Hasta
        If Length(NivelAnalitica2Desde) > 0 Then Me.NivelAnalitica2Desde = NivelAnalitica2Desde
        If Length(NivelAnalitica2Hasta) > 0 Then Me.NivelAnalitica2Hasta = NivelAnalitica2Hasta
        If Length(NivelAnalitica3Desde) > 0 Then Me.NivelAnalitica3Desde = NivelAnalitica3Desde
        If Length(NivelAnalitica3Hasta) > 0 Then Me.NivelAnalitica3Hasta = NivelAnalitica3Hasta
        If Length(NivelAnalitica4Desde) > 0 Then Me.NivelAnalitica4Desde = NivelAnalitica4Desde
        If Length(NivelAnalitica4Hasta) > 0 Then Me.NivelAnalitica4Hasta = NivelAnalitica4Hasta
        If Length(NivelAnalitica5Desde) > 0 Then Me.NivelAnalitica5Desde = NivelAnalitica5Desde
        If Length(NivelAnalitica5Hasta) > 0 Then Me.NivelAnalitica5Hasta = NivelAnalitica5Hasta
    End Sub
End Class
