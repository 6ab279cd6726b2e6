Partial Public Class BdgVinoAnalisis

    ''' <summary>The analysis to copy, the wine the copy is made to and its date.</summary>
    <Serializable()> Public Class StCopiarVinoAnalisis
        Public IDVinoAnalisis As Guid
        Public IDVino As Guid
        Public Fecha As Date
        Public Sub New(ByVal IDVinoAnalisis As Guid, ByVal IDVino As Guid, ByVal Fecha As Date)
            Me.IDVinoAnalisis = IDVinoAnalisis
            Me.IDVino = IDVino
            Me.Fecha = Fecha
        End Sub
    End Class

    ''' <summary>
    ''' A wine's analysis copied to a wine on a date: a new analysis of the same template and notes,
    ''' numbered by the analyses' default counter, with the values of the one copied. Returns the new one.
    ''' </summary>
    <Task()> Public Shared Function CopiarVinoAnalisis(ByVal data As StCopiarVinoAnalisis, ByVal services As ServiceProvider) As DataTable
        Dim ba As New BdgVinoAnalisis
        Dim dtOrigen As DataTable = ba.SelOnPrimaryKey(data.IDVinoAnalisis)
        If dtOrigen.Rows.Count = 0 Then ApplicationService.GenerateError("El análisis no existe.")
        Dim o As DataRow = dtOrigen.Rows(0)
        Dim nuevo As DataCrearAnalisisVinoResult = CrearAnalisisVino(New DataCrearAnalisisVino(data.Fecha, CStr(o("IDAnalisis")), o("Observaciones") & String.Empty, data.IDVino, Nothing), services)
        CopiarValores(data.IDVinoAnalisis, nuevo.IDVinoAnalisis, Nothing)
        Return ba.SelOnPrimaryKey(nuevo.IDVinoAnalisis)
    End Function

    ''' <summary>
    ''' The deposits' analyses (007 BdgAnalisisDeposito's grid): for each row, an analysis of its template
    ''' (IDAnalisis) on its date (FechaHora) made to the wine in its deposit (the one of its lot, where a lot
    ''' is given), with the values of its variables' columns (a column named by each variable).
    ''' </summary>
    <Task()> Public Shared Sub CrearVinoAnalisisDeposito(ByVal data As DataTable, ByVal services As ServiceProvider)
        If data Is Nothing Then Exit Sub
        For Each r As DataRow In data.Select(Nothing, Nothing, DataViewRowState.CurrentRows)
            If Length(r("IDDeposito")) = 0 Then Continue For
            Dim f As New Filter
            f.Add(New StringFilterItem("IDDeposito", r("IDDeposito")))
            If Length(r("Lote")) > 0 Then f.Add(New StringFilterItem("Lote", r("Lote")))
            Dim vinos As DataTable = AdminData.GetData("vBdgAnalisisDepositoVino", f, Nothing, "Fecha DESC")
            If vinos.Rows.Count = 0 Then ApplicationService.GenerateError("El depósito | no tiene vino.", Quoted(r("IDDeposito")))
            Dim nuevo As DataCrearAnalisisVinoResult = CrearAnalisisVino(New DataCrearAnalisisVino(CDate(Nz(r("FechaHora"), Today)), CStr(r("IDAnalisis")), Nothing, CType(vinos.Rows(0)("IDVino"), Guid), Nothing), services)
            CopiarValores(Guid.Empty, nuevo.IDVinoAnalisis, r)
        Next
    End Sub

    ''' <summary>The values of the new analysis' lines: those of another analysis, or a grid row's columns by variable.</summary>
    Private Shared Sub CopiarValores(ByVal IDOrigen As Guid, ByVal IDDestino As Guid, ByVal fila As DataRow)
        Dim bv As New BdgVinoVariable
        Dim lineas As DataTable = bv.Filter(New GuidFilterItem("IDVinoAnalisis", IDDestino))
        Dim origen As DataTable = Nothing
        If fila Is Nothing Then origen = bv.Filter(New GuidFilterItem("IDVinoAnalisis", IDOrigen))
        For Each l As DataRow In lineas.Rows
            Dim id As String = CStr(l("IDVariable"))
            If fila Is Nothing Then
                Dim o() As DataRow = origen.Select(New StringFilterItem("IDVariable", id).Compose(New AdoFilterComposer))
                If o.Length > 0 Then
                    l("Valor") = o(0)("Valor")
                    l("ValorNumerico") = o(0)("ValorNumerico")
                End If
            ElseIf fila.Table.Columns.Contains(id) AndAlso Length(fila(id)) > 0 Then
                l("Valor") = fila(id)
                If IsNumeric(fila(id)) Then l("ValorNumerico") = CDbl(fila(id))
            End If
        Next
        bv.Update(lineas)
    End Sub

End Class
