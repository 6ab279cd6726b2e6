''' <summary>
''' Declares the enumAction codes Propuesta, Cierre and ContabilizarCierre with fixed,
''' non-consecutive values.
''' </summary>
Module General

    Public Enum enumAction
        Propuesta = 1003
        Cierre = 1004
        ContabilizarCierre = 1007

    End Enum

End Module
