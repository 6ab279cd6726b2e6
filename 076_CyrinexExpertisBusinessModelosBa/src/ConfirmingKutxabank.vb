' Builds a Kutxabank confirming payment file as a table of text lines, one line per record in a
' single string column named Linea. The main task reads the selected payments for a process, the
' paying bank data and the company data. It then writes three company header records (5101, 5102,
' 5103), three records per payment (5301, 5302, 5303) and one closing 5901 record. Field values go
' through General.FormatearLongitud or General.FormatearFechas with widths taken from the
' constants or from literals. The two smaller tasks supply the payment method and beneficiary
' account fields, and a line counter, payment counter and amount total carried through the loop
' end up in the 5901 record.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.DataEngine
Imports Cyrinex.Expertis.Engine.DAL

Public Class ConfirmingKutxabank

    ''' <summary>
    ''' Six-character date layout (day, month, two-digit year) shared by the issue date, invoice
    ''' date and due date; the six blanks written for a missing invoice date keep that same width.
    ''' </summary>
    Private Const cnFORMATO_FECHA As String = "ddMMyy"
    ''' <summary>
    ''' Field widths passed to General.FormatearLongitud; some payment fields use literal widths
    ''' instead (12 for the invoice, 15 for the province, 17 for the address overflow, 20 for the
    ''' account).
    ''' </summary>
    Private Const cnLONG_CIF As Integer = 10
    Private Const cnLONG_NOMEMPRESA As Integer = 40
    Private Const cnLONG_REMESA As Integer = 8
    Private Const cnLONG_SUCURSAL As Integer = 4
    Private Const cnLONG_CUENTA As Integer = 10
    Private Const cnLONG_DIRECCION As Integer = 36
    Private Const cnLONG_CODPOSTAL As Integer = 5
    Private Const cnLONG_POBLACION As Integer = 36
    Private Const cnLONG_PROVINCIA As Integer = 25
    Private Const cnLONG_DESCBENEFICIARIO As Integer = 40
    Private Const cnLONG_DIRECCIONPAGO As Integer = 36

    ''' <summary>
    ''' Genera el fichero de confirming Kutxabank en formato texto
    ''' </summary>
    ''' <param name="DatosConf">Datos necesarios para generar el fichero</param>
    ''' <param name="services">Proveedor de servicios</param>
    ''' <returns>Devuelve el fichero generado en texto</returns>
    <Task()> Public Shared Function GenerarFicheroConfirmingKutxabank(ByVal DatosConf As DataFicheros, ByVal services As ServiceProvider) As DataTable

        ' Each returned row is one payment to write, and the first row also supplies the
        ' remittance number printed in the 5101 header.
        Dim dtCabeceras As DataTable = New DataEngine().Filter("frmPagoContGenerarFich", New GuidFilterItem("IDProcess", DatosConf.IDProcess))
        ' The header below reads Rows(0), so the rest of the method relies on at least one payment
        ' row being present.
        If dtCabeceras Is Nothing OrElse dtCabeceras.Rows.Count = 0 Then ApplicationService.GenerateError("No hay pagos seleccionados. No se generará el fichero.")

        ' Bank data supplies the branch and account for the 5101 record, and the company data
        ' supplies the CIF, name and address used by every header and by the 5901 record.
        Dim DatosBanco As DatosBancoFicheros = ProcessServer.ExecuteTask(Of DataFicheros, DatosBancoFicheros)(AddressOf General.GetDatosBanco, DatosConf, services)
        Dim EmpresaConf As DataEmpresaConfirming = ProcessServer.ExecuteTask(Of Object, DataEmpresaConfirming)(AddressOf General.GetDatosEmpresaConforming, Nothing, services)
        Dim dtFichero As DataTable = New DataTable
        dtFichero.Columns.Add("Linea", GetType(String))
        ' Counts lines written including the one being built, so it starts at 1 for the 5101
        ' record and finishes equal to the file's total line count.
        Dim NumRegistro As Integer = 1

        ' Nz falls back to today's date when DatosConf.FechaEmision is empty.
        Dim Cad As String = "5101" 'Registro Cabecera
        'Cif empresa
        Cad &= CStr(ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(EmpresaConf.CIF, cnLONG_CIF, True, False), services))
        'Fecha emisión
        Cad &= Format(Nz(DatosConf.FechaEmision, Date.Today), cnFORMATO_FECHA)
        'Num remesa
        Cad &= CStr(ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(dtCabeceras.Rows(0)("IDRemesa") & String.Empty), cnLONG_REMESA, True, False), services))
        'Rasón social
        Cad &= CStr(ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(EmpresaConf.NombreEmpresa, cnLONG_NOMEMPRESA, True, False), services))
        'Relleno cod banco
        Cad &= "2095"
        'Localizador de fi
        Cad &= CStr(ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(DatosBanco.Sucursal, cnLONG_SUCURSAL, True, False), services))
        'Cuenta abono
        Cad &= CStr(ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(DatosBanco.NCuenta, cnLONG_CUENTA, True, False), services))
        'Motivo devolución
        Cad &= CStr(ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 1, True, False), services))
        ' Three blanks close the 5101 record.
        Cad &= Space(3)

        Dim drLinea As DataRow = dtFichero.NewRow()
        drLinea("Linea") = Cad
        dtFichero.Rows.Add(drLinea)

        NumRegistro += 1

        ' Repeats the company CIF, then writes both company address lines, each in its own 36-wide
        ' field.
        Cad = "5102" 'Registro Cabecera2
        'Cif empresa
        Cad &= CStr(ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(EmpresaConf.CIF, cnLONG_CIF, True, False), services))
        'Direccion
        Cad &= CStr(ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(EmpresaConf.Direccion1, cnLONG_DIRECCION, True, False), services))
        Cad &= CStr(ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(EmpresaConf.Direccion2, cnLONG_DIRECCION, True, False), services))
        'Motivo devolución
        Cad &= CStr(ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 1, True, False), services))
        Cad &= Space(3)

        drLinea = dtFichero.NewRow()
        drLinea("Linea") = Cad
        dtFichero.Rows.Add(drLinea)

        NumRegistro += 1

        ' Third header: company CIF, postal code, town and province.
        Cad = "5103" 'Registro Cabecera3
        'Cif empresa
        Cad &= CStr(ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(EmpresaConf.CIF, cnLONG_CIF, True, False), services))
        'Codigo postal
        Cad &= CStr(ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(EmpresaConf.CodPostal, cnLONG_CODPOSTAL, True, False), services))
        'Poblacion
        Cad &= CStr(ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(EmpresaConf.Poblacion, cnLONG_POBLACION, True, False), services))
        'Provincia
        Cad &= CStr(ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(EmpresaConf.Provincia, cnLONG_PROVINCIA, True, False), services))
        'Motivo devolución
        Cad &= CStr(ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 1, True, False), services))
        ' Nine blanks (1 + 1 + 5 + 2) close the 5103 record.
        Cad &= Space(1 + 1 + 5 + 2)

        drLinea = dtFichero.NewRow()
        drLinea("Linea") = Cad
        dtFichero.Rows.Add(drLinea)

        ' ImporteAnterior holds the running total in cents as a Double, and NumeroAnterior counts
        ' payments; both are printed only in the 5901 record.
        Dim ImporteAnterior As Double = 0.0
        Dim NumeroAnterior As Integer = 0

        ' Each payment adds three lines and three to NumRegistro: one increment before 5301, one
        ' after 5301 and one after 5302.
        For Each odrCab As DataRow In dtCabeceras.Rows

            ' Amounts are added in cents, so 125.50 adds 12550. The 5301 amount field prints
            ' the current row's own amount in cents, and the 5901 line prints the
            ' final sum.
            ImporteAnterior += odrCab("ImpVencimiento") * 100

            NumRegistro += 1
            NumeroAnterior += 1

            ' The amount is formatted with ten zero placeholders, which pads to ten digits and
            ' rounds to whole cents, so 125.50 prints 0000012550; a value longer than ten digits
            ' prints in full and lengthens the line.
            Cad = "5301" 'Registro BeneficiarioR
            'CIF beneficiario
            Cad &= CStr(ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(odrCab("Cif") & String.Empty, cnLONG_CIF, True, False), services))
            'Factura
            Cad &= CStr(ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(odrCab("NFactura") & String.Empty, 12, True, False), services))
            'Titular
            Cad &= CStr(ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(odrCab("DescBeneficiario") & String.Empty, cnLONG_DESCBENEFICIARIO, True, False), services))
            'Importe recibo
            Cad &= Format(odrCab("ImpVencimiento") * 100, StrDup(10, "0"))

            'Fecha factura
            If Length(odrCab("FechaFactura")) > 0 Then
                ' The invoice date is formatted only when present, otherwise six blanks hold its
                ' place; the due date below has no such check, so every row is expected to carry
                ' one.
                Cad &= CStr(ProcessServer.ExecuteTask(Of General.DataFormatearFechas, String)(AddressOf General.FormatearFechas, New General.DataFormatearFechas(CStr(odrCab("FechaFactura")), cnFORMATO_FECHA), services))
            Else
                Cad &= Space(6)
            End If

            'Fecha vencimiento
            Cad &= CStr(ProcessServer.ExecuteTask(Of General.DataFormatearFechas, String)(AddressOf General.FormatearFechas, New General.DataFormatearFechas(CStr(odrCab("FechaVencimiento")), cnFORMATO_FECHA), services))
            'Forma de pago
            Cad &= ProcessServer.ExecuteTask(Of DataRow, String)(AddressOf FormatearFormaPagoKutxabank, odrCab, services)
            ' One blank follows the one-character payment method to close the 5301 record.
            Cad &= Space(1)

            drLinea = dtFichero.NewRow()
            drLinea("Linea") = Cad
            dtFichero.Rows.Add(drLinea)

            NumRegistro += 1

            ' The payment address spans two fields: the first 36 characters in a 36-wide field,
            ' then any overflow in a 17-wide field.
            Cad = "5302" 'Registro BeneficiarioD
            'CIF beneficiario
            Cad &= CStr(ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(odrCab("Cif") & String.Empty, cnLONG_CIF, True, False), services))
            'Dom
            Cad &= CStr(ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(odrCab("DireccionPago") & String.Empty, cnLONG_DIRECCIONPAGO, True, False), services))
            ' Stays empty for addresses of 36 characters or fewer, so the overflow field is
            ' written blank.
            Dim Direccion As String = String.Empty
            If Length(odrCab("DireccionPago")) > 36 Then
                ' For a 50-character address, removing the 36-character prefix leaves 14
                ' characters, which are trimmed of surrounding blanks before going into the
                ' overflow field.
                Dim dirResto As String = Replace(CStr(odrCab("DireccionPago")), Left(CStr(odrCab("DireccionPago")), 36), "", , , CompareMethod.Text)
                dirResto = dirResto.Trim
                ' Appending 36 spaces and cutting to 36 yields exactly 36 characters before the
                ' 17-wide formatting.
                Direccion = Left((dirResto & Space(cnLONG_DIRECCIONPAGO)), cnLONG_DIRECCIONPAGO)
            End If
            Cad &= CStr(ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Direccion, 17, True, False), services))
            ' Twenty-three blanks (10 + 13) close the 5302 record.
            Cad &= Space(10)
            Cad &= Space(13)
            drLinea = dtFichero.NewRow()
            drLinea("Linea") = Cad
            dtFichero.Rows.Add(drLinea)

            NumRegistro += 1

            ' Beneficiary CIF, postal code, town, province at width 15, then the 20-wide account
            ' from CuentaAbonoKutxabank with no trailing padding.
            Cad = "5303" 'Registro BeneficiarioD
            'CIF beneficiario
            Cad &= CStr(ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(odrCab("Cif") & String.Empty, cnLONG_CIF, True, False), services))
            'Codigo postal
            Cad &= CStr(ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(odrCab("CodPostal") & String.Empty), cnLONG_CODPOSTAL, True, False), services))
            'Poblacion
            Cad &= CStr(ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(odrCab("PoblacionPago") & String.Empty), cnLONG_POBLACION, True, False), services))
            'Provincia
            Cad &= CStr(ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(odrCab("ProvinciaPago") & String.Empty), 15, True, False), services))
            'Cuenta abono beneficiario
            Cad &= CStr(ProcessServer.ExecuteTask(Of DataRow, String)(AddressOf CuentaAbonoKutxabank, odrCab, services))
            drLinea = dtFichero.NewRow()
            drLinea("Linea") = Cad
            dtFichero.Rows.Add(drLinea)
        Next

        ' Counts the 5901 line itself, so two payments give 3 + 6 + 1 = 10, matching the ten lines
        ' written.
        NumRegistro += 1

        ' Closing record: the cents total and payment count, each as 12 digits, then the line
        ' count; for payments of 125.50 and 10.00 the total prints 000000013550 and the count
        ' 000000000002.
        Cad = "5901" 'Registro de Final de Ordenante
        'Cif
        Cad &= CStr(ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(EmpresaConf.CIF, cnLONG_CIF, True, False), services))
        'Importe general recido
        Cad &= Format(ImporteAnterior, StrDup(12, "0"))
        'Num total beneficiarios
        Cad &= Format(NumeroAnterior, StrDup(12, "0"))
        'Num total registros
        Cad &= Format(NumRegistro, StrDup(12, "0"))
        'Motivo devolución
        Cad &= CStr(ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 1, True, False), services))
        ' Thirty-nine blanks close the 5901 record after the one-wide empty field.
        Cad &= Space(39)
        drLinea = dtFichero.NewRow()
        drLinea("Linea") = Cad
        dtFichero.Rows.Add(drLinea)

        ' Rows are in file order: headers, three lines per payment in the order of dtCabeceras,
        ' then the closing record.
        Return dtFichero

    End Function

    ''' <summary>
    ''' Returns the one-character payment method for a 5301 record: "2" when Trasferencia is true,
    ''' else "3" when ChequeTalon is true, else an empty string sized to width 1. Because
    ''' Trasferencia is tested first, a row with both flags set gets "2".
    ''' </summary>
    <Task()> Public Shared Function FormatearFormaPagoKutxabank(ByVal data As DataRow, ByVal services As ServiceProvider) As String
        Dim cad As String = String.Empty
        Dim valor As Boolean = CType(data("Trasferencia"), Boolean)
        If valor Then
            cad = "2"
        Else
            valor = CType(data("ChequeTalon"), Boolean)
            If valor Then cad = "3"
        End If

        Return CStr(ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(cad, 1, True, False), services))
    End Function
    ''' <summary>
    ''' Joins the bank, branch, check digits and account number of the payment account with no
    ''' separators and sizes the result to the 20-wide last field of the 5303 record.
    ''' </summary>
    <Task()> Public Shared Function CuentaAbonoKutxabank(ByVal data As DataRow, ByVal services As ServiceProvider) As String
        Dim Cad As String = CStr(data("IDBancoPago") & data("SucursalPago") & data("DCPago") & data("NCuentaPago") & String.Empty)
        Return CStr(ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Cad, 20, True, False), services))
    End Function

End Class
