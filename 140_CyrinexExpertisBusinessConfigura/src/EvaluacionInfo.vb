' Holds the data exchanged when configuration formulas are evaluated or validated. A request
' carries either one formula to validate or the characteristic, condition and action tables to
' evaluate. A result reports success, a value, error text and a trace table.
Option Compare Text
<Serializable()> _
Public Class EvaluacionInfoRequest
    Public Caracteristicas As DataTable
    Public Condiciones As DataTable
    Public Acciones As DataTable
    Public IDFormulaValidar As String
    Public FormulaValidar As String
    Public Accion As enumAccion
    Public EludirError As Boolean
    ''' <summary>
    ''' The formula constructor sets Accion to Validar and leaves all three tables as Nothing.
    ''' </summary>
    Public Sub New(ByVal IDFormulaValidar As String, ByVal FormulaValidar As String)
        Me.IDFormulaValidar = IDFormulaValidar
        Me.FormulaValidar = FormulaValidar
        Me.Caracteristicas = Nothing
        Me.Condiciones = Nothing
        Me.Acciones = Nothing
        Me.Accion = enumAccion.Validar
    End Sub
    ''' <summary>
    ''' The table constructor sets Accion to Evaluar; FormulaValidar is never assigned and stays
    ''' Nothing.
    ''' </summary>
    Public Sub New(ByVal Caracteristicas As DataTable, ByVal Condiciones As DataTable, ByVal Acciones As DataTable)

        Me.Caracteristicas = Caracteristicas
        Me.Condiciones = Condiciones
        Me.Acciones = Acciones
        Me.IDFormulaValidar = Nothing
        Me.Accion = enumAccion.Evaluar
    End Sub
End Class
<Serializable()> _
Public Class EvaluacionInfoResult
    Public Correcto As Boolean
    Public Resultado As Object
    Public MensajeError As String
    Public DatosEvaluacion As DataTable
    Public Caracteristicas As DataTable
    Public Condiciones As DataTable
    Public Acciones As DataTable
    ''' <summary>
    ''' Each result starts with an empty DatosEvaluacion table, so callers can add rows without
    ''' first checking for Nothing.
    ''' </summary>
    Public Sub New()
        Me.DatosEvaluacion = CreateDtEvaluacion()
    End Sub

    Private Function CreateDtEvaluacion() As DataTable
        Dim dt As New DataTable
        With dt
            .Columns.Add("Orden", GetType(Integer))
            .Columns.Add("IDComponente", GetType(String))
            .Columns.Add("IDCaracteristica", GetType(String))
            .Columns.Add("IDFormula", GetType(String))
            ' Valor is typed Object so a formula result of any type fits.
            .Columns.Add("Valor", GetType(Object))
            .Columns.Add("Tipo", GetType(Integer))
        End With
        Return dt
    End Function
End Class
