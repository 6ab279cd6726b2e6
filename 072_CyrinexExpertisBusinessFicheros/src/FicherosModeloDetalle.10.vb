' Formats one field of a generated text file from two data rows. A type row (DrTipo) gives the
' data type, length and log metadata, and a source row (DrOrigen) gives the value. TratarCampo
' picks the source column, sends the value to the formatter task for its TipoDato through
' ProcessServer.ExecuteTask, and wraps the result with a text qualifier and column delimiter when
' the output is delimited. It then adds a DataFicheroTextoInfo entry to the DataFicheroTextoLog
' held in the ServiceProvider. Option Compare Text makes the string tests below, such as the
' "Blancos()" check, case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Partial Public Class FicherosModeloDetalle
    Inherits BusinessHelper

#Region "Tratar Campo"
    ''' <summary>
    ''' Returns the finished text for one field and, as a side effect, logs it. The caller must have
    ''' registered a DataFicheroTextoLog in services, because the method fetches it after formatting
    ''' and adds to it without a null check. Bucle selects where the value comes from: the column
    ''' named by data.Campo, or the fixed columns ValorDeclarado, Importe and Dato.
    ''' </summary>
    <Task()> Public Shared Function TratarCampo(ByVal data As DataTratarCampo, ByVal services As ServiceProvider) As String
        Dim strResult As String = String.Empty
        Dim numLongitud As Nullable(Of Integer)
        Dim bolDeclarar As Boolean
        Dim strValor As String
        Dim rdlog As DataFicheroTextoLog
        Dim rd As DataFicheroTextoInfo

        ' Only a positive Longitud sets numLongitud; an empty or zero length leaves it Nothing.
        ' FormatearNumeros, FormatearNumerosSigno and FormatearAlfanumericos then skip padding and
        ' return Numero.ToString.
        If (Length(data.DrTipo("Longitud")) > 0) AndAlso (data.DrTipo("Longitud") > 0) Then
            numLongitud = data.DrTipo("Longitud")
        End If

        ' Both conditions are needed: the request must ask for declared results and carry a
        ' nonzero IDDeclaracion. Only then does the non-loop branch read ValorDeclarado instead of
        ' Importe or Dato.
        bolDeclarar = data.RtReq.DeclararResultadoTabla AndAlso data.RtReq.IDDeclaracion <> 0

        ' In loop mode the value is read from whichever source column data.Campo names, so one
        ' definition row can be reused for many source rows.
        If data.Bucle Then
            Select Case CInt(data.DrTipo("TipoDato"))
                Case EnumTipoCampoDeclaracion.Numerico, EnumTipoCampoDeclaracion.Alfanumerico, EnumTipoCampoDeclaracion.NumericoEDI, EnumTipoCampoDeclaracion.NumericoNaeat, EnumTipoCampoDeclaracion.NumericoNumericoSignoVacio
                    strValor = CStr(0)
                Case EnumTipoCampoDeclaracion.Cadena, EnumTipoCampoDeclaracion.Fecha
                    strValor = String.Empty
            End Select

            ' The source value replaces the default only when a column name is given and that
            ' column holds something non-empty.
            If Length(data.Campo) > 0 AndAlso Length(data.DrOrigen(data.Campo)) > 0 Then strValor = data.DrOrigen(data.Campo)

            Select Case CInt(data.DrTipo("TipoDato"))
                Case EnumTipoCampoDeclaracion.Numerico
                    ' CDbl converts the text with the current culture, so strValor must hold text
                    ' that parses as a number. A value such as "abc" would make the conversion
                    ' throw before formatting starts.
                    Dim oDataFNum As New DataFormatearNumeros(Nz(CDbl(strValor), 0), numLongitud, data.RtReq.IDTipoFichero)
                    strResult = ProcessServer.ExecuteTask(Of DataFormatearNumeros, String)(AddressOf FormatearNumeros, oDataFNum, services)
                Case EnumTipoCampoDeclaracion.Numericosigno
                    Dim oDataFNumSigno As New DataFormatearNumeros(Nz(CDbl(strValor), 0), numLongitud, data.RtReq.IDTipoFichero)
                    strResult = ProcessServer.ExecuteTask(Of DataFormatearNumeros, String)(AddressOf FormatearNumerosSigno, oDataFNumSigno, services)
                Case EnumTipoCampoDeclaracion.Cadena
                    ' "Blancos()" is a pseudo field name. It formats an empty string at the
                    ' field's length instead of the column value, and the comparison ignores case
                    ' under Option Compare Text.
                    If data.Campo <> "Blancos()" Then
                        ' The only difference from the CadenaEDI branch below is the third
                        ' argument, True here and False there.
                        Dim oDataFCad As New DataFormatearCadenas(strValor & String.Empty, numLongitud, True)
                        strResult = ProcessServer.ExecuteTask(Of DataFormatearCadenas, String)(AddressOf FormatearCadenas, oDataFCad, services)
                    Else
                        Dim oDataFCad As New DataFormatearCadenas(String.Empty, numLongitud, True)
                        strResult = ProcessServer.ExecuteTask(Of DataFormatearCadenas, String)(AddressOf FormatearCadenas, oDataFCad, services)
                    End If
                Case EnumTipoCampoDeclaracion.Fecha
                    ' Dates are passed as raw text and get no length, so FormatearFechas alone
                    ' decides the output width.
                    strResult = ProcessServer.ExecuteTask(Of String, String)(AddressOf FormatearFechas, strValor, services)
                Case EnumTipoCampoDeclaracion.Alfanumerico
                    Dim oDataAlfaNum As New DataFormatearAlfaNum(Nz(strValor, 0), numLongitud)
                    strResult = ProcessServer.ExecuteTask(Of DataFormatearAlfaNum, String)(AddressOf FormatearAlfanumericos, oDataAlfaNum, services)
                Case EnumTipoCampoDeclaracion.CadenaEDI
                    If data.Campo <> "Blancos()" Then
                        Dim oDataFCad As New DataFormatearCadenas(strValor & String.Empty, numLongitud, False)
                        strResult = ProcessServer.ExecuteTask(Of DataFormatearCadenas, String)(AddressOf FormatearCadenas, oDataFCad, services)
                    Else
                        Dim oDataFCad As New DataFormatearCadenas(String.Empty, numLongitud, False)
                        strResult = ProcessServer.ExecuteTask(Of DataFormatearCadenas, String)(AddressOf FormatearCadenas, oDataFCad, services)
                    End If
                Case EnumTipoCampoDeclaracion.NumericoEDI
                    Dim oDataNumEDI As New DataFormatearNumerosEDI(Nz(strValor, 0), numLongitud)
                    strResult = ProcessServer.ExecuteTask(Of DataFormatearNumerosEDI, String)(AddressOf FormatearNumerosEDI, oDataNumEDI, services)
                Case EnumTipoCampoDeclaracion.NumericoNaeat
                    Dim oDataNumNaeat As New DataFormatearNumerosNAEAT(Nz(strValor, 0), numLongitud)
                    strResult = ProcessServer.ExecuteTask(Of DataFormatearNumerosNAEAT, String)(AddressOf FormatearNumerosNAEAT, oDataNumNaeat, services)
                ' NumericoNumericoSignoMenos and NumericoNumericoSignoVacio reuse the NAEAT data
                ' object but call their own formatter tasks.
                Case EnumTipoCampoDeclaracion.NumericoNumericoSignoMenos
                    Dim oDataNumSignMinusNaeat As New DataFormatearNumerosNAEAT(Nz(strValor, 0), numLongitud)
                    strResult = ProcessServer.ExecuteTask(Of DataFormatearNumerosNAEAT, String)(AddressOf FormatearNumericoSignoMenos, oDataNumSignMinusNaeat, services)
                Case EnumTipoCampoDeclaracion.NumericoNumericoSignoVacio
                    Dim oDataNumSignEmptyNaeat As New DataFormatearNumerosNAEAT(Nz(strValor, 0), numLongitud)
                    strResult = ProcessServer.ExecuteTask(Of DataFormatearNumerosNAEAT, String)(AddressOf FormatearNumericoSignoVacio, oDataNumSignEmptyNaeat, services)
            End Select
        Else
            ' In the non-loop branch, numeric kinds read Importe and text and date kinds read
            ' Dato, unless bolDeclarar switches both to ValorDeclarado. A TipoDato with no Case
            ' here, such as Numericosigno, leaves strResult as an empty string, which is still
            ' delimited and logged.
            Select Case CInt(data.DrTipo("TipoDato"))
                Case EnumTipoCampoDeclaracion.Numerico
                    Dim oDataFNum As DataFormatearNumeros
                    If bolDeclarar Then
                        oDataFNum = New DataFormatearNumeros(Nz(data.DrOrigen("ValorDeclarado"), 0), numLongitud, data.RtReq.IDTipoFichero)
                    Else
                        oDataFNum = New DataFormatearNumeros(Nz(data.DrOrigen("Importe"), 0), numLongitud, data.RtReq.IDTipoFichero)
                    End If
                    strResult = ProcessServer.ExecuteTask(Of DataFormatearNumeros, String)(AddressOf FormatearNumeros, oDataFNum, services)
                Case EnumTipoCampoDeclaracion.Cadena
                    If data.DrTipo("Tipo") = enumtbTipoDeclaracion.NumeroIdentificacionFiscal Then
                        Dim oDataFCad As DataFormatearCadenas
                        If bolDeclarar Then
                            oDataFCad = New DataFormatearCadenas(Nz(data.DrOrigen("ValorDeclarado"), String.Empty), numLongitud, True)
                        Else
                            oDataFCad = New DataFormatearCadenas(Nz(data.DrOrigen("Dato"), String.Empty), numLongitud, True)
                        End If
                        strResult = ProcessServer.ExecuteTask(Of DataFormatearCadenas, String)(AddressOf FormatearCadenas, oDataFCad, services)
                    Else
                        Dim oDataFCad As New DataFormatearCadenas
                        If bolDeclarar Then
                            oDataFCad = New DataFormatearCadenas(Nz(data.DrOrigen("ValorDeclarado"), String.Empty), numLongitud, True)
                        Else
                            oDataFCad = New DataFormatearCadenas(Nz(data.DrOrigen("Dato"), String.Empty), numLongitud, True)
                        End If
                        strResult = ProcessServer.ExecuteTask(Of DataFormatearCadenas, String)(AddressOf FormatearCadenas, oDataFCad, services)
                    End If
                Case EnumTipoCampoDeclaracion.CadenaEDI
                    Dim oDataFCad As DataFormatearCadenas
                    If bolDeclarar Then
                        oDataFCad = New DataFormatearCadenas(Nz(data.DrOrigen("ValorDeclarado"), String.Empty), numLongitud, False)
                    Else
                        oDataFCad = New DataFormatearCadenas(Nz(data.DrOrigen("Dato"), String.Empty), numLongitud, False)
                    End If
                    strResult = ProcessServer.ExecuteTask(Of DataFormatearCadenas, String)(AddressOf FormatearCadenas, oDataFCad, services)
                Case EnumTipoCampoDeclaracion.Fecha
                    ' IIf evaluates both arguments before choosing, so DrOrigen must contain both
                    ' the Dato and the ValorDeclarado columns even though only one value is used.
                    strResult = ProcessServer.ExecuteTask(Of String, String)(AddressOf FormatearFechas, CType(Nz(IIf(Not bolDeclarar, data.DrOrigen("Dato"), data.DrOrigen("ValorDeclarado")), String.Empty), String), services)
                Case EnumTipoCampoDeclaracion.Alfanumerico
                    Dim oDataFCad As DataFormatearAlfaNum
                    If bolDeclarar Then
                        oDataFCad = New DataFormatearAlfaNum(Nz(data.DrOrigen("ValorDeclarado"), 0), numLongitud)
                    Else
                        oDataFCad = New DataFormatearAlfaNum(Nz(data.DrOrigen("Importe"), 0), numLongitud)
                    End If
                    strResult = ProcessServer.ExecuteTask(Of DataFormatearAlfaNum, String)(AddressOf FormatearAlfanumericos, oDataFCad, services)

                Case EnumTipoCampoDeclaracion.NumericoEDI
                    Dim oDataNumEDI As DataFormatearNumerosEDI
                    If bolDeclarar Then
                        oDataNumEDI = New DataFormatearNumerosEDI(Nz(data.DrOrigen("ValorDeclarado"), 0), numLongitud)
                    Else
                        oDataNumEDI = New DataFormatearNumerosEDI(Nz(data.DrOrigen("Importe"), 0), numLongitud)
                    End If
                    strResult = ProcessServer.ExecuteTask(Of DataFormatearNumerosEDI, String)(AddressOf FormatearNumerosEDI, oDataNumEDI, services)
                Case EnumTipoCampoDeclaracion.NumericoNaeat
                    Dim oDataFCad As DataFormatearNumerosNAEAT
                    If bolDeclarar Then
                        oDataFCad = New DataFormatearNumerosNAEAT(Nz(data.DrOrigen("ValorDeclarado"), 0), numLongitud)
                    Else
                        oDataFCad = New DataFormatearNumerosNAEAT(Nz(data.DrOrigen("Importe"), 0), numLongitud)
                    End If
                    strResult = ProcessServer.ExecuteTask(Of DataFormatearNumerosNAEAT, String)(AddressOf FormatearNumerosNAEAT, oDataFCad, services)
                Case EnumTipoCampoDeclaracion.NumericoNumericoSignoMenos
                    Dim oDataNumSignMinusNaeat As DataFormatearNumerosNAEAT
                    If bolDeclarar Then
                        oDataNumSignMinusNaeat = New DataFormatearNumerosNAEAT(Nz(data.DrOrigen("ValorDeclarado"), 0), numLongitud)
                    Else
                        oDataNumSignMinusNaeat = New DataFormatearNumerosNAEAT(Nz(data.DrOrigen("Importe"), 0), numLongitud)
                    End If
                    strResult = ProcessServer.ExecuteTask(Of DataFormatearNumerosNAEAT, String)(AddressOf FormatearNumericoSignoMenos, oDataNumSignMinusNaeat, services)
                Case EnumTipoCampoDeclaracion.NumericoNumericoSignoVacio
                    Dim oDataNumSignEmptyNaeat As DataFormatearNumerosNAEAT
                    If bolDeclarar Then
                        oDataNumSignEmptyNaeat = New DataFormatearNumerosNAEAT(Nz(data.DrOrigen("ValorDeclarado"), 0), numLongitud)
                    Else
                        oDataNumSignEmptyNaeat = New DataFormatearNumerosNAEAT(Nz(data.DrOrigen("Importe"), 0), numLongitud)
                    End If
                    strResult = ProcessServer.ExecuteTask(Of DataFormatearNumerosNAEAT, String)(AddressOf FormatearNumericoSignoVacio, oDataNumSignEmptyNaeat, services)
            End Select
        End If

        ' Delimiting runs after formatting, so the qualifier wraps the already padded value. For
        ' example, "0042" becomes "0042"; with quotes and a semicolon.
        If data.RtReq.TipoSalidaFichero = enumTipoSalidaFicheroDeclaracion.Delimitado Then
            Dim oDataTrataCampoDel As New DataTrataCampoDel(strResult, data.RtReq)
            strResult = ProcessServer.ExecuteTask(Of DataTrataCampoDel, String)(AddressOf TratarCampoFicheroDelimitado, oDataTrataCampoDel, services)
        End If

        ' Appending String.Empty turns a DBNull Descripcion or DividirPor into "". The type row
        ' must contain the Pagina, Numero, Posicion and TipoDato columns.
        rd = New DataFicheroTextoInfo(data.DrTipo("Pagina"), data.DrTipo("Numero"), data.DrTipo("Posicion"), data.DrTipo("Descripcion") & String.Empty)
        rd.Valor = strResult
        rd.TipoDato = data.DrTipo("TipoDato")
        rd.DividirPor = data.DrTipo("DividirPor") & String.Empty
        ' The log is a single object obtained from services, so every field formatted with the
        ' same provider adds to it in call order.
        rdlog = services.GetService(Of DataFicheroTextoLog)()
        rdlog.Add(rd)

        ' The returned text matches the logged Valor, including any qualifier and delimiter.
        Return strResult
    End Function
#End Region

#Region "Tratar Campo Delimitado"
    ''' <summary>
    ''' Adds the text qualifier first and then the column delimiter, changing data.StrReturn in
    ''' place and returning it. With Comillas and PuntoComa, ABC becomes "ABC"; and with Apostrofes
    ''' and Tabulador, 'ABC' followed by a tab. Any other enum value leaves that step unchanged.
    ''' </summary>
    <Task()> Public Shared Function TratarCampoFicheroDelimitado(ByVal data As DataTrataCampoDel, ByVal services As ServiceProvider) As String
        Select Case data.RtReq.DataDelim.IDCalTexto
            Case enumFichCalifTexto.Comillas
                data.StrReturn = """" & data.StrReturn & """"
            Case enumFichCalifTexto.Apostrofes
                data.StrReturn = "'" & data.StrReturn & "'"
        End Select

        Select Case data.RtReq.DataDelim.IDDelCol
            Case enumFichDelimCol.Coma
                data.StrReturn = data.StrReturn & ","
            Case enumFichDelimCol.PuntoComa
                data.StrReturn = data.StrReturn & ";"
            Case enumFichDelimCol.Barra
                data.StrReturn = data.StrReturn & "/"
            Case enumFichDelimCol.Tabulador
                data.StrReturn = data.StrReturn & vbTab
            Case enumFichDelimCol.Pleca
                data.StrReturn = data.StrReturn & "|"
        End Select

        Return data.StrReturn
    End Function
#End Region

#Region "Formatear Alfanumericos"
    ''' <summary>
    ''' Writes the amount in hundredths with no decimal point, using one sign position and Relleno -
    ''' 1 digits. For example, 12.5 with Relleno 8 becomes 1250, shown as " 0001250"; -3.2 becomes
    ''' "N0000320"; and 0 becomes " 0000000".
    ''' </summary>
    <Task()> Public Shared Function FormatearAlfanumericos(ByVal data As DataFormatearAlfaNum, ByVal services As ServiceProvider) As String
        Dim strRelleno As String

        If data.Relleno.HasValue Then
            ' Math.Round with no mode uses banker's rounding, so an exact half-cent goes to the
            ' even cent before the value is multiplied by 100.
            Dim lngImporteModificado As Long = CLng(Math.Round(data.Numero, 2) * 100)
            If lngImporteModificado > 0 Then
                ' One position is reserved for the leading space or "N", so the digit pattern is
                ' one shorter than the field. The pattern sets a minimum width only, so longer
                ' amounts are not cut.
                strRelleno = New String("0"c, data.Relleno - 1)
                Return Space(1) & Format(lngImporteModificado, strRelleno)
            ElseIf lngImporteModificado < 0 Then
                strRelleno = New String("0"c, data.Relleno - 1)
                Return "N" & Format(Math.Abs(lngImporteModificado), strRelleno)
            ElseIf lngImporteModificado = 0 Then
                Return Space(1) & New String("0"c, data.Relleno - 1)
            End If
        Else
            Return (data.Numero.ToString)
        End If

    End Function
#End Region

#Region "Formatear Numeros"
    ''' <summary>
    ''' Pads the absolute value with leading zeros up to Relleno digits. For example, 42 with
    ''' Relleno 5 gives "00042". The zero pattern also rounds fractions, so 12.7 with Relleno 3
    ''' gives "013", and numbers longer than Relleno come out at full length.
    ''' </summary>
    <Task()> Public Shared Function FormatearNumeros(ByVal data As DataFormatearNumeros, ByVal services As ServiceProvider) As String
        Dim strRelleno As String

        If data.Relleno.HasValue Then
            If data.Numero > 0 Then
                strRelleno = New String("0"c, data.Relleno)
                Return Format(data.Numero, strRelleno)
            ElseIf data.Numero < 0 Then
                strRelleno = New String("0"c, data.Relleno)
                ' The sign is dropped here, so -42 and 42 both give "00042". Use
                ' FormatearNumerosSigno when the sign must appear.
                Return Format(Math.Abs(data.Numero), strRelleno)
            ElseIf data.Numero = 0 Then
                Return New String("0"c, data.Relleno)
            End If
        Else
            Return (data.Numero.ToString)
        End If

    End Function
#End Region

#Region "Formatear Numeros Signo"
    ''' <summary>
    ''' Like FormatearNumeros, but the first position holds the sign and the digits use Relleno - 1
    ''' places. For example, with Relleno 4, 7 gives "+007", -7 gives "-007", and 0 gives " 000".
    ''' </summary>
    <Task()> Public Shared Function FormatearNumerosSigno(ByVal data As DataFormatearNumeros, ByVal services As ServiceProvider) As String
        Dim strRelleno As String

        If data.Relleno.HasValue Then
            If data.Numero <> 0 Then
                strRelleno = New String("0"c, data.Relleno - 1)
                If data.Numero > 0 Then
                    Return "+" & Format(data.Numero, strRelleno)
                Else
                    Return "-" & Format(Math.Abs(data.Numero), strRelleno)
                End If
            ElseIf data.Numero = 0 Then
                Return " " & New String("0"c, data.Relleno - 1)
            End If
        Else
            ' With no length set, the number is written as plain ToString, with no sign position
            ' or padding.
            Return (data.Numero.ToString)
        End If

    End Function
#End Region

End Class
