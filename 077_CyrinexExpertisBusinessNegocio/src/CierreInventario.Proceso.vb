''' <summary>
''' The steps of an inventory closing (014 CierreInventario): the proposal values the stock of every
''' article in every warehouse at the period's closing date (tbCierreInventarioDetalle), the closing
''' freezes a correct proposal, and the closing can be undone and, once posted by the stock
''' regularisation, unposted. A closing is keyed by fiscal year and closing period.
''' </summary>
Partial Public Class CierreInventario

    ''' <summary>The closing of a fiscal year and period; MostrarObsoletos: the proposal also values inactive articles.</summary>
    <Serializable()> Public Class DataCierre
        Public IDEjercicio As String
        Public IDMesCierre As Integer
        Public MostrarObsoletos As Boolean = True

        Public Sub New(ByVal IDEjercicio As String, ByVal IDMesCierre As Integer)
            Me.IDEjercicio = IDEjercicio
            Me.IDMesCierre = IDMesCierre
        End Sub
    End Class

    ''' <summary>
    ''' The closing proposal: drops the lines of an earlier proposal and values, at the period's
    ''' closing date (FechaHasta), each article kept in stock in each of its warehouses. The result:
    ''' stkRCStockNegativo when an active article has negative stock, stkRCPrecioCeroNegativo when an
    ''' active article with stock has a warehouse price of 0 or less, else stkRCPasoTerminado (the
    ''' proposal is correct). stkRCError: no year or period, a period without closing date, or a
    ''' closing already closed or posted.
    ''' </summary>
    <Task()> Public Shared Function PropuestaCierre(ByVal data As DataCierre, ByVal services As ServiceProvider) As Integer
        If Length(data.IDEjercicio) = 0 OrElse data.IDMesCierre < 0 Then Return enumstkResultadoCierre.stkRCError
        Dim FechaHasta As Date = CierreInventarioDetalle.FechaCierrePeriodo(data.IDEjercicio, data.IDMesCierre)
        If FechaHasta = Date.MinValue Then Return enumstkResultadoCierre.stkRCError

        Dim oCierre As New CierreInventario
        Dim dtCierre As DataTable = oCierre.SelOnPrimaryKey(data.IDEjercicio, data.IDMesCierre)
        If dtCierre.Rows.Count > 0 Then
            If Nz(dtCierre.Rows(0)("Cerrado"), False) OrElse Nz(dtCierre.Rows(0)("Contabilizado"), False) Then Return enumstkResultadoCierre.stkRCError
        Else
            Dim drNew As DataRow = dtCierre.NewRow
            drNew("IDEjercicio") = data.IDEjercicio
            drNew("IDMesCierre") = data.IDMesCierre
            drNew("PropuestaCorrecta") = False
            drNew("Cerrado") = False
            drNew("Contabilizado") = False
            dtCierre.Rows.Add(drNew)
        End If
        dtCierre.Rows(0)("FechaCierre") = FechaHasta
        BusinessHelper.UpdateTable(GetType(CierreInventario).Name, dtCierre)

        Dim oDetalle As New CierreInventarioDetalle
        Dim fCierre As New Filter
        fCierre.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
        fCierre.Add(New NumberFilterItem("IDMesCierre", data.IDMesCierre))
        Dim dtAnterior As DataTable = oDetalle.Filter(fCierre)
        If dtAnterior.Rows.Count > 0 Then oDetalle.Delete(dtAnterior)

        Dim dtDetalle As DataTable = oDetalle.Filter(fCierre)
        Dim dtArtAlm As DataTable = AdminData.GetData("tbArticuloAlmacen", New Filter, "IDArticulo, IDAlmacen", "IDArticulo, IDAlmacen")
        For Each drAA As DataRow In dtArtAlm.Rows
            Dim dtArt As DataTable = New Articulo().SelOnPrimaryKey(drAA("IDArticulo"))
            If dtArt.Rows.Count = 0 Then Continue For
            If Not Nz(dtArt.Rows(0)("GestionStock"), True) Then Continue For
            If Not data.MostrarObsoletos AndAlso Not Nz(dtArt.Rows(0)("Activo"), True) Then Continue For
            Dim dr As DataRow = dtDetalle.NewRow
            dr("IDDetalle") = AdminData.GetAutoNumeric
            dr("IDEjercicio") = data.IDEjercicio
            dr("IDMesCierre") = data.IDMesCierre
            dr("IDArticulo") = drAA("IDArticulo")
            dr("IDAlmacen") = drAA("IDAlmacen")
            dr("CriterioValoracion") = Nz(dtArt.Rows(0)("CriterioValoracion"), CInt(enumtaValoracion.taPrecioEstandar))
            CierreInventarioDetalle.CalcularStock(dr, FechaHasta)
            CierreInventarioDetalle.CalcularPrecios(dr, FechaHasta)
            dtDetalle.Rows.Add(dr)
        Next
        BusinessHelper.UpdateTable(GetType(CierreInventarioDetalle).Name, dtDetalle)

        Return ComprobarPropuesta(data.IDEjercicio, data.IDMesCierre)
    End Function

    ''' <summary>
    ''' Checks the lines of a closing as the proposal does (negative stock first, then a price of 0 or
    ''' less with stock, active articles only), marks the closing's proposal correct or not, and
    ''' returns the result.
    ''' </summary>
    Public Shared Function ComprobarPropuesta(ByVal IDEjercicio As String, ByVal IDMesCierre As Integer) As enumstkResultadoCierre
        Dim f As New Filter
        f.Add(New StringFilterItem("IDEjercicio", IDEjercicio))
        f.Add(New NumberFilterItem("IDMesCierre", IDMesCierre))
        Dim dtLineas As DataTable = New CierreInventarioDetalle().Filter(f)

        Dim Resultado As enumstkResultadoCierre = enumstkResultadoCierre.stkRCPasoTerminado
        Dim StockNegativo As Boolean, PrecioCero As Boolean
        For Each dr As DataRow In dtLineas.Rows
            Dim dtArt As DataTable = New Articulo().SelOnPrimaryKey(dr("IDArticulo"))
            If dtArt.Rows.Count > 0 AndAlso Not Nz(dtArt.Rows(0)("Activo"), True) Then Continue For
            Dim Stock As Double = Nz(dr("StockFisico"), 0)
            If Stock < 0 Then StockNegativo = True
            If Stock > 0 AndAlso Nz(dr("PrecioAlmacenA"), 0) <= 0 Then PrecioCero = True
        Next
        If StockNegativo Then
            Resultado = enumstkResultadoCierre.stkRCStockNegativo
        ElseIf PrecioCero Then
            Resultado = enumstkResultadoCierre.stkRCPrecioCeroNegativo
        End If

        Dim dtCierre As DataTable = New CierreInventario().SelOnPrimaryKey(IDEjercicio, IDMesCierre)
        If dtCierre.Rows.Count > 0 Then
            dtCierre.Rows(0)("PropuestaCorrecta") = (Resultado = enumstkResultadoCierre.stkRCPasoTerminado)
            BusinessHelper.UpdateTable(GetType(CierreInventario).Name, dtCierre)
        End If
        Return Resultado
    End Function

    ''' <summary>The proposal's name in the other version of the closing screen.</summary>
    <Task()> Public Shared Function PropuestaCierreInventario(ByVal data As DataCierre, ByVal services As ServiceProvider) As Integer
        Return PropuestaCierre(data, services)
    End Function

    ''' <summary>Closes a closing whose proposal is correct and that is neither closed nor posted; False otherwise.</summary>
    <Task()> Public Shared Function ConfirmacionCierre(ByVal data As DataCierre, ByVal services As ServiceProvider) As Boolean
        Dim dtCierre As DataTable = New CierreInventario().SelOnPrimaryKey(data.IDEjercicio, data.IDMesCierre)
        If dtCierre.Rows.Count = 0 Then Return False
        Dim dr As DataRow = dtCierre.Rows(0)
        If Not Nz(dr("PropuestaCorrecta"), False) OrElse Nz(dr("Cerrado"), False) OrElse Nz(dr("Contabilizado"), False) Then Return False
        dr("Cerrado") = True
        BusinessHelper.UpdateTable(GetType(CierreInventario).Name, dtCierre)
        Return True
    End Function

    ''' <summary>Turns a closed closing that is not posted back to not closed; False otherwise.</summary>
    <Task()> Public Shared Function DeshacerCierre(ByVal data As DataCierre, ByVal services As ServiceProvider) As Boolean
        Dim dtCierre As DataTable = New CierreInventario().SelOnPrimaryKey(data.IDEjercicio, data.IDMesCierre)
        If dtCierre.Rows.Count = 0 Then Return False
        Dim dr As DataRow = dtCierre.Rows(0)
        If Not Nz(dr("Cerrado"), False) OrElse Nz(dr("Contabilizado"), False) Then Return False
        dr("Cerrado") = False
        BusinessHelper.UpdateTable(GetType(CierreInventario).Name, dtCierre)
        Return True
    End Function

    ''' <summary>
    ''' Unposts a posted closing: the journal entry its regularisation posted (NAsiento of the year)
    ''' leaves the journal, and the closing is no longer posted. False when it was not posted.
    ''' </summary>
    <Task()> Public Shared Function DescontabilizarCierre(ByVal data As DataCierre, ByVal services As ServiceProvider) As Boolean
        Dim dtCierre As DataTable = New CierreInventario().SelOnPrimaryKey(data.IDEjercicio, data.IDMesCierre)
        If dtCierre.Rows.Count = 0 Then Return False
        Dim dr As DataRow = dtCierre.Rows(0)
        If Not Nz(dr("Contabilizado"), False) Then Return False
        If Length(dr("NAsiento")) > 0 Then
            Dim f As New Filter
            f.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
            f.Add(New NumberFilterItem("NAsiento", dr("NAsiento")))
            Dim dtApuntes As DataTable = AdminData.GetData("tbDiarioContable", f)
            If dtApuntes.Rows.Count > 0 Then
                For Each drApunte As DataRow In dtApuntes.Rows
                    drApunte.Delete()
                Next
                BusinessHelper.UpdateTable("DiarioContable", dtApuntes)
            End If
        End If
        dr("Contabilizado") = False
        dr("NAsiento") = DBNull.Value
        BusinessHelper.UpdateTable(GetType(CierreInventario).Name, dtCierre)
        Return True
    End Function

End Class
