' Opens the form for a program ID with a filter and optional parameters, first closing that form
' if it is already open.
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine.UI

Module General

    Sub CargarMantenimiento(ByVal strIDPrograma As String, ByVal ofilter As Engine.Filter, Optional ByVal parametros As String = Nothing)
        If ExpertisApp.IsFormOpen(strIDPrograma) Then
            ExpertisApp.CloseForm(strIDPrograma)
        End If
        ' The final argument is always passed as Nothing.
        ExpertisApp.OpenForm(strIDPrograma, ofilter, parametros, Nothing)
    End Sub

End Module
