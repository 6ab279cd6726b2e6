' Whenever the screen navigates, copies the current record's IDZonaEspecifica into the grid
' column's default value, so new grid rows get the zone being shown.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI

Public Class BdgFincaZonaEspecifica

#Region "Métodos Subs Privados"

    Private Sub CargarZonaEspecificaEnGrid()
        ' If the field is Nothing, the earlier default stays in place and is not cleared.
        If CurrentRow("IDZonaEspecifica") IsNot Nothing Then
            fwiGridFincaZonaEsp.Columns("IDZonaEspecifica").DefaultValue = CurrentRow("IDZonaEspecifica")
        End If
    End Sub

    ''' <summary>Inicia los subprocesos de carga de la pantalla. </summary>
    Private Sub BdgFincaZonaEspecifica_Navigated(ByVal sender As Object, ByVal e As NavigatedEventArgs) Handles Me.Navigated
        CargarZonaEspecificaEnGrid()
    End Sub

#End Region

End Class
