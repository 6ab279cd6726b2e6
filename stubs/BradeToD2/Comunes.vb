' Stand-in for BradeTo.D2.Interfaz and BradeTo.D2.Comunes: the identity of a questionnaire instance
' and the amounts' display text (Spanish format: "." thousands, "," decimals).
Namespace BradeTo.D2.Depuracion.Interfaz

    Public Class InfoCuest
        Public Property ID_INST_CUEST As Decimal
        Public Property COD_EJERCICIO_METADATOS As Integer
        Public Property COD_TRIMESTRE As Integer
    End Class

End Namespace

Namespace BradeTo.D2.Comunes.Importes

    Public NotInheritable Class Importes

        Private Shared ReadOnly Cultura As Globalization.CultureInfo = Globalization.CultureInfo.GetCultureInfo("es-ES")

        ''' <summary>"1234.5" gives "1.234,5"; zero gives "" when nulSiZero.</summary>
        Public Shared Function Importe2StringVisualizacion(ByVal valor As Decimal, ByVal nulSiZero As Boolean) As String
            If valor = 0D AndAlso nulSiZero Then Return String.Empty
            Dim nf As Globalization.NumberFormatInfo = CType(Cultura.NumberFormat.Clone(), Globalization.NumberFormatInfo)
            nf.NumberGroupSeparator = "."
            nf.NumberDecimalSeparator = ","
            Return valor.ToString("#,##0.##########", nf)
        End Function

        ''' <summary>Reads a displayed amount ("1.234,56"), rounded to decimales; False when it is no number.</summary>
        Public Shared Function StringVisualizacion2Importe(ByVal texto As String, ByVal decimales As Integer, ByRef valor As Decimal) As Boolean
            Dim t As String = If(texto, String.Empty).Trim()
            If t.Length = 0 Then
                valor = 0D
                Return True
            End If
            Dim d As Decimal
            If Not Decimal.TryParse(t.Replace(".", "").Replace(",", "."), Globalization.NumberStyles.AllowLeadingSign Or Globalization.NumberStyles.AllowDecimalPoint, Globalization.CultureInfo.InvariantCulture, d) Then
                Return False
            End If
            valor = Math.Round(d, Math.Max(0, decimales))
            Return True
        End Function

    End Class

End Namespace
