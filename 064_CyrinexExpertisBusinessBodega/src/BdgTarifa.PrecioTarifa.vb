''' <summary>The price per kilo a grape tariff gives an intake (005's BdgFacturacion prices the growers' kilos by it).</summary>
Partial Public Class BdgTarifa

    ''' <summary>
    ''' The price per kilo of the tariff for the intake: by grade steps, the price of the highest step
    ''' (tbBdgTarifaGrado.Grado) the intake's grade reaches; by variable, the same over the value of the
    ''' tariff's analysis variable in the intake's analysis; by formula, the formula's value, each name in
    ''' it the intake's value of that analysis variable, and Grado its grade. Below the first step, 0.
    ''' </summary>
    Public Shared Function PrecioTarifa(ByVal IDTarifa As String, ByVal IDEntrada As Object, ByVal Grado As Object) As Double
        Dim dtTarifa As DataTable = New BdgTarifa().SelOnPrimaryKey(IDTarifa)
        If dtTarifa.Rows.Count = 0 Then ApplicationService.GenerateError("La tarifa | no existe.", Quoted(IDTarifa))
        Dim drTarifa As DataRow = dtTarifa.Rows(0)
        Dim dtAnalisis As DataTable = New BdgEntradaAnalisis().Filter(New NumberFilterItem("IDEntrada", IDEntrada))
        Dim valor As Double = CDbl(Nz(Grado, 0))
        Select Case CInt(Nz(drTarifa("TipoTarifa"), enumBdgTipoTarifa.Tramo))
            Case enumBdgTipoTarifa.Formula
                Dim interprete As New DynamicExpresso.Interpreter
                Dim nombres As IEnumerable(Of String) = interprete.DetectIdentifiers(drTarifa("TextoFormula") & String.Empty).UnknownIdentifiers
                Dim parametros As New List(Of DynamicExpresso.Parameter)
                For Each nombre As String In nombres
                    Dim v As Double = 0
                    If String.Equals(nombre, "Grado", StringComparison.OrdinalIgnoreCase) Then
                        v = valor
                    Else
                        For Each dr As DataRow In dtAnalisis.Select("IDVariable = '" & nombre.Replace("'", "''") & "'")
                            If IsNumeric(dr("Valor")) Then v = CDbl(dr("Valor"))
                        Next
                    End If
                    parametros.Add(New DynamicExpresso.Parameter(nombre, GetType(Double), v))
                Next
                Return CDbl(interprete.Eval(drTarifa("TextoFormula") & String.Empty, parametros.ToArray()))
            Case enumBdgTipoTarifa.Variables, enumBdgTipoTarifa.VariablesTramo
                valor = 0
                For Each dr As DataRow In dtAnalisis.Select("IDVariable = '" & (drTarifa("IDVariable") & String.Empty).Replace("'", "''") & "'")
                    If IsNumeric(dr("Valor")) Then valor = CDbl(dr("Valor"))
                Next
        End Select
        Dim precio As Double = 0
        For Each drGrado As DataRow In New BdgTarifaGrado().Filter(New StringFilterItem("IDTarifa", IDTarifa), "Grado").Rows
            If CDbl(drGrado("Grado")) <= valor Then precio = CDbl(Nz(drGrado("Precio"), 0))
        Next
        Return precio
    End Function

End Class
