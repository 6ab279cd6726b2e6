' Builds the fixed-width pieces of bank payment files: company data for confirming, own-bank
' account fields, grouped payments, a remittance total, and helpers that pad, trim and clean
' numbers, text and dates. Every public function carries the Task attribute, and the functions
' here call one another through ProcessServer.ExecuteTask with a small data object, as the bank
' functions do with FormatearNumeros to zero-pad account fields. FormatearLongitud cleans text
' with TratarSimbolosEspeciales before padding, so removed symbols never take up width. Option
' Compare Text makes plain string comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class General

    <[Task]()> _
    Public Shared Function GetDatosEmpresaConforming(ByVal data As Object, ByVal services As ServiceProvider) As DataEmpresaConfirming
        Dim odtDatosEmpresa As Negocio.DatosEmpresaInfo
        Dim oDataEmpresaConfirming As DataEmpresaConfirming

        ' The company record comes from the ObtenerDatosEmpresa task run with no input, and the
        ' result is copied field by field into a new DataEmpresaConfirming.
        odtDatosEmpresa = ProcessServer.ExecuteTask(Of Object, Negocio.DatosEmpresaInfo)(AddressOf Negocio.DatosEmpresa.ObtenerDatosEmpresa, Nothing, services)

        oDataEmpresaConfirming = New DataEmpresaConfirming

        With oDataEmpresaConfirming
            .CIF = odtDatosEmpresa.CIF
            .NombreEmpresa = odtDatosEmpresa.DescEmpresa
            ' The address is split over two 36-character fields: appending 36 spaces and cutting
            ' at 36 always yields exactly 36 characters, whether the address is shorter or longer.
            .Direccion1 = Left(odtDatosEmpresa.Direccion & Space(36), 36)
            If Length(odtDatosEmpresa.Direccion) > 36 Then
                ' The second line is the address with its first 36 characters removed as text
                ' (case-insensitive), then trimmed. For a 50-character address, the last 14
                ' characters are trimmed and padded to 36. Anything past 72 characters is dropped,
                ' and for addresses of 36 or fewer characters Direccion2 is left unset.
                Dim values As String = Replace(odtDatosEmpresa.Direccion, Left(odtDatosEmpresa.Direccion, 36), "", , -1, CompareMethod.Text).Trim
                .Direccion2 = Left(values & Space(36), 36)
            End If
            .CodPostal = odtDatosEmpresa.CodPostal
            .Poblacion = odtDatosEmpresa.Poblacion
            .Provincia = odtDatosEmpresa.Provincia
        End With
        Return oDataEmpresaConfirming

    End Function

    ''' <summary>
    ''' Reads the own bank given by data.IDBancoPropio and fills a DatosBancoFicheros. The customer
    ''' code depends on data.TipoConfirming. Entidad, Sucursal, DC and NCuenta always end
    ''' zero-padded to 4, 4, 2 and 10 characters.
    ''' </summary>
    <[Task]()> _
    Public Shared Function GetDatosBanco(ByVal data As DataFicheros, ByVal services As ServiceProvider) As DatosBancoFicheros
        Dim oDatosBanco As DatosBancoFicheros
        Dim oBanco As Negocio.BancoPropio
        Dim dtBanco As DataTable
        Dim drBanco As DataRow

        oDatosBanco = New DatosBancoFicheros
        oDatosBanco.IDBanco = data.IDBancoPropio
        oBanco = New Negocio.BancoPropio

        dtBanco = oBanco.SelOnPrimaryKey(data.IDBancoPropio)
        ' With no matching row, the Else branch fills placeholder texts instead of failing, so the
        ' caller always gets an object back.
        If dtBanco IsNot Nothing AndAlso dtBanco.Rows.Count > 0 Then
            drBanco = dtBanco.Rows(0)
            ' Entidad, Sucursal, DC, Cuenta MUY IMPORTANTE PARA EL FICHERO
            If Length(drBanco("IDBanco")) = 0 OrElse Length(drBanco("Sucursal")) = 0 OrElse Length(drBanco("DigitoControl")) = 0 OrElse Length(drBanco("NCuenta")) = 0 Then
                ' Any empty part of the four-part account reports an error naming the bank through
                ' GenerateError, before the values are copied.
                ApplicationService.GenerateError("Revise los datos de la Cuenta del Banco Propio |.", Quoted(drBanco("DescBancoPropio")))
            End If
            ' Nz supplies 0 for an empty column. The final padding below turns that 0 into "0000"
            ' for Entidad.
            oDatosBanco.Entidad = Nz(drBanco("IDBanco"), 0)
            oDatosBanco.Sucursal = Nz(drBanco("Sucursal"), 0)
            oDatosBanco.DC = Nz(drBanco("DigitoControl"), 0)
            oDatosBanco.NCuenta = Nz(drBanco("NCuenta"), 0)

            'Direccion
            oDatosBanco.Direccion = Nz(drBanco("Domicilio"), "Sin Direccion.")

            'Datos Globales
            oDatosBanco.CodClie = Nz(IIf(data.TipoConfirming = enumFichRemesaPago.CadaPagoParaCadaPagoAgrupado, drBanco("IDClienteConfirming"), _
                                          drBanco("IDClienteConfirmingProntoPago")), _
                                          Space(6))
            ' The prefix is cut to its first 4 characters, and the fallback text is cut the same
            ' way.
            oDatosBanco.PrefijoIBAN = Left(Nz(drBanco("PrefijoIBAN"), "SinIBAN"), 4)
            oDatosBanco.Sufijo = Nz(drBanco("SufijoRemesas"), Space(3))
            ' Appending String.Empty turns the column into a string before it is left-padded with
            ' zeros to 34 characters. The SWIFT code on the next line is padded to 11 the same
            ' way.
            oDatosBanco.CodigoIBAN = ProcessServer.ExecuteTask(Of DataFormatearNumeros, String)(AddressOf FormatearNumeros, New DataFormatearNumeros(drBanco("CodigoIBAN") & String.Empty, 34), services)
            oDatosBanco.SWIFT = ProcessServer.ExecuteTask(Of DataFormatearNumeros, String)(AddressOf FormatearNumeros, New DataFormatearNumeros(drBanco("SWIFT") & String.Empty, 11), services)
        Else
            oDatosBanco.Entidad = "ENTI"
            oDatosBanco.Sucursal = "SUCU"
            oDatosBanco.DC = "DC"
            oDatosBanco.NCuenta = "Sin Cuenta Def."
            oDatosBanco.Direccion = "Sin Direccion."
            oDatosBanco.CodClie = Space(6)
            oDatosBanco.PrefijoIBAN = Left("SinIBAN", 4)
            oDatosBanco.Sufijo = Space(3)
            oDatosBanco.CodigoIBAN = "Sin CodigoIBAN"
            oDatosBanco.SWIFT = "Sin SWIFT"
        End If

        ' This padding runs on both branches. Because FormatearNumeros returns all zeros when a
        ' value is longer than its width, the 15-character "Sin Cuenta Def." becomes "0000000000",
        ' while "ENTI", "SUCU" and "DC" already fit and stay as they are.
        oDatosBanco.Entidad = ProcessServer.ExecuteTask(Of DataFormatearNumeros, String)(AddressOf FormatearNumeros, New DataFormatearNumeros(oDatosBanco.Entidad, 4), services)
        oDatosBanco.Sucursal = ProcessServer.ExecuteTask(Of DataFormatearNumeros, String)(AddressOf FormatearNumeros, New DataFormatearNumeros(oDatosBanco.Sucursal, 4), services)
        oDatosBanco.DC = ProcessServer.ExecuteTask(Of DataFormatearNumeros, String)(AddressOf FormatearNumeros, New DataFormatearNumeros(oDatosBanco.DC, 2), services)
        oDatosBanco.NCuenta = ProcessServer.ExecuteTask(Of DataFormatearNumeros, String)(AddressOf FormatearNumeros, New DataFormatearNumeros(oDatosBanco.NCuenta, 10), services)
        Return oDatosBanco
    End Function

    ''' <summary>
    ''' Same steps as GetDatosBanco, but the bank is given directly by its ID, and the customer code
    ''' always comes from IDClienteConfirming, with no choice by confirming type.
    ''' </summary>
    <[Task]()> _
    Public Shared Function GetDatosBancoRemesa(ByVal IDBancoPropio As String, ByVal services As ServiceProvider) As DatosBancoFicheros
        Dim oDatosBanco As DatosBancoFicheros
        Dim oBanco As Negocio.BancoPropio
        Dim dtBanco As DataTable
        Dim drBanco As DataRow

        oDatosBanco = New DatosBancoFicheros
        oDatosBanco.IDBanco = IDBancoPropio
        oBanco = New Negocio.BancoPropio

        dtBanco = oBanco.SelOnPrimaryKey(IDBancoPropio)
        If dtBanco IsNot Nothing AndAlso dtBanco.Rows.Count > 0 Then
            drBanco = dtBanco.Rows(0)
            ' Entidad, Sucursal, DC, Cuenta MUY IMPORTANTE PARA EL FICHERO
            If Length(drBanco("IDBanco")) = 0 OrElse Length(drBanco("Sucursal")) = 0 OrElse Length(drBanco("DigitoControl")) = 0 OrElse Length(drBanco("NCuenta")) = 0 Then
                ApplicationService.GenerateError("Revise los datos de la Cuenta del Banco Propio |.", Quoted(drBanco("DescBancoPropio")))
            End If
            oDatosBanco.Entidad = Nz(drBanco("IDBanco"), 0)
            oDatosBanco.Sucursal = Nz(drBanco("Sucursal"), 0)
            oDatosBanco.DC = Nz(drBanco("DigitoControl"), 0)
            oDatosBanco.NCuenta = Nz(drBanco("NCuenta"), 0)

            'Direccion
            oDatosBanco.Direccion = Nz(drBanco("Domicilio"), "Sin Direccion.")

            'Datos Globales
            oDatosBanco.CodClie = Nz(drBanco("IDClienteConfirming"), Space(6))
            oDatosBanco.PrefijoIBAN = Left(Nz(drBanco("PrefijoIBAN"), "SinIBAN"), 4)
            oDatosBanco.Sufijo = Nz(drBanco("SufijoRemesas"), Space(3))
            oDatosBanco.CodigoIBAN = ProcessServer.ExecuteTask(Of DataFormatearNumeros, String)(AddressOf FormatearNumeros, New DataFormatearNumeros(drBanco("CodigoIBAN") & String.Empty, 34), services)
            oDatosBanco.SWIFT = ProcessServer.ExecuteTask(Of DataFormatearNumeros, String)(AddressOf FormatearNumeros, New DataFormatearNumeros(drBanco("SWIFT") & String.Empty, 11), services)
        Else
            oDatosBanco.Entidad = "ENTI"
            oDatosBanco.Sucursal = "SUCU"
            oDatosBanco.DC = "DC"
            oDatosBanco.NCuenta = "Sin Cuenta Def."
            oDatosBanco.Direccion = "Sin Direccion."
            oDatosBanco.CodClie = Space(6)
            oDatosBanco.PrefijoIBAN = Left("SinIBAN", 4)
            oDatosBanco.Sufijo = Space(3)
            oDatosBanco.CodigoIBAN = "Sin CodigoIBAN"
            oDatosBanco.SWIFT = "Sin SWIFT"
        End If

        oDatosBanco.Entidad = ProcessServer.ExecuteTask(Of DataFormatearNumeros, String)(AddressOf FormatearNumeros, New DataFormatearNumeros(oDatosBanco.Entidad, 4), services)
        oDatosBanco.Sucursal = ProcessServer.ExecuteTask(Of DataFormatearNumeros, String)(AddressOf FormatearNumeros, New DataFormatearNumeros(oDatosBanco.Sucursal, 4), services)
        oDatosBanco.DC = ProcessServer.ExecuteTask(Of DataFormatearNumeros, String)(AddressOf FormatearNumeros, New DataFormatearNumeros(oDatosBanco.DC, 2), services)
        oDatosBanco.NCuenta = ProcessServer.ExecuteTask(Of DataFormatearNumeros, String)(AddressOf FormatearNumeros, New DataFormatearNumeros(oDatosBanco.NCuenta, 10), services)
        Return oDatosBanco
    End Function

    ''' <summary>
    ''' Returns the payments whose IDPagoAgrupado equals IDPago, each with its purchase invoice
    ''' data.
    ''' </summary>
    <[Task]()> _
    Public Shared Function GetPagosAgrupados(ByVal IDPago As Integer, ByVal services As ServiceProvider) As DataTable
        Dim sSql As String
        ' The LEFT OUTER JOIN keeps payments that have no purchase invoice; their
        ' tbFacturaCompraCabecera columns come back null. IDPago is an Integer, so its text can
        ' only be digits and an optional sign.
        sSql = "SELECT tbFacturaCompraCabecera.SuFactura, tbPago.NFactura, tbPago.FechaVencimiento, " & _
                "tbFacturaCompraCabecera.FechaFactura,tbPago.ImpVencimientoA, tbPago.IDPagoAgrupado," & _
                "tbFacturaCompraCabecera.NFactura FROM tbPago LEFT OUTER JOIN tbFacturaCompraCabecera ON " & _
                "tbPago.IDFactura = tbFacturaCompraCabecera.IDFactura WHERE tbPago.IdPagoAgrupado= " & IDPago.ToString

        Return CType(AdminData.Execute(sSql, ExecuteCommand.ExecuteReader, False), DataTable)

    End Function

    <[Task]()> _
    Public Shared Function GetTotalRemesa(ByVal IDProcess As Guid, ByVal services As ServiceProvider) As Double
        Dim sSql As String
        ' Sums ImpVencimientoA over the payments linked through xNumericCheck.IdEnlace to the
        ' given process. The WHERE filter on xNumericCheck drops payments with no xNumericCheck
        ' row, so only linked payments are counted.
        sSql = "SELECT SUM(tbPago.ImpVencimientoA) AS ImporteVto FROM xNumericCheck RIGHT OUTER JOIN tbPago ON xNumericCheck.IdEnlace = tbPago.IDPago WHERE xNumericCheck.IdProcess = '" & IDProcess.ToString & "'"
        Return CType(AdminData.Execute(sSql, ExecuteCommand.ExecuteScalar, False), Double)
    End Function


#Region "Funciones Utilizadas para formatear datos, Fechas, etc.."

    <Serializable()> _
    Public Class dataFormatearNumerico
        Public Valor As Double
        Public Longitud As Integer
        Public NumDecimales As Integer
        Public Sub New(ByVal Valor As Double, ByVal Longitud As Integer, ByVal NumDecimales As Integer)
            Me.Valor = Valor
            Me.Longitud = Longitud
            Me.NumDecimales = NumDecimales
        End Sub
    End Class

    ''' <summary>
    ''' Produces an implied-decimal figure with no separator. For Valor 12.7, Longitud 10 and
    ''' NumDecimales 2, the integer part is "00000012" and the decimals are "70", giving
    ''' "0000001270".
    ''' </summary>
    <[Task]()> _
    Public Shared Function FormatearNumerico(ByVal data As dataFormatearNumerico, ByVal services As ServiceProvider) As String

        Dim strParteEntera As String
        Dim strParteDecimal As String
        Dim strCeros As String
        Dim astrNumero() As String
        Dim Resultado As String = String.Empty

        ' The zero mask only sets a minimum width for the integer part; an integer part with more
        ' digits than the mask comes out longer.
        strCeros = StrDup(data.Longitud - data.NumDecimales, "0")
        ' Formatea el número con la parte entera.
        astrNumero = Split(data.Valor.ToString(System.Globalization.CultureInfo.InvariantCulture), ".")
        ' Fix drops the fraction, so the integer part of 12.7 is 12. The decimals come from the text
        ' of Valor instead.
        strParteEntera = Format(Fix(data.Valor), strCeros)

        ' Formatea los decimales.
        strParteDecimal = Resultado
        If astrNumero.Length > 1 Then
            ' Decimals are cut, not rounded, so 12.789 with 2 decimals gives "78". Short decimals
            ' are right-filled with zeros.
            strParteDecimal = Left(astrNumero(1) & StrDup(data.NumDecimales, "0"), data.NumDecimales)
        Else
            strParteDecimal = StrDup(data.NumDecimales, "0")
        End If

        Return strParteEntera & strParteDecimal

    End Function

    <Serializable()> _
    Public Class DataFormatearNumeros
        Public Numero As String
        Public Relleno As Integer
        Public Sub New(ByVal Numero As String, ByVal Relleno As Integer)
            Me.Numero = Numero
            Me.Relleno = Relleno
        End Sub
    End Class
    ''' <summary>
    ''' Left-pads Numero with zeros to Relleno characters: "123" with width 5 gives "00123". The
    ''' padded value is also written back into data.Numero.
    ''' </summary>
    <[Task]()> _
    Public Shared Function FormatearNumeros(ByVal data As DataFormatearNumeros, ByVal services As ServiceProvider) As String

        Dim strResultado As String

        ' A value longer than the width is not cut; it is replaced by Relleno zeros, so "123456"
        ' with width 5 gives "00000". A Nothing Numero fails on .Length here.
        If (data.Relleno - data.Numero.Length) < 0 Then
            Return New String("0"c, data.Relleno)
        Else
            strResultado = New String("0"c, data.Relleno - data.Numero.Length)
        End If

        ' When Numero already has exactly Relleno characters, no zeros are added and it is
        ' returned unchanged.
        If strResultado.Length > 0 Then
            data.Numero = strResultado & data.Numero
        End If

        Return data.Numero

    End Function

    <Serializable()> _
    Public Class DataFormatearLongitud
        Public Texto As String
        Public Longitud As Integer
        Public TratarSimbolosEspeciales As Boolean
        Public EmpezarPorDerecha As Boolean
        Public Sub New(ByVal Texto As String, ByVal Longitud As Integer, Optional ByVal TratarSimbolosEspeciales As Boolean = True, Optional ByVal EmpezarPorDerecha As Boolean = False)
            Me.Texto = Texto
            Me.Longitud = Longitud
            Me.TratarSimbolosEspeciales = TratarSimbolosEspeciales
            Me.EmpezarPorDerecha = EmpezarPorDerecha
        End Sub
    End Class

    ' Define the width of the string by working out the number of spaces and adding it to the end or start of the text.
    <[Task]()> _
    Public Shared Function FormatearLongitud(ByVal data As DataFormatearLongitud, ByVal services As ServiceProvider) As String


        ' Left alignment pads spaces on the right and keeps the first Longitud characters, so
        ' "ABCDEFG" with width 5 gives "ABCDE".
        If data.EmpezarPorDerecha = False Then
            If data.TratarSimbolosEspeciales = False Then
                Return Left(data.Texto & Space(data.Longitud), data.Longitud)
            Else
                ' Cleaning uses ExcluirN True and SimbolosExtendidos False, so ñ becomes N and
                ' hyphens are removed.
                data.Texto = ProcessServer.ExecuteTask(Of DataTratarSimbolosEspeciales, String)(AddressOf TratarSimbolosEspeciales, _
                New DataTratarSimbolosEspeciales(data.Texto, True, False), services)
                Return Left(data.Texto & Space(data.Longitud), data.Longitud)
            End If
        Else
            If data.TratarSimbolosEspeciales = False Then
                ' Right alignment pads spaces on the left and keeps the last Longitud characters,
                ' so "ABC" with width 5 gives "  ABC", and "ABCDEFG" gives "CDEFG".
                Return Right(Space(data.Longitud) & data.Texto, data.Longitud)
            Else
                data.Texto = ProcessServer.ExecuteTask(Of DataTratarSimbolosEspeciales, String)(AddressOf TratarSimbolosEspeciales, _
                New DataTratarSimbolosEspeciales(data.Texto, True, False), services)
                Return Right(Space(data.Longitud) & data.Texto, data.Longitud)
            End If
        End If
    End Function

    <Serializable()> _
    Public Class DataFormatearFechas
        Public Fecha As DateTime
        Public Formato As String
        Public Sub New(ByVal Fecha As String, Optional ByVal Formato As String = "ddMMyy")
            ' The date arrives as text and is parsed with CDate under the current culture. Text
            ' that cannot be read as a date raises an InvalidCastException when the object is
            ' built, not when it is formatted.
            Me.Fecha = CDate(Fecha)
            Me.Formato = Formato
        End Sub
    End Class

    <[Task]()> _
    Public Shared Function FormatearFechas(ByVal data As DataFormatearFechas, ByVal services As ServiceProvider) As String
        ' With the default "ddMMyy" pattern, the result is six digits: two each for day, month and
        ' year.
        Return Format(data.Fecha, data.Formato)
    End Function

    ''' <summary>
    ''' Input for TratarSimbolosEspeciales. ExcluirN switches the ñ-to-N replacement, and
    ''' SimbolosExtendidos keeps the hyphen.
    ''' </summary>
    Public Class DataTratarSimbolosEspeciales
        Public Cadena As String
        Public ExcluirN As Boolean
        Public SimbolosExtendidos As Boolean
        Public Sub New(ByVal Cadena As String, Optional ByVal ExcluirN As Boolean = True, Optional ByVal SimbolosExtendidos As Boolean = False)
            Me.Cadena = Cadena
            Me.ExcluirN = ExcluirN
            Me.SimbolosExtendidos = SimbolosExtendidos
        End Sub
    End Class

    ''' <summary>
    ''' Strips ASCII punctuation, turns accented vowels into plain capitals and removes the
    ''' remaining codes 128 to 255. Spaces, digits and unaccented letters keep their case. For
    ''' example, "Peña, S.L." with ExcluirN gives "PeNa SL". The result is also left in data.Cadena.
    ''' </summary>
    <[Task]()> _
    Public Shared Function TratarSimbolosEspeciales(ByVal data As DataTratarSimbolosEspeciales, ByVal services As ServiceProvider) As String

        Dim intContCaracter As Integer


        ' Elimina los signos de puntuación.
        Dim aExcepciones() As Integer = New Integer() {45}
        ' Codes 33 to 47 are "!" through "/". Only code 45, the hyphen, is spared, and only when
        ' SimbolosExtendidos is set.
        For intContCaracter = 33 To 47
            If Not (data.SimbolosExtendidos AndAlso aExcepciones.Contains(intContCaracter)) Then
                data.Cadena = Replace(data.Cadena, Chr(intContCaracter), "", 1, -1, CompareMethod.Binary)
            End If
        Next
        For intContCaracter = 58 To 64
            data.Cadena = Replace(data.Cadena, Chr(intContCaracter), "", 1, -1, CompareMethod.Binary)
        Next
        For intContCaracter = 91 To 96
            data.Cadena = Replace(data.Cadena, Chr(intContCaracter), "", 1, -1, CompareMethod.Binary)
        Next
        For intContCaracter = 123 To 126
            data.Cadena = Replace(data.Cadena, Chr(intContCaracter), "", 1, -1, CompareMethod.Binary)
        Next
        ' Elimina las letras especiales.
        If data.ExcluirN Then
            ' ñ and Ñ both become a capital N, as the vowels below become capitals.
            data.Cadena = Replace(data.Cadena, "ñ", "N", 1, -1, CompareMethod.Binary)
            data.Cadena = Replace(data.Cadena, "Ñ", "N", 1, -1, CompareMethod.Binary)
        End If
        data.Cadena = Replace(data.Cadena, "Á", "A", 1, -1, CompareMethod.Binary)
        data.Cadena = Replace(data.Cadena, "á", "A", 1, -1, CompareMethod.Binary)
        data.Cadena = Replace(data.Cadena, "É", "E", 1, -1, CompareMethod.Binary)
        data.Cadena = Replace(data.Cadena, "é", "E", 1, -1, CompareMethod.Binary)
        data.Cadena = Replace(data.Cadena, "Í", "I", 1, -1, CompareMethod.Binary)
        data.Cadena = Replace(data.Cadena, "í", "I", 1, -1, CompareMethod.Binary)
        data.Cadena = Replace(data.Cadena, "Ó", "O", 1, -1, CompareMethod.Binary)
        data.Cadena = Replace(data.Cadena, "ó", "O", 1, -1, CompareMethod.Binary)
        data.Cadena = Replace(data.Cadena, "Ú", "U", 1, -1, CompareMethod.Binary)
        data.Cadena = Replace(data.Cadena, "ú", "U", 1, -1, CompareMethod.Binary)

        ' Chr maps 128 to 255 through the system ANSI code page, so which characters this loop
        ' removes depends on that page. The vowel replacements run first, so those vowels survive
        ' as plain letters. With ExcluirN off, an ñ is removed here if the code page places it in
        ' this range.
        For intContCaracter = 128 To 255
            data.Cadena = Replace(data.Cadena, Chr(intContCaracter), "", 1, -1, CompareMethod.Binary)
        Next

        Return data.Cadena
    End Function

#End Region

End Class
