' Shared helpers for configuration entities: tables of reserved words and separator characters,
' checks that keep min/max ranges and values consistent with a characteristic's data type and
' value type, reordering of sequence columns when a row is inserted, moved or removed, and two-way
' price/percentage calculation. Errors are raised through ApplicationService.GenerateError. Option
' Compare Text makes every string comparison here case-insensitive, including the column and table
' names.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General

Friend Module General

#Region "Variables"
  Public mPalabrasReservadas() As String = {"IF", "THEN", "TABLA", "TRUE", "FALSE", "AND", "OR", "ANDALSO", "ORELSE", "NOT", "DIM", "AS", "ELSE", "ELSEIF", "END", "MOD", "INT", "ABS", "STRING", "BOOLEAN", "INTEGER", "XROUND", "ROUND", "DOUBLE", "ME", "=", "<>", "<", ">", "(", ")", "<=", ">=", "=>", "=<", "+", "-", "*", "/", " ", ",", vbCr, vbLf}
  Public CaracteresEspeciales() As Char = {"+"c, "-"c, "*"c, "/"c, ","c, " "c, "="c, "("c, ")"c, "<"c, ">"c, ControlChars.Cr, ControlChars.Lf, "."c}
#End Region

#Region "Funciones Públicas"
  Public Function CaracterEspecial(ByVal strChar As Char) As Boolean
    Dim pos As Integer = Array.IndexOf(CaracteresEspeciales, strChar)
    Return pos >= 0
  End Function

  Public Function CaracterComillasDobles(ByVal strChar As Char) As Boolean
    Return CType(strChar, String) = """"
  End Function
#End Region

#Region "Funciones"
  Public Sub ValidaValores(ByVal ColumnName As String, ByVal current As BusinessData, Optional ByVal Context As BusinessData = Nothing)
    Dim Numero As Boolean
    ' Numero stays False when no characteristic is set, so the limits are then compared without
    ' conversion rather than as numbers.
    If current.ContainsKey("IDCaracteristica") AndAlso Length(current("IDCaracteristica")) > 0 Then
      Dim drC As DataRow = New Negocio.Caracteristica().GetItemRow(current("IDCaracteristica"))
      Numero = (drC("TipoDato") = enumTipoDato.Numero)
    End If
    ' Editing ValorMin rejects only a maximum without a minimum, so a minimum may be entered
    ' first; editing any other column requires both limits or neither.
    If ColumnName = "ValorMin" Then
      If Length(current("ValorMin")) > 0 AndAlso Length(current("ValorMAX")) > 0 Then
        ' If the limits are strings, text comparison ranks "9" above "10"; a numeric
        ' characteristic therefore converts both with CDbl first, and a range of 9 to 10 then
        ' passes.
        If ((Not Numero) AndAlso (current("ValorMin") > current("ValorMAX"))) OrElse
           (Numero AndAlso (CDbl(current("ValorMin")) > CDbl(current("ValorMAX")))) Then
          ApplicationService.GenerateError("El intervalo de máximo y mínimo no está definido correctamente.")
        End If
      ElseIf Length(current("ValorMAX")) > 0 AndAlso Length(current("ValorMin")) = 0 Then
        ApplicationService.GenerateError("El intervalo de máximo y mínimo no está definido correctamente.")
      End If
    Else
      If Length(current("ValorMin")) > 0 AndAlso Length(current("ValorMAX")) = 0 Then
        ApplicationService.GenerateError("El intervalo de máximo y mínimo no está definido correctamente.")
      ElseIf Length(current("ValorMAX")) > 0 AndAlso Length(current("ValorMin")) = 0 Then
        ApplicationService.GenerateError("El intervalo de máximo y mínimo no está definido correctamente.")
      End If
    End If
    If Length(current("ValorMin")) > 0 AndAlso Length(current("ValorMAX")) > 0 Then
      If ((Not Numero) AndAlso (current("ValorMin") > current("ValorMAX"))) OrElse
         (Numero AndAlso (CDbl(current("ValorMin")) > CDbl(current("ValorMAX")))) Then
        ApplicationService.GenerateError("El intervalo de máximo y mínimo no está definido correctamente.")
      End If
    End If
    ' A 0/0 pair, or two blank limits, is treated as no range, and both limits are cleared to
    ' DBNull.
    If Nz(current("ValorMin"), 0) = 0 AndAlso Nz(current("ValorMAX"), 0) = 0 Then
      current("ValorMin") = DBNull.Value
      current("ValorMAX") = DBNull.Value
    End If
    ' When Context carries a parent range, each limit that is present must fall within Context
    ' ValorMin..ValorMax; for example, a parent range of 10..50 rejects a minimum of 5 or a
    ' maximum of 60.
    If Not Context Is Nothing AndAlso Length(Context("ValorMin")) > 0 AndAlso Length(Context("ValorMax")) > 0 Then
      If (Length(current("ValorMin")) > 0) AndAlso
         ((current("ValorMin") < Context("ValorMin")) Or (current("ValorMin") > Context("ValorMax"))) Then
        ApplicationService.GenerateError("El Valor mínimo no está en el rango para la característica seleccionada.")
      End If
      If (Length(current("ValorMAX")) > 0) AndAlso
         ((current("ValorMAX") > Context("ValorMax")) Or (current("ValorMAX") < Context("ValorMin"))) Then
        ApplicationService.GenerateError("El Valor máximo no está en el rango para la característica seleccionada.")
      End If
    End If
  End Sub

  Public Sub ValidaValorPredeterminado(ByVal current As BusinessData, Optional ByVal Context As BusinessData = Nothing)
    ' Runs the default through the same checks as Valor by copying it into Valor and back;
    ' afterwards Valor is left holding the default.
    current("Valor") = current("ValorPredeterminado")
    ValidaValor(current, Context)
    current("ValorPredeterminado") = current("Valor")
  End Sub

  Public Sub ValidaValor(ByVal current As BusinessData, Optional ByVal Context As BusinessData = Nothing)
    If current.ContainsKey("TipoDato") AndAlso current("TipoDato") = enumTipoDato.Numero Then
      If Not IsNumeric(current("Valor")) Then
        ApplicationService.GenerateError("El Valor para la característica | debe ser numérico.", Quoted(current("IDCaracteristica")))
      End If
    End If
    If current.ContainsKey("TipoValor") Then
      Select Case current("TipoValor")
        Case enumTipoValor.Fijo
          Return
        Case enumTipoValor.MinMax
          ' The range check needs the minimum, the maximum and the value all present; a blank one
          ' skips it, and TipoValor values other than Fijo and MinMax are not checked.
          If Length(current("ValorMin")) > 0 AndAlso
             Length(current("ValorMAX")) > 0 AndAlso Length(current("Valor")) > 0 Then
            If current("ValorMin") > current("Valor") OrElse current("ValorMAX") < current("Valor") Then
              ApplicationService.GenerateError("El Valor no está entre los rangos establecidos para la Característica |.", Quoted(current("IDCaracteristica")))
            End If
          End If
      End Select
    End If
  End Sub

  ''' <summary>
  ''' Shifts the order column of rows in dtOrden to make room for dr, or to close the gap it leaves.
  ''' Returns dtOrden when some row changed and Nothing otherwise.
  ''' </summary>
  Public Function Ordenar(ByVal dr As DataRow, ByVal dtOrden As DataTable) As DataTable
    Dim lastOrden As Integer = 0
    Dim incremento As Integer = 1
    Dim ordenOn As String = "OrdenAplicacion"
    If dtOrden.TableName = "CfgEstructuraAccion" Or dtOrden.TableName = "CfgRutaAccion" Then
      ordenOn = "Secuencia"
    End If

    'cambios
    If dr.RowState = DataRowState.Modified Then
      ' A modified row whose order was cleared counts as a removal from its original position.
      lastOrden = Nz(dr(ordenOn, DataRowVersion.Original), 0)
      If Length(dr(ordenOn)) = 0 AndAlso lastOrden > 0 Then
        incremento = -1
      End If

      'bajas
    ElseIf dr.RowState = DataRowState.Deleted Or dr.RowState = DataRowState.Unchanged Then
      ' Deleted and unchanged rows both close the gap at their original position.
      incremento = -1
      lastOrden = Nz(dr(ordenOn, DataRowVersion.Original), 0)

    End If

    Dim oDv As DataView
    Dim drv As DataRowView
    Dim hayCambios As Boolean
    Dim valorOrden As Object = DBNull.Value
    If dr.RowState <> DataRowState.Deleted Then valorOrden = dr(ordenOn)
    ' A deleted row has no current value, so Nz falls back to its original position; that position
    ' is compared against the first row of dtOrden.
    If Nz(valorOrden, lastOrden) <= Nz(dtOrden.Rows(0)(ordenOn), 0) Then
      oDv = New DataView(dtOrden)
      oDv.RowFilter = ordenOn & " = " & Nz(valorOrden, lastOrden)
      ' An insertion shifts rows only when the target position is already taken, while a removal
      ' always shifts. For example, removing position 3 decrements every row at 3 or above, and
      ' inserting at 2 moves rows at 2 and 3 to 3 and 4. The DataView skips deleted rows by
      ' default.
      If oDv.Count > 0 Or incremento < 0 Then
        oDv.RowFilter = ordenOn & " >= " & Nz(valorOrden, lastOrden)
        For Each drv In oDv
          drv(ordenOn) = drv(ordenOn) + (1 * incremento)
          hayCambios = True
        Next
        If hayCambios Then
          Return dtOrden
        End If
      End If
    End If
  End Function

  Public Sub CalculaPrecioPorcentaje(ByVal ColumnName As String, ByVal current As BusinessData, ByVal Context As BusinessData)
    Dim DecPrecio As Integer = ProcessServer.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Date.MinValue, New Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider).NDecimalesImporte
    Dim precioBase As Double
    If Context.ContainsKey("PrecioBase") AndAlso Context("PrecioBase") > 0 Then
      precioBase = Context("PrecioBase")
    End If
    Select Case ColumnName
      ' For example, a base price of 80 and a price of 20 give 25 percent; a percentage of 12.5
      ' gives a price of 10, rounded to DecPrecio decimals. Without a positive PrecioBase in
      ' Context, both directions yield 0.
      Case "Precio"
        If precioBase > 0 Then
          current("Porcentaje") = current("Precio") / precioBase * 100
        Else
          current("Porcentaje") = 0
        End If
      Case "Porcentaje"
        If precioBase > 0 Then
          current("Precio") = xRound(precioBase * (current("Porcentaje") / 100), DecPrecio)
        Else
          current("Precio") = 0
        End If
    End Select
  End Sub

#End Region

End Module
