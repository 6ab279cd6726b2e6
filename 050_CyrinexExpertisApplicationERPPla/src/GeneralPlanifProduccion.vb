' Opens planning forms through ExpertisApp, closing any instance already open so that each call
' reopens the form with the new parameters or article filter.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Module GeneralPlanifProduccion

    Public Sub AbrirMrpCompras(ByVal params As Hashtable)

        Dim formId As String = "MPLANCO"
        ' Closing first makes the new params take effect instead of leaving the old open form in
        ' place.
        If ExpertisApp.IsFormOpen(formId) Then
            ExpertisApp.CloseForm(formId)
        End If

        ExpertisApp.OpenForm(formId, Nothing, params, Nothing)
    End Sub

    Public Sub AbrirArticulo(ByVal strIDArticulo As String)
        Dim strFORMULARIO As String

        ' Only a non-empty article ID opens the article form; otherwise the call does nothing.
        If Length(strIDArticulo) > 0 Then

            strFORMULARIO = "MARTICULO"
            If ExpertisApp.IsFormOpen(strFORMULARIO) Then ExpertisApp.CloseForm(strFORMULARIO)
            ExpertisApp.OpenForm(strFORMULARIO, New StringFilterItem("IDArticulo", strIDArticulo), Nothing, Nothing)
        End If
    End Sub

End Module
