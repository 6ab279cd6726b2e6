Partial Class DSTClavesImplicadas

    Partial Public Class CAMPOSDataTable

    End Class

End Class
