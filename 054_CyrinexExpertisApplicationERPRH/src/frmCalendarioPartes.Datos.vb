Partial Public Class frmCalendarioPartes

    ''' <summary>
    ''' The days of the employee's sick leaves (vRHOperarioIT), one row a day from the leave's start
    ''' to its end (an open leave, to today), as the calendar reads them: the employee
    ''' (IDOperario), the day (FechaIT), the kind of leave with its description and colour (IDTipoIT,
    ''' DescTipoIT, Color), the kind of day (IDTipoDia, a working day) and the leave's start
    ''' (FechaInicioIT, which sets the month the calendar opens on).
    ''' </summary>
    Protected Overridable Function PrepararDatosCalendario() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("IDOperario", GetType(String))
        dt.Columns.Add("FechaIT", GetType(Date))
        dt.Columns.Add("IDTipoIT", GetType(String))
        dt.Columns.Add("DescTipoIT", GetType(String))
        dt.Columns.Add("Color", GetType(Integer))
        dt.Columns.Add("IDTipoDia", GetType(Integer))
        dt.Columns.Add("FechaInicioIT", GetType(Date))
        dt.Columns.Add("IDOperarioIT", GetType(Integer))

        Dim its As DataTable = New BE.DataEngine().Filter("vRHOperarioIT", New StringFilterItem("IDOperario", mIDOperario), , "FechaInicioIT")
        Dim tipos As DataTable = New Cyrinex.Expertis.Business.RH.RHTipoIT().Filter(CType(Nothing, IFilter), Nothing, Nothing)
        For Each it As DataRow In its.Rows
            If IsDBNull(it("FechaInicioIT")) Then Continue For
            Dim inicio As Date = CDate(it("FechaInicioIT")).Date
            Dim fin As Date = If(IsDBNull(it("FechaFinIT")), Date.Today, CDate(it("FechaFinIT")).Date)
            Dim color As Object = DBNull.Value
            Dim tipo() As DataRow = tipos.Select(New StringFilterItem("IDTipoIT", it("IDTipoIT") & String.Empty).Compose(New AdoFilterComposer))
            If tipo.Length > 0 Then color = tipo(0)("Color")
            Dim dia As Date = inicio
            While dia <= fin
                dt.Rows.Add(it("IDOperario"), dia, it("IDTipoIT"), it("DescTipoIT"), color, CInt(Cyrinex.Expertis.Application.ERP.XCalendar.General.enMenuActionDia.maNormal), inicio, it("IDOperarioIT"))
                dia = dia.AddDays(1)
            End While
        Next
        Return dt
    End Function

End Class
