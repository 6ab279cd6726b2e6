Option Compare Text

Imports Microsoft.PointOfService
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.Global

''' <summary>
''' Wraps the single attached receipt printer. It must be opened before printing or cutting, and
''' closed afterwards.
''' </summary>
Public Class Impresora


    Private explorer As PosExplorer
    Private device As DeviceInfo
    Private oImpresora As PosPrinter
    Private oDevices As DeviceCollection

    Public Sub New()

        explorer = New PosExplorer
        oDevices = explorer.GetDevices("PosPrinter")


        ' Only an exact count of one creates the printer. Zero or several devices are reported
        ' as errors, because choosing among several would be a guess.
        If oDevices.Count = 1 Then

            Device = oDevices(0)

            oImpresora = explorer.CreateInstance(Device)
        ElseIf oDevices.Count = 0 Then

            ApplicationService.GenerateError("No se ha encontrado ningún dispositivo de Impresora")

        Else

            ApplicationService.GenerateError("Se ha encontrado mas de un dispositivo de Impresora")

        End If

    End Sub

    ''' <summary>
    ''' claims is the Claim timeout in milliseconds. Open, claim and enable must run in that
    ''' order.
    ''' </summary>
    Public Sub Open(Optional ByVal claims As Int32 = 1000)

        oImpresora.Open()
        Try
            oImpresora.Claim(claims)
        Catch
            oImpresora.Close()
            Throw
        End Try
        oImpresora.DeviceEnabled = True

    End Sub

    ''' <summary>
    ''' Undoes Open in reverse order: disable, release, then close.
    ''' </summary>
    Public Sub close()

        oImpresora.DeviceEnabled = False
        oImpresora.Release()
        oImpresora.Close()

    End Sub

    Public Sub Imprimir(ByVal texto As String, Optional ByVal RutaLogoTicket As String = "")

        texto = TratarSimbolosEspeciales(texto)

        ' The logo is optional, is skipped if the file is missing, and prints centred above
        ' the text.
        If Length(RutaLogoTicket) > 0 Then
            If System.IO.File.Exists(RutaLogoTicket) Then
                oImpresora.PrintBitmap(PrinterStation.Receipt, RutaLogoTicket, PosPrinter.PrinterBitmapAsIs, PosPrinter.PrinterBitmapCenter)
            End If
        End If

        oImpresora.PrintNormal(PrinterStation.Receipt, texto)

    End Sub

    Public Function TratarSimbolosEspeciales(ByVal data As String) As String

        Data = Replace(Data, "º", "") ' Ordinal Indicator (Masculine) 
        Data = Replace(Data, "ª", "") ' Ordinal Indicator (Feminine) 
        Data = Replace(Data, "ñ", "n") ' Small Letter N with Tilde 
        Data = Replace(Data, "Ñ", "N") ' Capital Letter N with Tilde 
        Data = Replace(Data, "Á", "A") ' Capital Letter A with Acute 
        Data = Replace(Data, "á", "a") ' Small Letter A with Acute 
        Data = Replace(Data, "É", "E") ' Capital Letter E with Acute 
        Data = Replace(Data, "é", "e") ' Small Letter E with Acute 
        Data = Replace(Data, "Í", "I") ' Capital Letter I with Acute 
        Data = Replace(Data, "í", "i") ' Small Letter I with Acute 
        Data = Replace(Data, "Ó", "O") ' Capital Letter O with Acute 
        Data = Replace(Data, "ó", "o") ' Small Letter O with Acute 
        Data = Replace(Data, "Ú", "U") ' Capital Letter U with Acute 
        Data = Replace(Data, "ú", "u") ' Small Letter U with Acute 

        ' Runs after the accent mapping above. On a Latin code page such as Windows-1252 these
        ' codes include the accented letters, so they would be deleted rather than mapped.
        For I As Int32 = 128 To 255

            If I <> 198 AndAlso I <> 230 Then
                'El carácter 198 parece ser común a varias impresoras, 
                'con lo que perdemos la letra Æ y la letra æ
                Data = Replace(Data, Chr(I), "")
            End If
        Next
        Return String.Concat(Data)
    End Function

    ''' <summary>
    ''' cortar is the cut as a percentage, where 100 is a full cut, so the default 90 leaves the
    ''' receipt partly attached.
    ''' </summary>
    Public Sub Cortar(Optional ByVal cortar As Int32 = 90)
        oImpresora.CutPaper(cortar)
    End Sub

End Class
