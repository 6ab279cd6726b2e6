''' <summary>The grape intake's shared rules: a variety's grape type, the lines' shares of the intake's weight.</summary>
Public Class BdgProcesoEntrada

    ''' <summary>The grape type (red or white) of a variety (tbBdgVariedad.TipoVariedad).</summary>
    <Task()> Public Shared Function TipoVariedad(ByVal IDVariedad As String, ByVal services As ServiceProvider) As BdgTipoVariedad
        Dim dt As DataTable = New BdgVariedad().SelOnPrimaryKey(IDVariedad)
        If dt.Rows.Count = 0 Then ApplicationService.GenerateError("La Variedad | no existe.", IDVariedad)
        Return CType(CInt(Nz(dt.Rows(0)("TipoVariedad"), 0)), BdgTipoVariedad)
    End Function

    ''' <summary>A line saved for the first time gets its own key (IDLinea).</summary>
    <Task()> Public Shared Sub AsignarIDLinea(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso data.Table.Columns.Contains("IDLinea") AndAlso Length(data("IDLinea")) = 0 Then data("IDLinea") = AdminData.GetAutoNumeric
    End Sub

    ''' <summary>A new share of the intake's net (context Neto) gives the line that weight.</summary>
    <Task()> Public Shared Sub CambioPorcentajeNeto(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        data.Current("Neto") = Nz(data.Value, 0) * Total(data, "Neto") / 100
    End Sub

    ''' <summary>A new weight gives the line its share of the intake's net (0 while the intake has none).</summary>
    <Task()> Public Shared Sub CambioNeto(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        Dim dblTotal As Double = Total(data, "Neto")
        data.Current("Porcentaje") = IIf(dblTotal <> 0, Nz(data.Value, 0) * 100 / dblTotal, 0)
    End Sub

    ''' <summary>A new share of the intake's declared weight (context Declarado) gives the grower's line that weight.</summary>
    <Task()> Public Shared Sub CambioPorcentajeDeclarado(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        data.Current("Declarado") = Nz(data.Value, 0) * Total(data, "Declarado") / 100
    End Sub

    ''' <summary>A new declared weight gives the grower's line its share of the intake's declared weight.</summary>
    <Task()> Public Shared Sub CambioDeclarado(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        Dim dblTotal As Double = Total(data, "Declarado")
        data.Current("Porcentaje") = IIf(dblTotal <> 0, Nz(data.Value, 0) * 100 / dblTotal, 0)
    End Sub

    Private Shared Function Total(ByVal data As BusinessRuleData, ByVal strCampo As String) As Double
        If data.Context Is Nothing OrElse Not IsNumeric(data.Context(strCampo)) Then Return 0
        Return CDbl(data.Context(strCampo))
    End Function
End Class
