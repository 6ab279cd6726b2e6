' Builds a bank confirming payment file for the payments selected under a process id. The result
' is a one-column DataTable of fixed-width text lines, one row per record. The shared function
' reads the payments, the bank account and the company data, then writes six ordering-party header
' records. Next comes a block of nine records per payment in the MonedaA currency, closed by a
' 0860 total, then one block per other currency, opened by 0471 and closed by 0871, and finally a
' 0962 grand total. Amounts in cents and record counters run across the blocks, so the records
' must be written in this order, and Option Compare Text makes the string equality tests
' case-insensitive.
Option Compare Text

#If Not PocketPC Then

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE

''' <summary>
''' Holds no state; the constants give the widths requested from General.FormatearLongitud, and the
''' position comments below assume each call returns exactly that many characters.
''' </summary>
Public Class ConfirmingBankia

#Region "Constantes"
    ''' <summary>
    ''' Ordering-party widths: CIF 9 (positions 5-13), company name 40 (32-71), remittance 12
    ''' (17-28), contract 11 (17-27) and 36 for the text of header records 003-005 (32-67).
    ''' </summary>
    Private Const cnLONG_CIF = 9
    Private Const cnLONG_NOMEMPRESA = 40
    Private Const cnLONG_REMESA = 12
    Private Const cnLONG_CONTRATOOIE = 11
    Private Const cnLONG_GENERAL_CABECERA = 36


    ''' <summary>
    ''' Beneficiary widths: CIF 12 (positions 17-28 in most individual records), SWIFT 11, and 36
    ''' for the name, address, town, country and e-mail texts.
    ''' </summary>
    Private Const cnLONG_CIF_BENEFICIARIO = 12
    Private Const cnLONG_SWIFT_BENEFICIARIO = 11
    Private Const cnLONG_GENERAL_BENEFICIARIO = 36

#End Region

    ''' <summary>
    ''' Returns every record in write order, each as one row of the Linea column; services is passed
    ''' on to every ExecuteTask call.
    ''' </summary>
    <Task()> Public Shared Function GenerarFicheroConfirmingBankia(ByVal DatosConf As DataFicheros, ByVal services As ServiceProvider) As DataTable
        ' The first selected row also supplies the contract, remittance and foreign-trade line
        ' written in the header records.
        Dim Datos As DataTable = New DataEngine().Filter("frmPagoContGenerarFichBankia", New GuidFilterItem("IDProcess", DatosConf.IDProcess), Nothing, Nothing, False, False)

        ' Nothing or zero rows is reported through GenerateError before any line is built.
        If Datos Is Nothing OrElse Datos.Rows.Count = 0 Then
            ApplicationService.GenerateError("No hay pagos seleccionados. No se generará el fichero.")
        End If

        Dim dtBanco As DataTable
        Dim dr As DataRow
        ' The bank data supplies the entity, branch, check digits and account number written at
        ' positions 44-63 of record 001, and the client code checked next.
        Dim DatosBanco As DatosBancoFicheros = ProcessServer.ExecuteTask(Of DataFicheros, DatosBancoFicheros)(AddressOf General.GetDatosBanco, DatosConf, services)

        ' Six blanks count as a missing client code; otherwise it is trimmed and right-aligned in
        ' six characters, so "123" becomes "   123" and "12345678" keeps its last six, "345678".
        If DatosBanco.CodClie = Space(6) Then
            ApplicationService.GenerateError("Debe introducir el código de cliente que somos para el banco en su ficha")
        Else
            DatosBanco.CodClie = Right(Space(6) & Trim(DatosBanco.CodClie), 6)
        End If

        Dim EmpresaDatos As DataEmpresaConfirming = ProcessServer.ExecuteTask(Of Object, DataEmpresaConfirming)(AddressOf General.GetDatosEmpresaConforming, Nothing, services)

        ' Formatted once and reused at positions 5-13 of every header, prefix and total record.
        Dim strCIF As String = ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(EmpresaDatos.CIF, ConfirmingBankia.cnLONG_CIF, True, False), services)
        dtBanco = New DataTable

        With dtBanco
            ' A single string column, one row per record.
            .Columns.Add("Linea", GetType(String))
        End With

        Dim strLINEA As String
        ' intCont starts at 1 and is bumped before each individual record; it is recomputed before
        ' the grand total, so only the 0860 record uses its running value.
        Dim intCont As Integer = 1


        'Registro 1 Cabecera de ordenante
        'Posiciones 1 - 4
        strLINEA = "0362"
        'Posiciones 5 - 13
        strLINEA &= strCIF
        'Posiciones 14 - 16 
        'rellenar a 0
        strLINEA &= "000"
        'Posiciones 17 - 27
        'Contrato de Ordenante Identificativo 
        'Asignado por la Entidad
        strLINEA = strLINEA & ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(Nz(Datos.Rows(0)("ContratoOIE"), Nothing)), ConfirmingBankia.cnLONG_CONTRATOOIE, True, False), services)

        'Posición 28
        strLINEA &= Space(1)

        'Posiciones 29 - 31 
        strLINEA &= "001"

        'Posiciones 32 - 37 
        strLINEA &= Format(Today, "ddMMyy")
        'Posiciones 38 - 43 
        strLINEA &= Format(Today, "ddMMyy")
        'Posiciones 44 - 47 
        strLINEA &= DatosBanco.Entidad

        'Posiciones 48 - 51 
        strLINEA &= DatosBanco.Sucursal

        'Posiciones 52 - 53 
        strLINEA &= DatosBanco.DC

        'Posiciones 54 - 63 
        strLINEA &= DatosBanco.NCuenta

        'Posición 64
        strLINEA &= "0"

        'Posiciones 65 - 72
        strLINEA &= Space(8)

        ' Record 001 reaches 72 characters when Entidad, Sucursal, DC and NCuenta are 4, 4, 2 and
        ' 10 characters long, as the position comments expect.
        dr = dtBanco.NewRow
        dr("Linea") = strLINEA
        dtBanco.Rows.Add(dr)


        'Registro número 2 Cabecera de ordenante 
        'Posiciones 1 - 4
        strLINEA = "0362"
        'Posiciones 5 - 13
        strLINEA &= strCIF
        'Posiciones 14 - 16 
        'rellenar a 0
        strLINEA &= "000"

        'Posiciones 17 - 28    
        strLINEA &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(Nz(Datos.Rows(0)("IDRemesa"), Nothing)), cnLONG_REMESA, True, False), services)

        'Posiciones 29 - 31 
        strLINEA &= "002"

        'Posiciones 32 - 71
        strLINEA &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(EmpresaDatos.NombreEmpresa, cnLONG_NOMEMPRESA, True, False), services)

        ' 16 + 12 + 3 + 40 = 71 characters, so one blank closes record 002 at 72.
        strLINEA &= Space(1)

        dr = dtBanco.NewRow
        dr("Linea") = strLINEA
        dtBanco.Rows.Add(dr)

        'Registro número 3 Cabecera de ordenante
        'Posiciones 1 - 4
        strLINEA = "0362"
        'Posiciones 5 - 13
        strLINEA &= strCIF
        'Posiciones 14 - 16 
        'rellenar a 0
        strLINEA &= "000"

        'Posiciones 17 - 28    
        strLINEA &= Space(12)

        'Posiciones 29 - 31 
        strLINEA &= "003"

        'Posiciones 32 - 67
        strLINEA &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(EmpresaDatos.Direccion1, ConfirmingBankia.cnLONG_GENERAL_CABECERA, True, False), services)

        ' 16 + 12 + 3 + 36 = 67, so five blanks close the record at 72; records 004 and 005 repeat
        ' this layout with the town and the foreign-trade line.
        strLINEA &= Space(5)

        dr = dtBanco.NewRow
        dr("Linea") = strLINEA
        dtBanco.Rows.Add(dr)

        'Registro número 4 Cabecera de ordenante
        'Posiciones 1 - 4
        strLINEA = "0362"
        'Posiciones 5 - 13
        strLINEA &= strCIF
        'Posiciones 14 - 16 
        'rellenar a 0
        strLINEA &= "000"

        'Posiciones 17 - 28    
        strLINEA &= Space(12)

        'Posiciones 29 - 31 
        strLINEA &= "004"

        'Posiciones 32 - 67
        strLINEA &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(EmpresaDatos.Poblacion, ConfirmingBankia.cnLONG_GENERAL_CABECERA, True, False), services)

        strLINEA &= Space(5)

        dr = dtBanco.NewRow
        dr("Linea") = strLINEA
        dtBanco.Rows.Add(dr)

        'Registro número 5 Cabecera de ordenante
        'Posiciones 1 - 4
        strLINEA = "0362"
        'Posiciones 5 - 13
        strLINEA &= strCIF
        'Posiciones 14 - 16 
        'rellenar a 0
        strLINEA &= "000"

        'Posiciones 17 - 28    
        strLINEA &= Space(12)

        'Posiciones 29 - 31 
        strLINEA &= "005"

        'Posiciones 32 - 67 
        strLINEA &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(Nz(Datos.Rows(0)("LineaComercioExterior"), Nothing)), ConfirmingBankia.cnLONG_GENERAL_CABECERA, True, False), services)

        strLINEA &= Space(5)

        dr = dtBanco.NewRow
        dr("Linea") = strLINEA
        dtBanco.Rows.Add(dr)

        'Registro número 6 Segundo registro del bloque de Cabecera de Ordenante
        strLINEA = "0460"
        strLINEA &= strCIF
        strLINEA &= "000"
        ' Record 0460 carries only the 16-character prefix; the other 56 positions are blanks.
        strLINEA &= Space(72 - Length(strLINEA))

        dr = dtBanco.NewRow
        dr("Linea") = strLINEA
        dtBanco.Rows.Add(dr)

        'Apunte individual 
        Dim strCabecera As String = "0660"
        ' Prefix of every individual record in the main-currency block: 0660, CIF and 000, 16
        ' characters.
        strCabecera &= strCIF
        strCabecera &= "000"

        'Sacar el parámetro 
        Dim strFrapagoAgrup As String = String.Concat(New Parametro().ObtenerPredeterminado("FRAPAGOAGR"), String.Empty)
        ' strFrapagoAgrup, built just above with String.Concat, is an empty string rather than
        ' Nothing when FRAPAGOAGR has no default. MonedaA of this cache selects the rows of the
        ' first block.
        Dim divisas As New MonedaCache

        ' Rows with a null IDMoneda are left out here and from the other-currency list, so they
        ' produce no records at all.
        Dim dataRowCollection As List(Of DataRow) = (From DrDivisa In Datos Where Not DrDivisa.IsNull("IDMoneda") AndAlso DrDivisa("IDMoneda") = divisas.MonedaA.ID).ToList()

        ' ImporteTotal and NumRegTotales run over every block for the 0962 record; ImporteTot and
        ' NumRegIndividuales are the current block's subtotals and NumRegTR counts its lines, all
        ' three reset between blocks.
        Dim ImporteTotal As Double, ImporteTot As Double
        Dim NumRegTotales As Integer, NumRegIndividuales As Integer, NumRegTR As Integer

        ' With no main-currency rows, neither these records nor the 0860 total are written, and
        ' the other blocks follow the 0460 record directly.
        If dataRowCollection.Count > 0 Then

            For Each DrDivisa As DataRow In dataRowCollection
                ' Each payment writes nine lines, and intCont is bumped once before each of them.
                intCont += 1
                NumRegTR += 1
                NumRegTotales += 1
                NumRegIndividuales += 1

                'Aumentamos Importes
                ImporteTotal += DrDivisa("ImpVencimientoA") * 100
                ' Amounts are held in cents: 1234.56 adds 123456 to both the grand total and the
                ' block subtotal.
                ImporteTot += DrDivisa("ImpVencimientoA") * 100

                ' IBAN
                strLINEA = strCabecera
                ' Beneficiary CIF at positions 17-28, repeated in every record of the payment
                ' except 042.
                strLINEA &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(DrDivisa("Cif")), cnLONG_CIF_BENEFICIARIO, True, False), services)
                strLINEA &= "033"
                strLINEA &= Left(CStr(DrDivisa("CodigoIban")), 2)
                strLINEA &= Mid(CStr(DrDivisa("CodigoIban")), 3, 2)
                ' The IBAN is split into country (2), check digits (2) and the remainder padded to
                ' 30; a remainder longer than 30 makes Space raise an error. That gives 16 + 12 +
                ' 3 + 2 + 2 + 30 = 65 characters before Concepto.
                strLINEA = strLINEA & Mid(CStr(DrDivisa("CodigoIban")), 5) & Space(30 - Length(Mid(CStr(DrDivisa("CodigoIban")), 5)))
                strLINEA &= DrDivisa("Concepto")
                ' The record reaches 72 characters when Concepto is one character long.
                strLINEA &= Space(6)

                dr = dtBanco.NewRow
                dr("Linea") = strLINEA
                dtBanco.Rows.Add(dr)

                intCont += 1

                'Importe 
                strLINEA = strCabecera
                strLINEA &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(DrDivisa("Cif")), cnLONG_CIF_BENEFICIARIO, True, False), services)
                strLINEA &= "034"
                ' Twelve digits with leading zeros, so 1234.56 gives 000000123456; the record is
                ' 16 + 12 + 3 + 12 + 1 + 2 + 6 + 11 + 9 = 72 characters.
                strLINEA &= Format(DrDivisa("ImpVencimientoA") * 100, "000000000000")
                strLINEA &= "3"
                strLINEA &= Left(CStr(DrDivisa("CodigoIso")), 2)
                strLINEA &= Space(6)
                strLINEA &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(Nz(DrDivisa("swift"), Nothing)), cnLONG_SWIFT_BENEFICIARIO, True, False), services)
                strLINEA &= Space(9)

                dr = dtBanco.NewRow
                dr("Linea") = strLINEA
                dtBanco.Rows.Add(dr)

                intCont += 1

                'Nombre beneficiario
                strLINEA = strCabecera
                strLINEA &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(DrDivisa("Cif")), cnLONG_CIF_BENEFICIARIO, True, False), services)
                strLINEA &= "035"
                strLINEA &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(Nz(DrDivisa("DescBeneficiario"), Nothing)), cnLONG_GENERAL_BENEFICIARIO, True, False), services)
                strLINEA &= Space(5)
                ' 16 + 12 + 3 + 36 + 5 is already 72; the extra padding covers a formatted name
                ' shorter than 36.
                If Length(strLINEA) < 72 Then strLINEA &= Space(72 - Length(strLINEA))

                dr = dtBanco.NewRow
                dr("Linea") = strLINEA
                dtBanco.Rows.Add(dr)

                intCont += 1

                'Dirección pago
                strLINEA = strCabecera
                strLINEA &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(DrDivisa("Cif")), cnLONG_CIF_BENEFICIARIO, True, False), services)
                strLINEA &= "036"
                strLINEA &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(Nz(DrDivisa("DireccionPago"), Nothing)), cnLONG_GENERAL_BENEFICIARIO, True, False), services)
                strLINEA &= Space(5)

                dr = dtBanco.NewRow
                dr("Linea") = strLINEA
                dtBanco.Rows.Add(dr)

                intCont += 1

                ' POBLACIÓN
                strLINEA = strCabecera
                strLINEA &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(DrDivisa("Cif")), cnLONG_CIF_BENEFICIARIO, True, False), services)
                strLINEA &= "038"
                ' Postal code and town are joined before formatting, so together they share the 36
                ' characters.
                strLINEA &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(Nz(DrDivisa("CodPostal") & DrDivisa("PoblacionPago"), Nothing)), cnLONG_GENERAL_BENEFICIARIO, True, False), services)
                strLINEA &= Space(5)

                dr = dtBanco.NewRow
                dr("Linea") = strLINEA
                dtBanco.Rows.Add(dr)

                intCont += 1

                'PAIS
                strLINEA = strCabecera
                strLINEA &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(DrDivisa("Cif")), cnLONG_CIF_BENEFICIARIO, True, False), services)
                strLINEA &= "039"
                strLINEA &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(Nz(DrDivisa("DescPais"), Nothing)), cnLONG_GENERAL_BENEFICIARIO, True, False), services)
                strLINEA &= Space(5)

                dr = dtBanco.NewRow
                dr("Linea") = strLINEA
                dtBanco.Rows.Add(dr)

                intCont += 1

                'OPERACIÓN
                strLINEA = strCabecera
                ' In record 042 the due date and four blanks take positions 17-28 in place of the
                ' CIF, and the CIF moves after the invoice date: 16 + 8 + 4 + 3 + 8 + 1 + 12 + 1 +
                ' 18 + 1 = 72.
                strLINEA &= Format(DrDivisa("FechaVencimiento"), "ddMMyyyy")
                strLINEA &= Space(4)
                strLINEA &= "042"
                strLINEA &= Format(DrDivisa("FechaFactura"), "ddMMyyyy")
                strLINEA &= Space(1)
                strLINEA &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(DrDivisa("Cif")), cnLONG_CIF_BENEFICIARIO, True, False), services)
                strLINEA &= Space(1)

                Dim strFacturas As String = String.Empty
                ' A payment whose NFactura equals the FRAPAGOAGR default groups other payments, so
                ' the supplier invoice numbers of those payments are written in place of its own.
                If DrDivisa("NFactura") = strFrapagoAgrup Then
                    Dim dtPagosAgrupados As DataTable = ProcessServer.ExecuteTask(Of Integer, DataTable)(AddressOf General.GetPagosAgrupados, CInt(DrDivisa("IDPago")), services)
                    If Not dtPagosAgrupados Is Nothing AndAlso dtPagosAgrupados.Rows.Count > 0 Then
                        For Each drPago As DataRow In dtPagosAgrupados.Rows
                            strFacturas = strFacturas & drPago("SuFactura") & ","
                            ' Numbers are joined with commas until the text passes 16 characters,
                            ' then cut to 18. F001 to F004 give 20 characters and keep
                            ' "F001,F002,F003,F00"; a shorter list keeps its trailing comma.
                            If Length(strFacturas) > 16 Then
                                strFacturas = Left(strFacturas, 18)
                                Exit For
                            End If
                        Next
                    End If
                    ' Trimmed and padded or cut to exactly 18 characters; with no grouped rows the
                    ' field is 18 blanks.
                    strLINEA &= Left(Trim(CStr(Nz(strFacturas, String.Empty))) & Space(18), 18)
                    strFacturas = String.Empty
                Else
                    strLINEA &= Left(Trim(CStr(Nz(DrDivisa("SuFactura"), String.Empty))) & Space(18), 18)
                End If
                strLINEA &= Space(1)

                dr = dtBanco.NewRow
                dr("Linea") = strLINEA
                dtBanco.Rows.Add(dr)

                intCont += 1

                ' correo electrónico
                strLINEA = strCabecera
                strLINEA &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(Nz(DrDivisa("Cif"), Nothing)), cnLONG_CIF_BENEFICIARIO, True, False), services)
                strLINEA &= "045"
                ' E-mail record 045 follows the 16 + 12 + 3 + 36 + 5 = 72 layout.
                strLINEA &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(Nz(DrDivisa("email"), Nothing)), cnLONG_GENERAL_BENEFICIARIO, True, False), services)
                strLINEA &= Space(5)

                dr = dtBanco.NewRow
                dr("Linea") = strLINEA
                dtBanco.Rows.Add(dr)

                intCont += 1

                ' Clave de pago
                strLINEA = strCabecera
                strLINEA &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(Nz(DrDivisa("Cif"), Nothing)), cnLONG_CIF_BENEFICIARIO, True, False), services)
                strLINEA &= "085"
                ' ClavePago is written as read, followed by 38 zeros and a blank; 16 + 12 + 3 + 38
                ' + 1 = 70, so a two-character key completes 72.
                strLINEA &= DrDivisa("ClavePago")
                strLINEA &= New String("0"c, 38)
                strLINEA &= Space(1)

                dr = dtBanco.NewRow
                dr("Linea") = strLINEA
                dtBanco.Rows.Add(dr)

            Next

            ' Counts the 0860 line itself; with n payments intCont is now 1 + 9n + 1.
            intCont += 1

            'Registro número 86 Total de Ordenante
            'Posiciones 1 - 4
            strLINEA = "0860"
            'Posiciones 5 - 13
            strLINEA &= strCIF

            'Posiciones 14 - 16 
            'rellenar a 0
            strLINEA &= "000"

            'Posiciones 17 - 31
            strLINEA &= Space(15)

            'Posiciones 32 - 43
            'Total Importe
            strLINEA &= Format(ImporteTot, "000000000000")

            'Posiciones 44 - 51
            strLINEA &= Format(NumRegIndividuales, "00000000")
            'Posiciones 52 - 61
            'Numero total de Registros	
            strLINEA &= Format(intCont, "0000000000")
            'Longitud 72 - 61 = 11
            strLINEA &= Space(11)

            ' 0860 closes the main-currency block with the subtotal in cents at 32-43, the payment
            ' count at 44-51 and intCont at 52-61, then 11 blanks.
            dr = dtBanco.NewRow
            dr("Linea") = strLINEA
            dtBanco.Rows.Add(dr)
        End If

        ' Clears the block subtotals so each other-currency block starts from zero, while
        ' ImporteTotal and NumRegTotales keep running.
        ImporteTot = 0
        NumRegIndividuales = 0
        NumRegTR = 0

        ' Distinct currency ids other than MonedaA.ID; each one becomes its own block.
        Dim listaDivisas As List(Of String) = (From DrDivisa As DataRow In Datos.Rows Where Not DrDivisa.IsNull("IDMoneda") AndAlso CStr(DrDivisa("IDMoneda")) <> divisas.MonedaA.ID Select IDMoneda = CStr(DrDivisa("IDMoneda")) Distinct).ToList()

        If (listaDivisas.Count > 0) Then
            For Each sIDMoneda In listaDivisas

                Dim DatosMoneda As Moneda = New Moneda
                ' The ISO code read from the Moneda row is written whole in 0471 and 0871. The
                ' individual records instead write only the first two characters of the payment
                ' row's CodigoISO.
                Dim CodigoISOSinEUR As String = DatosMoneda.GetItemRow(sIDMoneda)("CodigoISO")

                'Cabecera de Moneda         
                strLINEA = "0471"
                'Posiciones 5 - 13
                strLINEA &= strCIF

                'Posiciones 14 - 16 
                'rellenar a 0
                strLINEA &= "000"

                '17
                'Tipo de moneda. Según tabla 13.
                strLINEA &= CodigoISOSinEUR

                ' 0471 opens the block: the prefix, the ISO code from position 17, then blanks up
                ' to 72.
                strLINEA &= Space(72 - Length(strLINEA))

                intCont += 1
                ' NumRegTR counts this header, nine lines per payment and the closing 0871, so for
                ' m payments it reaches 9m + 2.
                NumRegTR += 1

                'inserta la cabecera de moneda
                dr = dtBanco.NewRow
                dr("Linea") = strLINEA
                dtBanco.Rows.Add(dr)

                'Apunte individual 
                strCabecera = "0671"
                ' Individual records of other currencies use the prefix 0671 and codes 073-088 in
                ' place of 033-085.
                strCabecera &= strCIF
                strCabecera &= "000"

                'A partir de aquí empieza el bucle
                For Each drMoneda As DataRow In Datos.Select("IDMoneda = '" & Replace(sIDMoneda, "'", "''") & "'")

                    ' Rows are picked with DataTable.Select on IDMoneda; single quotes in the id
                    ' are doubled so the filter expression stays valid.
                    NumRegTR += 1
                    intCont += 1
                    NumRegIndividuales += 1
                    NumRegTotales += 1

                    ' These blocks add up ImpVencimiento instead of ImpVencimientoA, so
                    ' ImporteTotal mixes each currency's own amounts with the main block's
                    ' amounts.
                    ImporteTot += drMoneda("ImpVencimiento") * 100
                    ImporteTotal += drMoneda("ImpVencimiento") * 100

                    ' IBAN
                    strLINEA = strCabecera
                    strLINEA &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(drMoneda("Cif")), cnLONG_CIF_BENEFICIARIO, True, False), services)
                    strLINEA &= "073"
                    strLINEA &= Left(CStr(drMoneda("CodigoIban")), 2)
                    strLINEA &= Mid(CStr(drMoneda("CodigoIban")), 3, 2)
                    strLINEA = strLINEA & Mid(CStr(drMoneda("CodigoIban")), 5) & Space(30 - Length(Mid(CStr(drMoneda("CodigoIban")), 5)))
                    strLINEA &= drMoneda("Concepto")
                    strLINEA &= Space(6)

                    dr = dtBanco.NewRow
                    dr("Linea") = strLINEA
                    dtBanco.Rows.Add(dr)

                    NumRegTR += 1
                    intCont += 1

                    'Importe 
                    strLINEA = strCabecera
                    strLINEA &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(drMoneda("Cif")), cnLONG_CIF_BENEFICIARIO, True, False), services)
                    strLINEA &= "074"
                    ' Same 72-character layout as record 034: 12-digit cents, a 3, two ISO
                    ' characters, six blanks, SWIFT and nine blanks.
                    strLINEA &= Format(drMoneda("ImpVencimiento") * 100, "000000000000")
                    strLINEA &= "3"
                    strLINEA &= Left(CStr(drMoneda("CodigoISO")), 2)
                    strLINEA &= Space(6)
                    strLINEA &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(Nz(drMoneda("swift"), Nothing)), cnLONG_SWIFT_BENEFICIARIO, True, False), services)
                    strLINEA &= Space(9)

                    dr = dtBanco.NewRow
                    dr("Linea") = strLINEA
                    dtBanco.Rows.Add(dr)

                    NumRegTR += 1
                    intCont += 1

                    'Nombre beneficiario
                    strLINEA = strCabecera
                    strLINEA &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(drMoneda("Cif")), cnLONG_CIF_BENEFICIARIO, True, False), services)
                    strLINEA &= "075"
                    strLINEA &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(Nz(drMoneda("DescBeneficiario"), Nothing)), cnLONG_GENERAL_BENEFICIARIO, True, False), services)
                    strLINEA &= Space(5)
                    If Length(strLINEA) < 72 Then strLINEA &= Space(72 - Length(strLINEA))

                    dr = dtBanco.NewRow
                    dr("Linea") = strLINEA
                    dtBanco.Rows.Add(dr)

                    NumRegTR += 1
                    intCont += 1

                    'Dirección pago
                    strLINEA = strCabecera
                    strLINEA &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(drMoneda("Cif")), cnLONG_CIF_BENEFICIARIO, True, False), services)
                    strLINEA &= "076"
                    strLINEA &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(Nz(drMoneda("DireccionPago"), Nothing)), cnLONG_GENERAL_BENEFICIARIO, True, False), services)
                    strLINEA &= Space(5)

                    dr = dtBanco.NewRow
                    dr("Linea") = strLINEA
                    dtBanco.Rows.Add(dr)

                    NumRegTR += 1
                    intCont += 1

                    ' POBLACIÓN
                    strLINEA = strCabecera
                    strLINEA &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(drMoneda("Cif")), cnLONG_CIF_BENEFICIARIO, True, False), services)
                    strLINEA &= "078"
                    strLINEA &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(Nz(drMoneda("CodPostal") & drMoneda("PoblacionPago"), Nothing)), cnLONG_GENERAL_BENEFICIARIO, True, False), services)
                    strLINEA &= Space(5)

                    dr = dtBanco.NewRow
                    dr("Linea") = strLINEA
                    dtBanco.Rows.Add(dr)

                    NumRegTR += 1
                    intCont += 1

                    'PAIS
                    strLINEA = strCabecera
                    strLINEA &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(drMoneda("Cif")), cnLONG_CIF_BENEFICIARIO, True, False), services)
                    strLINEA &= "079"
                    strLINEA &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(Nz(drMoneda("DescPais"), Nothing)), cnLONG_GENERAL_BENEFICIARIO, True, False), services)
                    strLINEA &= Space(5)

                    dr = dtBanco.NewRow
                    dr("Linea") = strLINEA
                    dtBanco.Rows.Add(dr)

                    NumRegTR += 1
                    intCont += 1

                    'OPERACIÓN
                    strLINEA = strCabecera
                    strLINEA &= Format(drMoneda("FechaVencimiento"), "ddMMyyyy")
                    strLINEA &= Space(4)
                    strLINEA &= "082"
                    strLINEA &= Format(drMoneda("FechaFactura"), "ddMMyyyy")
                    strLINEA &= Space(1)
                    strLINEA &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(drMoneda("Cif")), cnLONG_CIF_BENEFICIARIO, True, False), services)
                    strLINEA &= Space(1)

                    Dim strFacturas As String = String.Empty
                    ' Same grouped-invoice listing as in the main block: joined with commas, cut
                    ' to 18 once past 16, then padded to 18.
                    If drMoneda("NFactura") = strFrapagoAgrup Then
                        Dim dtPagosAgrupados As DataTable = ProcessServer.ExecuteTask(Of Integer, DataTable)(AddressOf General.GetPagosAgrupados, CInt(drMoneda("IDPago")), services)
                        If Not dtPagosAgrupados Is Nothing AndAlso dtPagosAgrupados.Rows.Count > 0 Then
                            For Each drPago As DataRow In dtPagosAgrupados.Select()
                                strFacturas = strFacturas & drPago("SuFactura") & ","
                                If Length(strFacturas) > 16 Then
                                    strFacturas = Left(strFacturas, 18)
                                    Exit For
                                End If
                            Next
                        End If
                        strLINEA &= Left(Trim(CStr(Nz(strFacturas, String.Empty))) & Space(18), 18)
                        strFacturas = String.Empty
                    Else
                        strLINEA &= Left(Trim(CStr(Nz(drMoneda("SuFactura"), String.Empty))) & Space(18), 18)
                    End If
                    strLINEA &= Space(1)

                    dr = dtBanco.NewRow
                    dr("Linea") = strLINEA
                    dtBanco.Rows.Add(dr)

                    NumRegTR += 1
                    intCont += 1

                    ' Clave de pago
                    strLINEA = strCabecera
                    strLINEA &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(drMoneda("Cif")), cnLONG_CIF_BENEFICIARIO, True, False), services)
                    ' Here the payment key, still coded 085, comes before the e-mail record 088,
                    ' the reverse of the main block's order.
                    strLINEA &= "085"
                    strLINEA &= drMoneda("ClavePago")
                    strLINEA &= New String("0"c, 38)
                    strLINEA &= Space(1)

                    dr = dtBanco.NewRow
                    dr("Linea") = strLINEA
                    dtBanco.Rows.Add(dr)

                    NumRegTR += 1
                    intCont += 1

                    ' correo electrónico
                    strLINEA = strCabecera
                    strLINEA &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(drMoneda("Cif")), cnLONG_CIF_BENEFICIARIO, True, False), services)
                    strLINEA &= "088"
                    strLINEA &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(Nz(drMoneda("email"), Nothing)), cnLONG_GENERAL_BENEFICIARIO, True, False), services)
                    strLINEA &= Space(5)

                    dr = dtBanco.NewRow
                    dr("Linea") = strLINEA
                    dtBanco.Rows.Add(dr)

                Next

                NumRegTR += 1
                intCont += 1

                'Total de Moneda
                strLINEA = "0871"
                strLINEA &= strCIF
                strLINEA &= "000"
                strLINEA &= CodigoISOSinEUR
                strLINEA &= Space(12)
                ' With a three-letter ISO code, 16 + 3 + 12 = 31 places the subtotal at 32-43, the
                ' payment count at 44-51 and NumRegTR at 52-61, matching 0860.
                strLINEA &= Format(ImporteTot, "000000000000")
                strLINEA &= Format(NumRegIndividuales, "00000000")
                strLINEA &= Format(NumRegTR, "0000000000")
                strLINEA &= Space(11)

                dr = dtBanco.NewRow
                dr("Linea") = strLINEA
                dtBanco.Rows.Add(dr)

                ' Resets the block counters and subtotal so the next currency starts fresh.
                NumRegTR = 0
                NumRegIndividuales = 0
                ImporteTot = 0
            Next


        End If


        ' Replaces the running count with the rows already written plus this 0962 line; with only
        ' n main-currency payments that is 6 + 9n + 1 + 1.
        intCont = dtBanco.Rows.Count + 1

        'Registro número 96 Total de Ordenante
        'Posiciones 1 - 4
        strLINEA = "0962"
        'Posiciones 5 - 13
        strLINEA &= strCIF

        'Posiciones 14 - 16 
        'rellenar a 0
        strLINEA &= "000"

        'Posiciones 17 - 31
        strLINEA &= Space(15)

        'Posiciones 32 - 43
        'Total Importe
        strLINEA &= Format(ImporteTotal, "000000000000")
        'Posiciones 44 - 51
        strLINEA &= Format(NumRegTotales, "00000000")

        'Posiciones 52 - 61
        'Numero total de Registros	
        strLINEA &= Format(intCont, "0000000000")

        'Longitud 72 - 61 = 11
        strLINEA &= Space(11)

        ' 0962 ends the output with ImporteTotal in cents, NumRegTotales payments across all
        ' blocks and the full line count.
        dr = dtBanco.NewRow
        dr("Linea") = strLINEA
        dtBanco.Rows.Add(dr)

        Return dtBanco

    End Function


End Class

#End If
