Option Compare Text

Partial Public Class AlbaranVentaLinea

    ''' <summary>The key of a new sales note line (a line split by serial numbers in 001's line screen).</summary>
    <Task()> Public Shared Function GetIDAlbaranLinea(ByVal data As Object, ByVal services As ServiceProvider) As Integer
        Return AdminData.GetAutoNumeric
    End Function

End Class
