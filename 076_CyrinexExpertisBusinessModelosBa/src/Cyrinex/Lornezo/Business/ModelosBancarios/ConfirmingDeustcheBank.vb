' Builds a fixed-width payment-order file for the bank as a one-column DataTable, one string per
' record, in file order. It first reads the selected payments for the process, the bank data and
' the company data, then writes a header record (0356…001), an ordering-company record (002), a
' block of detail records per payment (010 to 018, with an optional 013 and with 019 onward for
' grouped invoices), and a trailer (0856). A running record count, a payment count and an amount
' total in cents are kept across the loop and written only in the trailer, so every record must be
' counted before the trailer is built. Option Compare Text makes the string comparisons below
' ignore case.
Option Compare Text
Imports Cyrinex.Expertis.Business.ModelosBancarios
Imports System.Xml.Serialization
Imports Cyrinex.Lornezo.Business
Imports Cyrinex.Lornezo.Business.ModelosBancarios
Imports Cyrinex.Lornezo.Engine.BE
Imports Cyrinex.Lornezo.Engine.BE.BusinessProcesses
Imports Cyrinex.Lornezo.Engine.DAL
Imports Cyrinex.Lornezo.Engine
Imports Cyrinex.Lornezo.Engine.Compress
Imports Cyrinex.Lornezo.Engine.Exceptions
Imports Cyrinex.Lornezo.Engine.Services
Imports Cyrinex.Lornezo.Business.General

Namespace Global.Cyrinex.Lornezo.Business.ModelosBancarios
Public Class ConfirmingDeustcheBank

    ''' <summary>
    ''' Used for the header send and value dates and the payment day (ddMMyy, six digits); grouped
    ''' invoice dates use a dotted format instead.
    ''' </summary>
    Private Const cnFORMATO_FECHA As String = "ddMMyy"
    
    ''' <summary>
    ''' Field widths handed to General.FormatearLongitud; with fields at these widths, the 002,
    ''' detail and trailer records each come to 250 characters.
    ''' </summary>
    Private Const cnLONG_CIF As Integer = 10
    Private Const cnLONG_NOMEMPRESA As Integer = 40
    Private Const cnLONG_DESCBENEFICIARIO As Integer = 40
    Private Const cnLONG_DIRECCIONPAGO As Integer = 40
    Private Const cnLONG_CODPOSTAL As Integer = 5
    Private Const cnLONG_POBLACIONPAGO As Integer = 31
    Private Const cnLONG_PROVINCIAPAGO As Integer = 40
    Private Const cnLONG_CIF_BENEFICIARIO As Integer = 12

    ''' <summary>
    ''' Returns the file as rows of a single "Linea" column; the caller is expected to write them
    ''' out in row order.
    ''' </summary>
    <Task()> Public Shared Function GenerarFicheroConfirmingDeustche(ByVal DatosConf As DataFicheros, ByVal services As ServiceProvider) As DataTable


        ' Payments come from the frmPagoContGenerarFich view, filtered to this process ID; an
        ' empty or missing result is reported through ApplicationService.GenerateError.
        Dim dtsAcreeds As DataTable = New DataEngine().Filter("frmPagoContGenerarFich", New GuidFilterItem("IDProcess", DatosConf.IDProcess), Nothing, Nothing, False, False)
        If dtsAcreeds Is Nothing OrElse dtsAcreeds.Rows.Count = 0 Then
            ApplicationService.GenerateError("No hay pagos seleccionados. No se generará el fichero.")
        End If


        Dim oBancoFichero As DatosBancoFicheros
        oBancoFichero = ProcessServer.ExecuteTask(Of DataFicheros, DatosBancoFicheros)(AddressOf General.GetDatosBanco, DatosConf, services)

        ' Exactly six spaces counts as an unset client code; anything else is trimmed and
        ' left-padded to six characters, e.g. "123" becomes "   123", and a longer code keeps its
        ' last six characters.
        If oBancoFichero.CodClie = Space(6) Then
            ApplicationService.GenerateError("Debe introducir el código de cliente que somos para el banco en su ficha")
        Else
            oBancoFichero.CodClie = Right(Space(6) & Trim(oBancoFichero.CodClie), 6)
        End If

        ''Creamos la tabla de salida con los registros del fichero
        Dim DatosEmpConfirming As DataEmpresaConfirming = ProcessServer.ExecuteTask(Of Object, DataEmpresaConfirming)(AddressOf General.GetDatosEmpresaConforming, Nothing, services)
        ' Company tax ID and name are padded to fixed widths once and reused as the prefix of
        ' every record.
        Dim strCifEmpresa As String = ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(DatosEmpConfirming.CIF, cnLONG_CIF, True, False), services)
        Dim strNombEmpresa As String = ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(DatosEmpConfirming.NombreEmpresa, cnLONG_NOMEMPRESA, True, False), services)

        ' Starts at 1 to count the header; each later record adds 1 before it is built, so the
        ' trailer's total includes both the header and the trailer itself.
        Dim intNumRegs As Integer = 1
        Dim dtb As New DataTable
        dtb.Columns.Add("Linea", GetType(String))
        'Creamos la linea de cabecera
        Dim strLinea As String

        ' The bank account parts from GetDatosBanco are appended without further formatting, so
        ' their stored widths determine this record's length.
        strLinea = "0356"
        strLinea &= strCifEmpresa
        strLinea &= "0000000"
        strLinea &= "O"
        strLinea &= "02"
        strLinea &= "X"
        strLinea &= "R"
        strLinea &= "001"

        'Fecha de envio
        strLinea &= Format(Today(), cnFORMATO_FECHA)
        'Fecha Valor
        strLinea &= Format(Today(), cnFORMATO_FECHA)

        'Entidad del ordenante
        strLinea &= oBancoFichero.Entidad

        'Sucursal del ordenante
        strLinea &= oBancoFichero.Sucursal

        'Número de Cuenta
        strLinea &= oBancoFichero.NCuenta & Space(4)

        'Digito de control
        strLinea &= oBancoFichero.DC & Space(4)

        'Relleno a blancos
        strLinea &= Space(181)

        Dim dtrRow As DataRow = dtb.NewRow
        dtrRow("Linea") = strLinea
        dtb.Rows.Add(dtrRow)

        'Linea de inicio Acreedor
        intNumRegs += 1
        ' The ordering-company record: 12 blanks, code 002, the 40-character company name, then
        ' 181 blanks.
        strLinea = "0356"
        strLinea &= strCifEmpresa
        'Relleno a blancos
        strLinea &= Space(12)
        strLinea &= "002"
        strLinea &= strNombEmpresa
        strLinea &= Space(181)

        dtrRow = dtb.NewRow
        dtrRow("Linea") = strLinea
        dtb.Rows.Add(dtrRow)

        ''Lineas de contenido
        Dim strCuadroTexto As String
        Dim strTipoMovimiento As String
        ' Default of parameter FRAPAGOAGR; a payment whose invoice number equals it is treated as
        ' a grouped payment and gets invoice records below. Appending String.Empty turns a null
        ' result into "".
        strCuadroTexto = New Business.General.Parametro().ObtenerPredeterminado("FRAPAGOAGR") & String.Empty

        'Variables para el control del importe total acumulado y del número de pagos beneficiarios
        Dim dblImpPagos As Double
        ' One count per selected payment row, written in the trailer as the number of payments.
        Dim intNumPagos As Integer
        For Each DRowAcred As DataRow In dtsAcreeds.Rows
            ' Declared inside the loop but set to 19 before any use, so numbering of
            ' grouped-invoice records restarts at 019 for each payment.
            Dim intContador As Integer


            intNumRegs += 1
            intNumPagos += 1
            ' The total is kept in cents as a Double; e.g. 1234.50 adds 123450, written in the
            ' trailer as "000000123450".
            dblImpPagos += DRowAcred("ImpVencimientoA") * 100
            strLinea = "0657"
            strLinea &= strCifEmpresa
            ''Relleno a blancos
            strLinea &= Space(12)
            strLinea &= "010"

            'Importe del pago
            strLinea &= Format(DRowAcred("ImpVencimientoA") * 100, "000000000000")

            'Campo 5 Moneda
            'Relleno a blancos
            strLinea &= Space(24)

            'Campo 6 Indicador de día de pago (0-fecha exacta, 1- hasta fin de mes)
            strLinea &= "0"

            'Campo 7 Día de pago
            strLinea &= Format(DRowAcred("FechaVencimiento"), cnFORMATO_FECHA)
            'Relleno a blancos
            strLinea &= Space(178)

            dtrRow = dtb.NewRow
            dtrRow("Linea") = strLinea
            dtb.Rows.Add(dtrRow)


            intNumRegs += 1
            strLinea = "0657"
            strLinea &= strCifEmpresa
            'Relleno a blancos
            strLinea &= Space(12)
            strLinea &= "011"
            strLinea &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Nz(DRowAcred("DescBeneficiario"), Nothing), cnLONG_DESCBENEFICIARIO, True, False), services)

            'Relleno a blancos
            strLinea &= Space(181)

            dtrRow = dtb.NewRow
            dtrRow("Linea") = strLinea
            dtb.Rows.Add(dtrRow)

            intNumRegs += 1
            strLinea = "0657"
            strLinea &= strCifEmpresa
            'Relleno a blancos
            strLinea &= Space(12)
            strLinea &= "012"
            strLinea &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Nz(DRowAcred("DireccionPago"), Nothing), cnLONG_DIRECCIONPAGO, True, False), services)

            'Relleno a blancos
            strLinea &= Space(181)

            dtrRow = dtb.NewRow
            dtrRow("Linea") = strLinea
            dtb.Rows.Add(dtrRow)

            ' Addresses longer than 40 characters after trimming get an extra 013 record carrying
            ' characters 41 to 80; e.g. a 55-character address puts characters 41–55 here, padded
            ' with 25 spaces to 40.
            If Length(Trim(DRowAcred("DireccionPago") & String.Empty)) > cnLONG_DIRECCIONPAGO Then
                intNumRegs += 1
                strLinea = "0657"
                strLinea &= strCifEmpresa
                ' Relleno a blancos
                strLinea &= Space(12)
                strLinea &= "013"
                strLinea &= Left(Mid(Trim(Nz(DRowAcred("DireccionPago"), String.Empty)), cnLONG_DIRECCIONPAGO + 1, cnLONG_DIRECCIONPAGO) & Space(cnLONG_DIRECCIONPAGO), cnLONG_DIRECCIONPAGO)

                ' Relleno a blancos
                strLinea &= Space(181)

                dtrRow = dtb.NewRow
                dtrRow("Linea") = strLinea
                dtb.Rows.Add(dtrRow)
            End If


            intNumRegs += 1
            strLinea = "0657"
            strLinea &= strCifEmpresa
            'Relleno a blancos
            strLinea &= Space(12)
            strLinea &= "014"
            ' Postal code (5) and town (31) share one record, which is why its trailing fill is
            ' 185 rather than 181, keeping the length equal to the other detail records.
            strLinea &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Nz(DRowAcred("CodPostal"), Nothing), cnLONG_CODPOSTAL, True, False), services)
            strLinea &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Nz(DRowAcred("PoblacionPago"), Nothing), cnLONG_POBLACIONPAGO, True, False), services)
            'Relleno a blancos
            strLinea &= Space(185)

            dtrRow = dtb.NewRow
            dtrRow("Linea") = strLinea
            dtb.Rows.Add(dtrRow)

            intNumRegs += 1
            strLinea = "0657"
            strLinea &= strCifEmpresa
            'Relleno a blancos
            strLinea &= Space(12)
            strLinea &= "015"
            strLinea &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Nz(DRowAcred("ProvinciaPago"), Nothing), cnLONG_PROVINCIAPAGO, True, False), services)

            'Relleno a blancos
            strLinea &= Space(181)

            dtrRow = dtb.NewRow
            dtrRow("Linea") = strLinea
            dtb.Rows.Add(dtrRow)


            intNumRegs += 1
            strLinea = "0657"
            strLinea &= strCifEmpresa
            'Relleno a blancos
            strLinea &= Space(12)
            strLinea &= "018"
            strLinea &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Nz(DRowAcred("Cif"), Nothing), cnLONG_CIF_BENEFICIARIO, True, False), services)

            'Relleno a blancos
            strLinea &= Space(209)

            dtrRow = dtb.NewRow
            dtrRow("Linea") = strLinea
            dtb.Rows.Add(dtrRow)


            ' Concatenating String.Empty lets a null invoice number compare as text; under Option
            ' Compare Text the match ignores case.
            If DRowAcred("NFactura") & String.Empty = strCuadroTexto & String.Empty Then
                Dim dtsPagosAgrupados As DataTable = ProcessServer.ExecuteTask(Of Integer, DataTable)(AddressOf General.GetPagosAgrupados, DRowAcred("IDPago"), services)
                If Not dtsPagosAgrupados Is Nothing AndAlso dtsPagosAgrupados.Rows.Count > 0 Then
                    ' Record codes run 019, 020, … as "0" & intContador, so the code stays three
                    ' characters only while intContador is below 100.
                    intContador = 19
                    For Each drwPago As DataRow In dtsPagosAgrupados.Select
                        strLinea = "0657"
                        strLinea &= strCifEmpresa
                        'Relleno a blancos
                        strLinea &= Space(12)
                        strLinea &= "0" & intContador

                        ' Each grouped invoice adds one record to the count but does not change
                        ' the payment count or the amount total.
                        intNumRegs += 1
                        strLinea &= Left(drwPago("NFactura") & Space(17), 17)

                        ' Invoice date as dd.MM.yy, e.g. day 5 of month 3 gives "05.03." followed
                        ' by the last two digits of the year.
                        strLinea &= Right("00" & CDate(drwPago("FechaFactura")).Day, 2) & "." & Right("00" & Month(drwPago("FechaFactura")), 2) & "." & Right(Year(drwPago("FechaFactura")), 2)

                        ' Amount as 10 digits of absolute cents plus a sign character, e.g. -12.34
                        ' gives "0000001234-" and 12.34 gives "0000001234 ".
                        strLinea &= Format(Math.Abs(drwPago("ImpVencimientoA") * 100), "0000000000") & IIf(drwPago("ImpVencimientoA") < 0, "-", Space(1))

                        strLinea &= Space(15)

                        strLinea &= Space(15)

                        strLinea &= Space(45)

                        strLinea &= Space(2)

                        strLinea &= Space(40)

                        strLinea &= Space(68)

                        dtrRow = dtb.NewRow
                        dtrRow("Linea") = strLinea
                        dtb.Rows.Add(dtrRow)

                        intContador += 1
                    Next
                End If
            End If
        Next

        ''Creamos el registro de fin
        intNumRegs += 1
        ' Trailer: code 0856, the company tax ID, 15 blanks, the 12-digit amount total in cents,
        ' the 8-digit payment count and the 10-digit record count.
        strLinea = "0856"
        strLinea &= strCifEmpresa
        strLinea &= Space(15)

        'Se totaliza el importe de los pagos
        strLinea &= Format(dblImpPagos, "000000000000")

        'Se informa del número de ordenantes
        strLinea &= Format(intNumPagos, "00000000")

        'Numero total de registros
        strLinea &= Format(intNumRegs, "0000000000")

        'Relleno a blancos
        strLinea &= Space(191)

        dtrRow = dtb.NewRow
        dtrRow("Linea") = strLinea
        dtb.Rows.Add(dtrRow)

        Return dtb
    End Function

End Class
End Namespace
