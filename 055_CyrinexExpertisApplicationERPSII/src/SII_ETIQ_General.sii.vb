Partial Public Class SII_ETIQ_General

    ''' <summary>
    ''' Date the SII came into force (1 July 2017): the collections query starts its invoice dates there.
    ''' </summary>
    Public Shared FECHA_IMPLANTACION As Date = New Date(2017, 7, 1)

End Class
