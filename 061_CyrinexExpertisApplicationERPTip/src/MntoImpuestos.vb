' Grid maintenance for tax records. On load it fills the AplicarSobre column's value list. When
' the CCSoportado or CCRepercutido predefined search filter is applied, it narrows the results to
' the default accounting year for today's date, compared case-insensitively under Option Compare
' Text.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine.BE

Public Class MntoImpuestos
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    Private Sub MntoImpuestos_Load(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) _
                                Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadEnums()
        End If
    End Sub

    Private Sub LoadEnums()
        EnumData.PopulateValueList("AplicarSobre", Me.Grid.Columns("AplicarSobre"))
    End Sub
    Private Sub Grid_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles Grid.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "CCSoportado", "CCRepercutido"
                ' Asks for the default accounting year for today's date; an empty result means
                ' none was found, so no IDEjercicio filter is added.
                Dim id As String = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, Today)
                If Length(id) > 0 Then e.Filter.Add("IDEjercicio", id)
        End Select
    End Sub
End Class
