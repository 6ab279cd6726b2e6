' Opens the article form filtered on IDArticulo. Any open instance is closed first, so the form
' reopens on the requested article instead of keeping its earlier record.
Option Strict On
Option Explicit On
Imports Cyrinex.Expertis.Engine

Friend Module GeneralPlanifCompra

    Public Sub AbrirArticulo(ByVal strIDArticulo As String)

        Dim strEntityName As String
        Dim strFilterName As String = "IDArticulo"

        ' An empty article ID opens nothing.
        If Length(strIDArticulo) > 0 Then
            strEntityName = "MARTICULO"
            If UI.ExpertisApp.IsFormOpen(strEntityName) Then
                UI.ExpertisApp.CloseForm(strEntityName)
            End If
            UI.ExpertisApp.OpenForm(strEntityName, New StringFilterItem(strFilterName, strIDArticulo), Nothing, Nothing)
        End If
    End Sub
End Module
