Partial Public Class AlbaranCompraLinea

    ''' <summary>The article a code typed on a purchase line stands for (empty IDArticulo: none).</summary>
    <Serializable()> _
    Public Class DataBuscarArt
        Public IDArticulo As String
    End Class

    ''' <summary>
    ''' The article a purchase line's typed code names, when the code is not an article id from
    ''' the list: the article of that id, else the article with that bar code, else the article a
    ''' supplier calls by that reference. None found: an empty IDArticulo, which the screens read
    ''' as "not found".
    ''' </summary>
    <Task()> Public Shared Function BuscarArticulo(ByVal data As String, ByVal services As ServiceProvider) As DataBuscarArt
        Dim result As New DataBuscarArt
        If Length(data) = 0 Then Return result

        Dim dt As DataTable = New Articulo().SelOnPrimaryKey(data)
        If dt.Rows.Count = 0 Then
            dt = New ArticuloCodigoBarras().Filter(New StringFilterItem("CodigoBarras", FilterOperator.Equal, data))
        End If
        If dt.Rows.Count = 0 Then
            dt = New ArticuloProveedor().Filter(New StringFilterItem("RefProveedor", FilterOperator.Equal, data))
        End If
        If dt.Rows.Count > 0 Then result.IDArticulo = dt.Rows(0)("IDArticulo") & String.Empty
        Return result
    End Function

End Class
