''' <summary>
''' The change of depreciation conditions of many elements at once (037 CICambioCondMasivo).
''' </summary>
Partial Public Class ElementoRevalorizacion

    <Serializable()> Public Class DataActualizarCondElem
        Public Elementos As DataTable
        Public IDTipoAmortizacionContable As String
        Public IDTipoAmortizacionTecnica As String
        Public IDTipoAmortizacionFiscal As String
        Public PorMeses As Boolean
        Public Sub New(ByVal Elementos As DataTable, ByVal IDTipoAmortizacionContable As String, ByVal IDTipoAmortizacionTecnica As String, _
                       ByVal IDTipoAmortizacionFiscal As String, ByVal PorMeses As Boolean)
            Me.Elementos = Elementos
            Me.IDTipoAmortizacionContable = IDTipoAmortizacionContable
            Me.IDTipoAmortizacionTecnica = IDTipoAmortizacionTecnica
            Me.IDTipoAmortizacionFiscal = IDTipoAmortizacionFiscal
            Me.PorMeses = PorMeses
        End Sub
    End Class

    ''' <summary>
    ''' Each element given (IDElemento) keeps a line of its conditions up to today in its history
    ''' (tbElementoRevalorizacion: values, type, instalment, life and percentage at that date) and
    ''' takes the plans chosen (a type left empty keeps the element's own) and the depreciation by
    ''' months or days; its accounting instalment, life and yearly percentage follow its new type.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarCondicionesElemento(ByVal data As DataActualizarCondElem, ByVal services As ServiceProvider)
        Dim elementos As New ElementoAmortizable
        Dim historia As DataTable = New ElementoRevalorizacion().AddNew()
        For Each r As DataRow In data.Elementos.Rows
            If r.RowState = DataRowState.Deleted Then Continue For
            Dim dt As DataTable = elementos.SelOnPrimaryKey(r("IDElemento"))
            If dt.Rows.Count = 0 Then Continue For
            Dim el As DataRow = dt.Rows(0)

            Dim h As DataRow = historia.NewRow
            h("IdLineaRevalorizacion") = AdminData.GetAutoNumeric()
            h("IdElemento") = el("IDElemento")
            h("ValorCompraFechaA") = el("ValorTotalRevalElementoA")
            h("ValorNetoFechaA") = el("ValorNetoContableElementoA")
            h("ValorAmortizadoFechaA") = el("ValorAmortizadoElementoA")
            h("ValorResidualFechaA") = el("ValorResidualA")
            h("ValorCompraFechaB") = el("ValorTotalRevalElementoB")
            h("ValorNetoFechaB") = el("ValorNetoContableElementoB")
            h("ValorAmortizadoFechaB") = el("ValorAmortizadoElementoB")
            h("ValorResidualFechaB") = el("ValorResidualB")
            h("FechaRevalorizacion") = Today
            h("MesRevalorizacion") = Today.Month
            h("AñoRevalorizacion") = Today.Year
            h("VidaUtilFecha") = el("VidaContableElemento")
            h("DotacionFechaA") = el("DotacionContableElementoA")
            h("IDTipoAmortizacionFecha") = el("IDCodigoAmortizacionContable")
            h("PorcentajeFecha") = el("PorcentajeAnualContable")
            historia.Rows.Add(h)

            If Length(data.IDTipoAmortizacionContable) > 0 Then el("IDCodigoAmortizacionContable") = data.IDTipoAmortizacionContable
            If Length(data.IDTipoAmortizacionTecnica) > 0 Then el("IDCodigoAmortizacionTecnica") = data.IDTipoAmortizacionTecnica
            If Length(data.IDTipoAmortizacionFiscal) > 0 Then el("IDCodigoAmortizacionFiscal") = data.IDTipoAmortizacionFiscal
            el("PorMeses") = data.PorMeses
            Dim cuota As ElementoAmortizable.DatosCuotaAmortizacion = ElementoAmortizable.CalcularPrimeraCuota( _
                New ElementoAmortizable.DataCalcPrimeraCuota(Nz(el("IDCodigoAmortizacionContable"), String.Empty), Nz(el("ValorTotalRevalElementoA"), 0), Nz(el("ValorResidualA"), 0)), services)
            el("DotacionContableElementoA") = cuota.DotacionElementoA
            el("VidaContableElemento") = cuota.VidaUtil
            el("PorcentajeAnualContable") = cuota.PorcentajeAnual
            elementos.Update(dt)
        Next
        If historia.Rows.Count > 0 Then BusinessHelper.UpdateTable(historia)
    End Sub

End Class
