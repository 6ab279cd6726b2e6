Partial Public Class ActualizacionStocks

    ''' <summary>
    ''' The table a line carries as XML (its lots or serial numbers, written with their schema by
    ''' DataTable.WriteXml): the first table read from it; Nothing when the XML holds none.
    ''' </summary>
    Private Shared Function XmlToDataTable(ByVal xml As String) As DataTable
        Dim ds As New DataSet
        ds.ReadXml(New System.IO.StringReader(xml), XmlReadMode.Auto)
        If ds.Tables.Count = 0 Then Return Nothing
        Dim dt As DataTable = ds.Tables(0)
        ds.Tables.Remove(dt)
        Return dt
    End Function

End Class
