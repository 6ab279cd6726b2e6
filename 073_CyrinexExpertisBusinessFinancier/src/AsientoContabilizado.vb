' Keeps a list of distinct (IDEjercicio, NAsiento) pairs. Add stores a pair only when no equal
' pair is present, Contains tests for one, and Count and Lista expose the result. Contains, Add
' and Count each create the list on first use. Because of Option Compare Text, the IDEjercicio
' comparison ignores case, so 'ab' and 'AB' count as the same exercise.
Option Compare Text

Imports System.Collections.Generic

Public Class AsientoContabilizado

    Private mLista As List(Of DataIDAsiento)

    Public Function Contains(ByVal data As DataIDAsiento) As Boolean

        If mLista Is Nothing Then mLista = New List(Of DataIDAsiento)
        ' This is a linear scan; a match needs both fields to be equal.
        Dim oDataID As DataIDAsiento = (From elem As DataIDAsiento In mLista _
                                 Where _
                                    elem.IDEjercicio = data.IDEjercicio AndAlso _
                                    elem.NAsiento = data.NAsiento _
                                 Select elem).FirstOrDefault

        Return oDataID IsNot Nothing
    End Function

    Public Function Add(ByVal data As DataIDAsiento)

        If mLista Is Nothing Then mLista = New List(Of DataIDAsiento)

        Dim oDataID As DataIDAsiento = (From elem As DataIDAsiento In mLista _
                                 Where _
                                    elem.IDEjercicio = data.IDEjercicio AndAlso _
                                    elem.NAsiento = data.NAsiento _
                                 Select elem).FirstOrDefault

        If oDataID Is Nothing Then
            ' A new DataIDAsiento with copied values is stored, so later changes to the caller's
            ' object do not alter the list.
            oDataID = New DataIDAsiento(data.IDEjercicio, data.NAsiento)

            mLista.Add(oDataID)
        End If
    End Function

    Public Function Count() As Integer

        If mLista Is Nothing Then mLista = New List(Of DataIDAsiento)

        Return mLista.Count

    End Function

    ''' <summary>
    ''' Returns the live list itself, or Nothing if Contains, Add or Count has not run yet.
    ''' </summary>
    Public Function Lista() As List(Of DataIDAsiento)
        Return mLista
    End Function

End Class

Public Class DataIDAsiento
    Public IDEjercicio As String
    Public NAsiento As Integer

    Public Sub New(ByVal IDEjercicio As String, ByVal NAsiento As Integer)
        Me.IDEjercicio = IDEjercicio
        Me.NAsiento = NAsiento
    End Sub
End Class
