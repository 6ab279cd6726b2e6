' Reports whether any element of AList matches strArt by AreEquals; Nothing or empty lists give
' False.
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Module GeneralCalidad

#Region " Funcion"

#End Region

    Public Function InAList(ByVal strArt As String, ByVal AList As ArrayList) As Boolean
        Dim IsIn As Boolean = False

        If Not AList Is Nothing AndAlso AList.Count > 0 Then
            For Each str As Object In AList
                ' Scanning continues after a match; IsIn only turns True.
                If AreEquals(str, strArt) Then IsIn = True
            Next
        End If

        Return IsIn
    End Function
End Module
