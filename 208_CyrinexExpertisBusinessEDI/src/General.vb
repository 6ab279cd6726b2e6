' Converts fixed-position EDI text into values: a date as yyyyMMdd with an optional HHmm, and a
' number as a Double, with a default when the text is short or not numeric.
Option Compare Text

Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum

Friend Module General

  Friend Function GetFecha(ByVal Value As String) As DateTime
    Dim Anno, Mes, Dia, Hora, Minuto As Integer

    If Length(Trim(Value)) >= 8 Then
      Anno = Trim(Value.Substring(0, 4))
      Mes = Trim(Value.Substring(4, 2))
      Dia = Trim(Value.Substring(6, 2))
      Hora = 0
      Minuto = 0
      ' Any trimmed length over eight needs at least twelve characters, or the Substring calls
      ' throw; positions 8 to 11 supply hour and minute.
      If Length(Trim(Value)) > 8 Then
        Hora = Trim(Value.Substring(8, 2))
        Minuto = Trim(Value.Substring(10, 2))
      End If
      Return New DateTime(Anno, Mes, Dia, Hora, Minuto, 0)
    Else
      ' As a DateTime, Nothing here means DateTime.MinValue.
      Return Nothing
    End If
  End Function

  Friend Function GetNumerico(ByVal Value As String) As Double
    Dim TextoCantidad As String

    TextoCantidad = Trim(Value)

    If Length(TextoCantidad) > 0 AndAlso IsNumeric(TextoCantidad) Then
      ' The point becomes a comma before the implicit String-to-Double conversion, which parses
      ' with the current culture under Option Strict Off.
      Return Replace(TextoCantidad, ".", ",")
    Else
      Return 0
    End If
  End Function

End Module
