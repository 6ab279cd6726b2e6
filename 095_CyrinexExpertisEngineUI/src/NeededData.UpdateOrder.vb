Partial Public Class NeededData

    ''' <summary>
    ''' Where a data item is saved among the form's others (ascending UpdateOrder): previous
    ''' before them (the vineyard projects' works, whose resources name them), then the default.
    ''' </summary>
    Public Enum eUpdateOrder
        previous = -1
        [default] = 0
    End Enum

End Class
