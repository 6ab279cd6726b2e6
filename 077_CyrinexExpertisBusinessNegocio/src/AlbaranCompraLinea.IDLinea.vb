Partial Public Class AlbaranCompraLinea

    ''' <summary>The key of a new purchase note line (a line split by serial numbers).</summary>
    <Task()> Public Shared Function GetIDAlbaranLinea(ByVal data As Object, ByVal services As ServiceProvider) As Integer
        Return AdminData.GetAutoNumeric
    End Function

End Class
