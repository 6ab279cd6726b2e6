Partial Public Class CtlPagoReten

    ''' <summary>
    ''' The starting filter, as the collections' statistics sets it (CtlCobroReten): due dates from 1
    ''' January of the previous year on, unless the program was opened with its own dates
    ''' (LoadParams), which it takes.
    ''' </summary>
    Protected Overridable Sub LoadInitFilter()
        clbFechaDesde.Value = New DateTime(Year(Today) - 1, 1, 1)
        If mFechaDesdeInit.HasValue Then clbFechaDesde.Value = mFechaDesdeInit
        If mFechaHastaInit.HasValue Then clbFechaHasta.Value = mFechaHastaInit
    End Sub

End Class
