''' <summary>
''' The settlement of the agents' commissions, run by 205's LiquidRepres on the invoice lines' agents
''' the user checks (FacturaVentaRepresentante, by MarcaRepresentante): one settlement per agent
''' (LiquidacionRepresentante). Settled by invoice (parameter LIQREPRES), a line is settled whole, its
''' commission at once; settled by collection, each run settles what the line still has pending
''' (ImpALiquidar) and the line is settled once its whole commission is. The screen runs its undoing
''' on an instance, so the class holds the tasks only: its rows are LiquidacionRepresentante's.
''' </summary>
Public Class Liquidacion

    ''' <summary>
    ''' Settles the given lines (MarcaRepresentante, IDRepresentante and, settled by collection,
    ''' ImpALiquidar): a settlement for each agent, dated today, for the sum of its lines; each line
    ''' takes its IDLiquidacion and its settled amount. Returns the lines settled with their
    ''' IDLiquidacion, from which the screen prints the settlements.
    ''' </summary>
    <Task()> Public Shared Function LiquidarRepresentante(ByVal data As DataTable, ByVal services As ServiceProvider) As DataTable
        If data Is Nothing OrElse data.Rows.Count = 0 Then Return data
        Dim porFactura As Boolean = New Parametro().LiquidacionRepresentante()
        Dim fvr As New FacturaVentaRepresentante
        Dim liq As New LiquidacionRepresentante
        Dim dtLiquidacion As DataTable = liq.AddNew()
        Dim dtLineas As DataTable = Nothing
        Dim liquidaciones As New Dictionary(Of String, DataRow)

        For Each dr As DataRow In data.Rows
            Dim dtLinea As DataTable = fvr.SelOnPrimaryKey(dr("MarcaRepresentante"))
            If dtLinea.Rows.Count = 0 Then Continue For
            Dim linea As DataRow = dtLinea.Rows(0)
            Dim comision As Double = Nz(linea("Comision"), 0)
            Dim importe As Double
            If porFactura Then
                If Length(linea("IDLiquidacion")) > 0 Then Continue For
                importe = comision - Nz(linea("ImporteLiquidado"), 0)
            Else
                importe = Nz(dr("ImpALiquidar"), 0)
                If importe = 0 Then Continue For
            End If

            Dim idRepresentante As String = Nz(linea("IDRepresentante"), String.Empty)
            Dim cabecera As DataRow = Nothing
            If Not liquidaciones.TryGetValue(idRepresentante, cabecera) Then
                cabecera = dtLiquidacion.NewRow
                cabecera("IDLiquidacion") = AdminData.GetAutoNumeric
                cabecera("IDRepresentante") = linea("IDRepresentante")
                cabecera("FechaLiquidacion") = Date.Today
                cabecera("ImporteLiquidacion") = 0
                dtLiquidacion.Rows.Add(cabecera)
                liquidaciones(idRepresentante) = cabecera
            End If
            cabecera("ImporteLiquidacion") = cabecera("ImporteLiquidacion") + importe

            linea("IDLiquidacion") = cabecera("IDLiquidacion")
            linea("ImporteLiquidado") = Nz(linea("ImporteLiquidado"), 0) + importe
            If porFactura OrElse linea("ImporteLiquidado") >= comision Then
                linea("EstadoComision") = enumfvlEstadoComision.fvlLiquidado
            End If
            If dtLineas Is Nothing Then dtLineas = dtLinea.Clone
            dtLineas.ImportRow(linea)
        Next

        If dtLineas Is Nothing Then Return data.Clone
        liq.Update(dtLiquidacion)
        fvr.Update(dtLineas)
        Return dtLineas
    End Function

    ''' <summary>
    ''' Undoes the settlement of the given lines (MarcaRepresentante): each line loses its
    ''' IDLiquidacion and settled amount and is pending again; a settlement left with no line is
    ''' deleted, the others keep the amount of the lines still in them.
    ''' </summary>
    <Task()> Public Sub AnularLiquidacion(ByVal data As DataTable, ByVal services As ServiceProvider)
        If data Is Nothing OrElse data.Rows.Count = 0 Then Exit Sub
        Dim fvr As New FacturaVentaRepresentante
        Dim liq As New LiquidacionRepresentante
        Dim afectadas As New List(Of Object)

        For Each dr As DataRow In data.Rows
            Dim dtLinea As DataTable = fvr.SelOnPrimaryKey(dr("MarcaRepresentante"))
            If dtLinea.Rows.Count = 0 OrElse Length(dtLinea.Rows(0)("IDLiquidacion")) = 0 Then Continue For
            Dim linea As DataRow = dtLinea.Rows(0)
            If Not afectadas.Contains(linea("IDLiquidacion")) Then afectadas.Add(linea("IDLiquidacion"))
            linea("IDLiquidacion") = DBNull.Value
            linea("ImporteLiquidado") = 0
            linea("EstadoComision") = enumfvlEstadoComision.fvlNoLiquidado
            fvr.Update(dtLinea)
        Next

        For Each idLiquidacion As Object In afectadas
            Dim dtCabecera As DataTable = liq.SelOnPrimaryKey(idLiquidacion)
            If dtCabecera.Rows.Count = 0 Then Continue For
            Dim dtResto As DataTable = fvr.Filter(New NumberFilterItem("IDLiquidacion", idLiquidacion))
            If dtResto.Rows.Count = 0 Then
                liq.Delete(dtCabecera)
            Else
                dtCabecera.Rows(0)("ImporteLiquidacion") = (From r As DataRow In dtResto.Rows Select CDbl(Nz(r("ImporteLiquidado"), 0))).Sum()
                liq.Update(dtCabecera)
            End If
        Next
    End Sub
End Class
