' Public fields hold the values of one EjercicioContable record, including two currency IDs and a
' DigitosMayores flag array exposed through six properties. An instance is built empty, from a
' DataRow through the base class, or by Fill with a primary key. Fill reads the row through
' EjercicioContable and raises an error when no row exists.
Option Compare Text
Option Strict On
Option Explicit On

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Public Class EjercicioContableInfo
    Inherits ClassEntityInfo

    Public IDEjercicio As String
    Public DescEjercicio As String
    Public FechaDesde As Date
    Public FechaHasta As Date
    Public DigitosAuxiliar As Integer
    Public DigitosPresupuestos As Integer
    Public IDEjercicioAnterior As String
    Public UltimoMesCerrado As Integer
    Public NAsiento As Integer
    Public EjercicioCerrado As Boolean
    Public Predeterminado As Boolean
    Public Consolidacion As Boolean
    Public AIva As Boolean
    Public VisibleDiario As Boolean
    Public UltimoNDeclaracion As Integer
    Public UltimoAñoDeclaracion As Integer
    Public UltimaFechaDeclaracion As Date
    Public IDEjercicioTributario As String
    Public EjercicioTributario As Boolean

    Public mIDMonedaA As String
    Public mIDMonedaB As String
    ''' <summary>
    ''' A bound of 6 gives seven elements, indexes 0 to 6; DigitosMayorN reads and writes element
    ''' N-1.
    ''' </summary>
    Public DigitosMayores(6) As Boolean

    ''' <summary>
    ''' Property wrapper over DigitosMayores(0); the other five properties follow the same pattern
    ''' for indexes 1 to 5.
    ''' </summary>
    Public Property DigitosMayor1() As Boolean
        Get
            Return DigitosMayores(0)
        End Get
        Set(ByVal Value As Boolean)
            DigitosMayores(0) = Value
        End Set
    End Property

    Public Property DigitosMayor2() As Boolean
        Get
            Return DigitosMayores(1)
        End Get
        Set(ByVal Value As Boolean)
            DigitosMayores(1) = Value
        End Set
    End Property

    Public Property DigitosMayor3() As Boolean
        Get
            Return DigitosMayores(2)
        End Get
        Set(ByVal Value As Boolean)
            DigitosMayores(2) = Value
        End Set
    End Property

    Public Property DigitosMayor4() As Boolean
        Get
            Return DigitosMayores(3)
        End Get
        Set(ByVal Value As Boolean)
            DigitosMayores(3) = Value
        End Set
    End Property

    Public Property DigitosMayor5() As Boolean
        Get
            Return DigitosMayores(4)
        End Get
        Set(ByVal Value As Boolean)
            DigitosMayores(4) = Value
        End Set
    End Property

    Public Property DigitosMayor6() As Boolean
        Get
            Return DigitosMayores(5)
        End Get
        Set(ByVal Value As Boolean)
            DigitosMayores(5) = Value
        End Set
    End Property

    Public Sub New()

    End Sub
    Public Sub New(ByVal data As DataRow)
        ' Leaves population from the row to the ClassEntityInfo constructor.
        MyBase.New(data)
    End Sub
    Public Overrides Sub Fill(ByVal ParamArray PrimaryKey() As Object)
        Dim b As New EjercicioContable
        ' Only the first key value is used, as the ID passed to SelOnPrimaryKey.
        Dim Tbl As DataTable = b.SelOnPrimaryKey(PrimaryKey(0))
        If Tbl.Rows.Count > 0 Then
            ' Delegates to the DataRow overload of Fill with the first matching row.
            Fill(Tbl.Rows(0))
        Else
            ' When no row matches, an application error is raised with the quoted ID.
            ApplicationService.GenerateError("El Ejercicio {0} no existe.", Quoted(CStr(PrimaryKey(0))))
        End If
    End Sub
End Class
