' Holds named lookup lists in memory, each mapping an uppercased element code to a non-negative
' integer. LoadList fills a list from DataTable rows through AddElementAtList, GetList and
' ListCount read it back, and Clear drops every list.
Option Compare Text
Imports Cyrinex.Expertis.Engine.[Global]

Public Class ListasSII
    ''' <summary>
    ''' Keyed by uppercased list ID; each value is an inner Hashtable of element code to Integer.
    ''' </summary>
    Protected L As New Hashtable

    Public Sub AddElementAtList(ByVal IDLista As String, ByVal IDElement As String, ByVal Value As Integer)
        If Length(IDLista) > 0 AndAlso Length(IDElement) > 0 AndAlso Value >= 0 Then
            IDLista = UCase(IDLista)
            IDElement = UCase(IDElement)

            If Not L.ContainsKey(IDLista) Then
                L(IDLista) = New Hashtable
            End If

            Dim h As Hashtable
            h = L(IDLista)

            ' The first value stored for a code wins: adding "A" with 2, then "A" with 5, keeps 2.
            If Not h.ContainsKey(IDElement) Then
                h(IDElement) = Value
            End If

        End If
    End Sub

    Public Function GetList(ByVal IDLista As String) As Hashtable
        If Length(IDLista) > 0 Then
            IDLista = UCase(IDLista)

            If Not L(IDLista) Is Nothing Then
                GetList = L(IDLista)
            Else
            End If
        Else
        End If
    End Function

    Public Function LoadList(ByVal IDLista As String, ByVal dt As DataTable) As Hashtable
        If Length(IDLista) > 0 Then
            IDLista = UCase(IDLista)

            For Each row As DataRow In dt.Rows
                ' A row for which Nz yields -1 fails the Value >= 0 check and is skipped.
                Me.AddElementAtList(IDLista, UCase(row("IDCodigo") & String.Empty), Nz(row("SIIValorEnum"), -1))
            Next
        End If
    End Function

    Public Function ListCount(ByVal IDLista As String) As Integer
        If Length(IDLista) > 0 Then
            IDLista = UCase(IDLista)

            If Not L(IDLista) Is Nothing Then
                ' An unknown list leaves the result at 0.
                ListCount = L(IDLista).Count
            Else
            End If
        Else
        End If
    End Function

    Public Sub Clear()
        Me.L.Clear()
    End Sub

End Class
