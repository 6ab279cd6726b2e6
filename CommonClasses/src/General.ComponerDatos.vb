Partial Public Class General

    ''' <summary>
    ''' Fills a grid with the rows of its entity (its EntityName), those of the model given where
    ''' the entity keeps one per model (an IDModelo column); 034's file parameters dialog.
    ''' </summary>
    Public Shared Sub ComponerDatos(ByVal IDModelo As String, ByVal grid As Cyrinex.Expertis.Engine.UI.Grid)
        Dim bo As BusinessHelper = BusinessHelper.CreateBusinessObject(grid.EntityName)
        Dim dt As DataTable = bo.Filter(CType(Nothing, Cyrinex.Expertis.Engine.IFilter))
        If dt.Columns.Contains("IDModelo") Then dt = bo.Filter(New Cyrinex.Expertis.Engine.StringFilterItem("IDModelo", IDModelo))
        grid.DataSource = dt
    End Sub

End Class
