' A time span from StartDate up to EndDate, ordered by start date, whose Friend links let Lapses
' chain it into a list.
#Region "Options"

Option Strict On
Option Explicit On
Option Infer Off

#End Region

#Region "Imports"

Imports System

#End Region


#Region "Delegados"
Public Delegate Sub LapseProcedure(ByVal objLapse As Lapse)
#End Region

#Region "Clase Lapse"
Public Class Lapse
    Implements System.IComparable
    Public StartDate As Date
    Public EndDate As Date

    'se le hace amigo a Lapses, para no exponerlos demasiado
    Friend [Next] As Lapse
    Friend Previous As Lapse
    Friend Atached As Boolean


    Public Sub New(ByVal StartDate As Date, ByVal EndDate As Date)
        Me.StartDate = StartDate

        ' An end before the start is moved one day later; e.g. a start of 22:00 and an end of
        ' 02:00 on the same date give an end of 02:00 the next day.
        If EndDate < StartDate Then
            EndDate = EndDate.AddDays(1)
        End If

        Me.EndDate = EndDate
    End Sub

#Region "Membres de IComparable"

    ''' <summary>
    ''' Pensado para lapsos positivos
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function CompareTo(ByVal obj As Object) As Integer Implements System.IComparable.CompareTo
        Return Me.StartDate.CompareTo(CType(obj, Lapse).StartDate)
    End Function

#End Region
End Class
#End Region
