' Maintains a property record for a document type. Each time the record or its document type
' changes, it reloads the candidate parent properties, and a document type change also suggests a
' default URL number. Both helpers act only when the document type and property code are both
' filled in. Text comparison makes string checks such as the grid search key case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.GD
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessEnum

Public Class MntoPropiedad
    Inherits Engine.UI.SimpleMnto
    Private Sub ObtenerPropiedadesMadre()
        If Length(AdvIDTipoDocumento.Value) > 0 And Length(CntPropiedad.Text) > 0 Then
            Dim dt As DataTable

            Dim oFilter As New Filter
            oFilter.Add("IDTipoDocumento", FilterOperator.Equal, AdvIDTipoDocumento.Value)
            ' Only properties of the same document type whose code is below the current one are
            ' offered as parents.
            oFilter.Add("IDPropiedad", FilterOperator.LessThan, CntPropiedad.Text)
            dt = (New DcmPropiedad).Filter(oFilter)

            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                CmbIDPropiedadMadre.DataSource = dt
            Else
                ' An empty result clears the combo so no stale parents remain.
                CmbIDPropiedadMadre.DataSource = Nothing
            End If
        End If
    End Sub
    Private Sub URLPorDefecto()
        ' Stays 1 when either field is blank.
        Dim intMaxURL As Integer = 1

        If Length(AdvIDTipoDocumento.Value) > 0 And Length(CntPropiedad.Text) > 0 Then
            Dim oDcmPropiedad As New DcmPropiedad
            Dim ot As New DcmPropiedad.DataMaxURL(CntPropiedad.Text, AdvIDTipoDocumento.Value)

            intMaxURL = Engine.UI.ExpertisApp.ExecuteTask(Of DcmPropiedad.DataMaxURL, Integer)(AddressOf oDcmPropiedad.GetMaxURL, ot)

        End If

        TxtURL.Text = intMaxURL
    End Sub
    

    Private Sub MntoPropiedad_Navigated(ByVal sender As Object, ByVal e As Engine.UI.NavigatedEventArgs) Handles MyBase.Navigated
        ObtenerPropiedadesMadre()

    End Sub

    Private Sub GridPropiedadValor_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles GridPropiedadValor.AdvSearchSetPredefinedFilter
        If e.Key = "ValorMadre" Then
            ' Limits the value search to values of the row's selected parent property.
            e.Filter.Add("IdPropiedad", FilterOperator.Equal, CurrentRow("IdPropiedadMadre"))
        End If

    End Sub

    Private Sub FwiIdTipoDocumento_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvIDTipoDocumento.SelectionChanged
        ObtenerPropiedadesMadre()
        URLPorDefecto()
    End Sub

End Class
