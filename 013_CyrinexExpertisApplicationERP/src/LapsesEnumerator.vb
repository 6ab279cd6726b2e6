' Walks a Lapses list node by node, starting from its first lapse.
#Region "Options"

Option Strict On
Option Explicit On
Option Infer Off

#End Region

#Region "Imports"

Imports System.Collections


#End Region

#Region "Clase LapsesEnumerator"
Public Class LapsesEnumerator
    Implements IEnumerator

    Private mLapses As Lapses
    Private mCurrent As Lapse


    Public ReadOnly Property Current() As Object Implements IEnumerator.Current
        Get

            Return mCurrent
        End Get
    End Property

    Function MoveNext() As Boolean Implements IEnumerator.MoveNext

        ' Nothing means not started, so the first call loads mFirst; reaching the end also leaves
        ' Nothing, so a further call starts over at the first lapse.
        If mCurrent Is Nothing Then
            Reset()
        Else
            mCurrent = mCurrent.Next
        End If

        Return Not (mCurrent Is Nothing)
    End Function

    Sub Reset() Implements IEnumerator.Reset

        mCurrent = mLapses.mFirst

    End Sub

    Public Sub New(ByVal Lapses As Lapses)
        mLapses = Lapses
    End Sub
End Class
#End Region
