Partial Public Class AlbaranVentaLinea

    ''' <summary>The article a code typed on a sales line stands for (empty IDArticulo: none), and whether the code was one of its serial numbers.</summary>
    <Serializable()> _
    Public Class DataBuscarArt
        Public IDArticulo As String
        Public NSerie As Boolean
    End Class

    ''' <summary>
    ''' The article a code typed at the till or on a sales line names: the article of that id, else
    ''' the article with that bar code, else the article a customer calls by that reference, else the
    ''' article that has that serial number (NSerie True: the code is the unit's serial number). None
    ''' found: an empty IDArticulo, which the screens read as "not found".
    ''' </summary>
    <Task()> Public Shared Function BuscarArticulo(ByVal data As String, ByVal services As ServiceProvider) As DataBuscarArt
        Dim result As New DataBuscarArt
        If Length(data) = 0 Then Return result

        Dim dt As DataTable = New Articulo().SelOnPrimaryKey(data)
        If dt.Rows.Count = 0 Then
            dt = New ArticuloCodigoBarras().Filter(New StringFilterItem("CodigoBarras", FilterOperator.Equal, data))
        End If
        If dt.Rows.Count = 0 Then
            dt = New ArticuloCliente().Filter(New StringFilterItem("RefCliente", FilterOperator.Equal, data))
        End If
        If dt.Rows.Count = 0 Then
            dt = New ArticuloNSerie().Filter(New StringFilterItem("NSerie", FilterOperator.Equal, data))
            result.NSerie = dt.Rows.Count > 0
        End If
        If dt.Rows.Count > 0 Then result.IDArticulo = dt.Rows(0)("IDArticulo") & String.Empty
        Return result
    End Function

End Class
