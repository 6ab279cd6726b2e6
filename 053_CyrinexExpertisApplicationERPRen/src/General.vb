''' <summary>
''' Shared helpers of the profitability screens (053), as the other screen parts hold their own
''' General module.
''' </summary>
Public Module General

    ''' <summary>
    ''' The period the profitability screens' date filter starts with: the dates of the default
    ''' accounting year (book A) that holds the given date, today when the date is unset (Nothing,
    ''' Date.MinValue). Nothing when no default year holds it, so the screens leave both boxes empty.
    ''' </summary>
    Public Function GetPeriodoFechasFiltroPredeterminado(ByVal Fecha As Date) As DataPeriodoFechas
        Dim strIDEjercicio As String = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf Cyrinex.Expertis.Business.Financiero.EjercicioContable.PredeterminadoSiExiste, Fecha)
        If Length(strIDEjercicio) = 0 Then Return Nothing

        Dim dtEjercicio As DataTable = New Cyrinex.Expertis.Business.Financiero.EjercicioContable().SelOnPrimaryKey(strIDEjercicio)
        If dtEjercicio Is Nothing OrElse dtEjercicio.Rows.Count = 0 Then Return Nothing

        Dim objPeriodo As New DataPeriodoFechas
        objPeriodo.FechaDesde = Nz(dtEjercicio.Rows(0)("FechaDesde"), Date.MinValue)
        objPeriodo.FechaHasta = Nz(dtEjercicio.Rows(0)("FechaHasta"), Date.MinValue)
        Return objPeriodo
    End Function

End Module
