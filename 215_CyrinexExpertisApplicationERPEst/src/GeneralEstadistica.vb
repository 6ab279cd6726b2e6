' Holds report-grouping state shared by the statistics forms: the report-type table, the two
' chosen groupings, and a lookup of that table's rows by type.
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.UI
Module GeneralEstadistica
    Public mAgrupacion1 As String
    Public mAgrupacion2 As String
    Public dtTiposInformes As DataTable


    Public Function ObtenerIDConTipo(ByVal vCampo As String) As System.Data.DataRow()
        Dim wf As New Filter
        wf.Add("Tipo", FilterOperator.Equal, vCampo)
        ' The filter becomes an ADO expression for DataTable.Select, which returns an empty array
        ' when no row matches.
        Return dtTiposInformes.Select(wf.Compose(New AdoFilterComposer))
    End Function
End Module
