' Maintenance grid for EMCS codes that shows only disease codes, fills the TipoCodigo column's
' value list from the enum, and blocks edits to IDCodigo and TipoCodigo once a saved row holds a
' value there; Option Compare Text makes the column-key matching case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Extenders.Helper
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.EMCS

Namespace Expertis.Application.ERP.EMCS
Public Class MntoCodigosEMCS

    Private Sub MntoCodigosEMCS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim vFilter As Cyrinex.Expertis.Engine.Filter
        vFilter = New Cyrinex.Expertis.Engine.Filter
        vFilter.Add("TipoCodigo", FilterOperator.Equal, enumTipoCodigoEMCS.CodigoEnfermedad)
        ' Setting the filter here fixes the rows the form loads to CodigoEnfermedad.
        Me.FilterCriteria = vFilter
        EnumData.PopulateValueList("enumTipoCodigoEMCS", Grid.Columns("TipoCodigo"))
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Dim column As String
        column = e.Column.Key

        Select Case column
            Case "IDCodigo", "TipoCodigo"
                ' Editing goes ahead on the new-row line (Row = -1) or when the cell's length is
                ' zero; e.g. an existing row whose IDCodigo has length 2 gets Cancel = True.
                e.Cancel = Not (Grid.Row = -1 OrElse Length(Grid.Value(e.Column.Key)) <= 0)
        End Select
    End Sub
End Class
End Namespace
