''' <summary>
''' Numbers and months in Spanish words, for documents and captions: month names, whole numbers
''' ("veintiuno", "mil doscientos") and amounts ("MIL DOSCIENTOS CON CINCUENTA").
''' </summary>
Public NotInheritable Class NumberToString

    Private Sub New()
    End Sub

    Private Shared ReadOnly Meses() As String = {"Enero", "Febrero", "Marzo", "Abril", "Mayo", "Junio", "Julio", _
                                                  "Agosto", "Septiembre", "Octubre", "Noviembre", "Diciembre"}

    Private Shared ReadOnly Unidades() As String = {"", "uno", "dos", "tres", "cuatro", "cinco", "seis", "siete", "ocho", "nueve", _
                                                     "diez", "once", "doce", "trece", "catorce", "quince", "dieciséis", "diecisiete", _
                                                     "dieciocho", "diecinueve", "veinte", "veintiuno", "veintidós", "veintitrés", _
                                                     "veinticuatro", "veinticinco", "veintiséis", "veintisiete", "veintiocho", "veintinueve"}

    Private Shared ReadOnly Decenas() As String = {"", "", "", "treinta", "cuarenta", "cincuenta", "sesenta", "setenta", "ochenta", "noventa"}

    Private Shared ReadOnly Centenas() As String = {"", "ciento", "doscientos", "trescientos", "cuatrocientos", "quinientos", _
                                                     "seiscientos", "setecientos", "ochocientos", "novecientos"}

    ''' <summary>
    ''' The name of a month (1 = "Enero"); an empty string outside 1 to 12.
    ''' </summary>
    Public Shared Function MesTexto(ByVal Mes As Integer) As String
        If Mes < 1 OrElse Mes > 12 Then Return String.Empty
        Return Meses(Mes - 1)
    End Function

    ''' <summary>
    ''' A whole number in lower-case Spanish words: 0 "cero", 21 "veintiuno", 100 "cien",
    ''' 1001 "mil uno", 21000 "veintiún mil", 2000000 "dos millones"; a negative number starts
    ''' with "menos".
    ''' </summary>
    Public Shared Function NumeroTexto(ByVal Numero As Long) As String
        If Numero = 0 Then Return "cero"
        If Numero < 0 Then Return "menos " & NumeroTexto(-Numero)

        Dim Partes As New List(Of String)
        Dim Billones As Long = Numero \ 1000000000000L
        Dim Millones As Long = (Numero \ 1000000L) Mod 1000000L
        Dim Miles As Long = (Numero \ 1000L) Mod 1000L
        Dim Resto As Long = Numero Mod 1000L

        If Billones > 0 Then Partes.Add(If(Billones = 1, "un billón", Apocopar(NumeroTexto(Billones)) & " billones"))
        If Millones > 0 Then Partes.Add(If(Millones = 1, "un millón", Apocopar(Grupo(Millones)) & " millones"))
        If Miles > 0 Then Partes.Add(If(Miles = 1, "mil", Apocopar(Centena(CInt(Miles))) & " mil"))
        If Resto > 0 Then Partes.Add(Centena(CInt(Resto)))
        Return String.Join(" ", Partes.ToArray)
    End Function

    ''' <summary>
    ''' An amount in upper-case words with its cents after "CON": 1234.5 gives
    ''' "MIL DOSCIENTOS TREINTA Y CUATRO CON CINCUENTA"; whole amounts have no "CON" part.
    ''' </summary>
    Public Shared Function ImporteTexto(ByVal Importe As Double) As String
        Dim Negativo As Boolean = Importe < 0
        Dim Centimos As Long = CLng(Math.Round(Math.Abs(Importe) * 100, MidpointRounding.AwayFromZero))
        Dim Entero As Long = Centimos \ 100
        Dim Decimales As Long = Centimos Mod 100

        Dim Texto As String = NumeroTexto(Entero)
        If Decimales > 0 Then Texto &= " con " & NumeroTexto(Decimales)
        If Negativo Then Texto = "menos " & Texto
        Return Texto.ToUpper()
    End Function

    ''' <summary>Numbers below one million (thousands and units).</summary>
    Private Shared Function Grupo(ByVal Numero As Long) As String
        Dim Miles As Integer = CInt(Numero \ 1000)
        Dim Resto As Integer = CInt(Numero Mod 1000)
        Dim Partes As New List(Of String)
        If Miles > 0 Then Partes.Add(If(Miles = 1, "mil", Apocopar(Centena(Miles)) & " mil"))
        If Resto > 0 Then Partes.Add(Centena(Resto))
        Return String.Join(" ", Partes.ToArray)
    End Function

    ''' <summary>Numbers from 1 to 999.</summary>
    Private Shared Function Centena(ByVal Numero As Integer) As String
        If Numero = 100 Then Return "cien"
        Dim c As Integer = Numero \ 100
        Dim r As Integer = Numero Mod 100
        Dim Partes As New List(Of String)
        If c > 0 Then Partes.Add(Centenas(c))
        If r > 0 Then
            If r < 30 Then
                Partes.Add(Unidades(r))
            ElseIf r Mod 10 = 0 Then
                Partes.Add(Decenas(r \ 10))
            Else
                Partes.Add(Decenas(r \ 10) & " y " & Unidades(r Mod 10))
            End If
        End If
        Return String.Join(" ", Partes.ToArray)
    End Function

    ''' <summary>
    ''' "uno" before "mil", "millones"... loses its last letter: "veintiuno" becomes "veintiún",
    ''' "treinta y uno" becomes "treinta y un".
    ''' </summary>
    Private Shared Function Apocopar(ByVal Texto As String) As String
        If Texto.EndsWith("veintiuno") Then Return Texto.Substring(0, Texto.Length - "veintiuno".Length) & "veintiún"
        If Texto.EndsWith("uno") Then Return Texto.Substring(0, Texto.Length - 1)
        Return Texto
    End Function

End Class
