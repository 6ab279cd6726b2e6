''' <summary>
''' The grape tariffs' kinds and the check of a tariff's formula (005's BdgTarifa: its type
''' shows the page that prices the grapes, its "Validar" checks the formula's text).
''' </summary>
Partial Public Class BdgTarifa

    ''' <summary>How a tariff prices the grapes: by its formula, by grade steps (tbBdgTarifaGrado), by an analysis variable (IDVariable) or by that variable's steps.</summary>
    Public Enum enumBdgTipoTarifa
        Formula = 0
        Tramo = 1
        Variables = 2
        VariablesTramo = 3
    End Enum

    ''' <summary>The tariff and the text of its formula.</summary>
    <Serializable()> Public Class StScriptValidate
        Public IDTarifa As String
        Public TextoFormula As String

        Public Sub New(ByVal IDTarifa As String, ByVal TextoFormula As String)
            Me.IDTarifa = IDTarifa
            Me.TextoFormula = TextoFormula
        End Sub
    End Class

    ''' <summary>
    ''' Checks the syntax of a tariff's formula, an expression (DynamicExpresso's, with C#'s operators)
    ''' whose names stand for the numbers it prices by; an empty formula, or one that does not parse, is
    ''' refused with the parser's message.
    ''' </summary>
    <Task()> Public Shared Sub ScriptValidate(ByVal data As StScriptValidate, ByVal services As ServiceProvider)
        If Length(Trim(data.TextoFormula & String.Empty)) = 0 Then ApplicationService.GenerateError("La fórmula de la tarifa | está vacía.", Quoted(data.IDTarifa))
        Dim interprete As New DynamicExpresso.Interpreter
        Dim nombres As IEnumerable(Of String) = interprete.DetectIdentifiers(data.TextoFormula).UnknownIdentifiers
        Try
            interprete.Parse(data.TextoFormula, nombres.Select(Function(n) New DynamicExpresso.Parameter(n, GetType(Double))).ToArray())
        Catch ex As DynamicExpresso.Exceptions.ParseException
            ApplicationService.GenerateError("Error de sintaxis en la fórmula de la tarifa |: |", Quoted(data.IDTarifa), ex.Message)
        End Try
    End Sub

End Class
