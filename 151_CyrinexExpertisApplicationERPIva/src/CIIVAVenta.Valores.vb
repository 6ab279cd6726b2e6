Partial Public Class CIIVAVenta

    ''' <summary>
    ''' The filter's starting values: those the program was opened with (LoadParams: dates, CEE,
    ''' foreign, declared, declaration number and year) and nothing else, so a cleared filter shows
    ''' them again.
    ''' </summary>
    Protected Overridable Sub LoadValuesInit()
        If mFechaDesdeInit.HasValue Then clbFechaDesde.Value = mFechaDesdeInit.Value
        If mFechaHastaInit.HasValue Then clbFechaHasta.Value = mFechaHastaInit.Value
        If mCEE.HasValue Then cboCEE.Value = mCEE.Value
        If mExtranjero.HasValue Then cboExtranjero.Value = mExtranjero.Value
        If mDeclarado.HasValue Then cboDeclarado.Value = mDeclarado.Value
        If mAñoDeclaracionIVAInit.HasValue Then cboAñoDeclaracionIVA.Value = mAñoDeclaracionIVAInit.Value
        If mNDeclaracionIVAInit.HasValue Then cboNDeclaracionIVA.Value = mNDeclaracionIVAInit.Value
    End Sub

End Class
