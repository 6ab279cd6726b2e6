' Plain data holders: DataTurnoInfo carries one record's type id, start and end times, a
' day-change flag, a duration and an optional DataTable of lines, and DataTurnosInfo groups such
' records in a string-keyed dictionary. Neither class computes or checks anything; callers fill
' and read the values.
Option Compare Text

Imports System.Data
Imports Cyrinex.Expertis.Engine.DAL

Public Class DataTurnosInfo
    ''' <summary>
    ''' Option Compare Text does not reach this dictionary, whose default comparer keeps keys
    ''' case-sensitive, so "A" and "a" are separate entries and adding an existing key throws.
    ''' </summary>
    Public turnoInfo As New Dictionary(Of String, DataTurnoInfo)

End Class

Public Class DataTurnoInfo
    Private _idTipoTurno As String
    Private _fechaInicio As DateTime
    Private _fechaFin As DateTime
    Private _hayCambioDia As Boolean
    Private _duracion As Double
    Private _turnoLineas As DataTable

    ''' <summary>
    ''' Leaves every field at its default: Nothing, DateTime.MinValue, False and 0.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Sets five values through the properties; TurnoLineas is not a parameter and stays Nothing
    ''' until assigned.
    ''' </summary>
    Public Sub New(ByVal idTipoTurno As String, ByVal fechaInicio As DateTime, ByVal fechaFin As DateTime, _
        ByVal hayCambioDia As Boolean, ByVal duracion As Double)
        Me.IdTipoTurno = idTipoTurno
        Me.FechaInicio = fechaInicio
        Me.FechaFin = fechaFin
        Me.HayCambioDia = hayCambioDia
        Me.Duracion = duracion
    End Sub

    Public Property IdTipoTurno() As String
        Get
            Return _idTipoTurno
        End Get
        Set(ByVal Value As String)
            _idTipoTurno = Value
        End Set
    End Property

    Public Property FechaInicio() As DateTime
        Get
            Return _fechaInicio
        End Get
        Set(ByVal Value As DateTime)
            _fechaInicio = Value
        End Set
    End Property

    Public Property FechaFin() As DateTime
        Get
            Return _fechaFin
        End Get
        Set(ByVal Value As DateTime)
            _fechaFin = Value
        End Set
    End Property

    Public Property HayCambioDia() As Boolean
        Get
            Return _hayCambioDia
        End Get
        Set(ByVal Value As Boolean)
            _hayCambioDia = Value
        End Set
    End Property

    Public Property Duracion() As Double
        Get
            Return _duracion
        End Get
        Set(ByVal Value As Double)
            _duracion = Value
        End Set
    End Property

    Public Property TurnoLineas() As DataTable
        Get
            Return _turnoLineas
        End Get
        Set(ByVal Value As DataTable)
            _turnoLineas = Value
        End Set
    End Property
End Class
