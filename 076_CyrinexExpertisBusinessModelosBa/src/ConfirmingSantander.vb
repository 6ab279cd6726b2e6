' Builds a fixed-width confirming payment file as a DataTable of text lines: one header record,
' one detail record per payment row loaded for the process, and a closing record. Every field goes
' through General.FormatearLongitud with a width. Fields built with only Sustituir:=True and a
' width are filler with no value passed in. The header takes company data from DatosEmpresa and
' bank data from General.GetDatosBanco and BancoPropio. The closing record uses a counter and
' total built up inside the detail loop, so it can only be written after that loop ends.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Negocio
Imports System.DateTime
Imports Cyrinex.Expertis.Engine


'************** MODELO CONFIRMING SANTANDER ************
Public Class ConfirmingSantander

    ''' <summary>
    ''' Returns a one-column table whose rows are the file lines in output order: header, details,
    ''' closing record. The field widths of each record add up to 577 characters. Header:
    ''' 1+3+10+3+22+3+40+8+16+3+6+8+16+4+30+47+12+345. Closing record: 1+6+15+555. The detail widths
    ''' also total 577, counting the 15-digit amount. A record only keeps that length while
    ''' FormatearLongitud returns exactly TamCampo characters and amounts fit in 15 digits.
    ''' </summary>
    <Task()> Public Shared Function GenerarFicheroConfirmingSantander(ByVal DatosConf As DataFicheros, ByVal services As ServiceProvider) As DataTable
        ' Loads the payments tied to DatosConf.IDProcess. The first returned row also provides the
        ' remittance date for the header, so row order from this filter matters.
        Dim dtPagos As DataTable = New BE.DataEngine().Filter("frmPagoContGenerarFichSantander", New GuidFilterItem("IDProcess", DatosConf.IDProcess))
        ' With no payments, no file is built and the method reports an error instead.
        If dtPagos.Rows.Count > 0 Then
            Dim dtResult As New DataTable
            ' Each record becomes one row in the single "Linea" column.
            dtResult.Columns.Add("Linea", GetType(String))

            ' This variable is reassigned with NewRow before every record, so each line is its own
            ' row and none is overwritten.
            Dim drResult As datarow
            drResult = dtResult.NewRow
            ' Only the first company row is read, for the CIF and DescEmpresa fields. The table
            ' must therefore hold at least one row.
            Dim Empresa As DataTable = New DatosEmpresa().Filter
            ' The bank data for this run comes from DatosConf through General.GetDatosBanco. It
            ' supplies CodClie and Sufijo for the header and IDBanco for the lookup on the next
            ' line.
            Dim ProveedorBanco As DatosBancoFicheros = BusinessProcesses.ProcessServer.ExecuteTask(Of DataFicheros, DatosBancoFicheros)(AddressOf General.GetDatosBanco, DatosConf, services)
            ' The own-bank row is looked up by primary key. Its IDMonedaISO sets the header
            ' currency, so the lookup must return a row.
            Dim dtBanco As DataTable = New BancoPropio().SelOnPrimaryKey(ProveedorBanco.IDBanco)
            Dim sCadena As String = String.Empty
            ' iContador counts detail records only; the header and closing record are not
            ' included. The count is written into the closing record.
            Dim iContador As Integer = 0
            ' This holds the signed sum of payment amounts in cents. For example, rows of 100.00
            ' and -30.00 add 10000 and -3000, giving 7000.
            Dim sTotal As Double = 0
            ' sTipoPago and sTipoCorriente are reassigned on every iteration before they are
            ' written, so no value carries over between payments.
            Dim sTipoPago As String = String.Empty
            Dim sTipoCorriente As String = String.Empty
            '**************** REGISTRO DE CABECERA ******************

            sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud("1", TamCampo:=1), services)
            ' CodClie from the bank data is written into 3 characters.
            sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(ProveedorBanco.CodClie, TamCampo:=3), services)
            ' Filler fields pass no value and only reserve TamCampo characters.
            sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Sustituir:=True, TamCampo:=10), services)
            sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Sustituir:=True, TamCampo:=3), services)
            sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Empresa.Rows(0)("CIF"), TamCampo:=22), services)
            sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(ProveedorBanco.Sufijo, TamCampo:=3), services)
            sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Empresa.Rows(0)("DescEmpresa"), TamCampo:=40), services)
            ' A missing FechaRemesa on the first payment falls back to today's date. It is written
            ' as 8 characters, year-month-day, in invariant culture so the digits do not depend on
            ' the server locale.
            sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CDate(Nz(dtPagos.Rows(0)("FechaRemesa"), Date.Today)).ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture), TamCampo:=8), services)
            sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Sustituir:=True, TamCampo:=16), services)
            ' The currency code comes from the own bank, not from the payments, even though each
            ' detail line writes its own IDMonedaISO.
            sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(dtBanco.Rows(0)("IDMonedaISO"), TamCampo:=3), services)
            sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Sustituir:=True, TamCampo:=6), services)
            sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Sustituir:=True, TamCampo:=8), services)
            sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Sustituir:=True, TamCampo:=16), services)
            sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Sustituir:=True, TamCampo:=4), services)
            sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Sustituir:=True, TamCampo:=30), services)
            sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Sustituir:=True, TamCampo:=47), services)
            sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Sustituir:=True, TamCampo:=12), services)
            ' This final filler brings the header to the 577-character record length.
            sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Sustituir:=True, TamCampo:=345), services)
            drResult("Linea") = sCadena
            dtResult.Rows.Add(drResult)
            '************* REGISTROS OBLIGATORIO PAGO A PROVEEDOR **********
            For Each drPago As DataRow In dtPagos.Select()
                drResult = dtResult.NewRow
                iContador += 1
                ' The signed amount is added in cents before any sign handling, so negative
                ' payments reduce the total. The detail amount field, by contrast, is written
                ' unsigned.
                sTotal += drPago("ImpVencimiento") * 100
                sCadena = ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud("2", TamCampo:=1), services) ' POR IMPORTANCIA NO SE CALCULA
                sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Sustituir:=True, TamCampo:=15), services) 'RESERVADO PARA USO INTERNO
                sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud("1", TamCampo:=1), services)
                ' The supplier CIF comes from the payment row, not from the company table used in
                ' the header.
                sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(drPago("CIF"), TamCampo:=22), services)
                sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud("J", TamCampo:=1), services)
                sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(drPago("DescBeneficiario"), TamCampo:=60), services)
                sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Sustituir:=True, TamCampo:=30), services) 'NOMBRE COMERCIAL
                sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Sustituir:=True, TamCampo:=2), services) 'RESERVADO PARA USO INTERNO
                sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud("ZZ", TamCampo:=2), services)
                sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(drPago("DireccionPago"), TamCampo:=88), services)
                sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(drPago("PoblacionPago"), TamCampo:=25), services)
                sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(drPago("CodPostal"), TamCampo:=8), services)
                sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(drPago("ProvinciaPago"), TamCampo:=25), services)
                sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(drPago("CodigoISO"), TamCampo:=2), services) 'CODIGO PAIS
                ' Telefono, Fax and Email are optional: Nz turns null into empty text, which
                ' FormatearLongitud then sizes. Address fields such as DireccionPago get no such
                ' fallback.
                sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Nz(drPago("Telefono"), String.Empty), TamCampo:=14), services)
                sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Nz(drPago("Fax"), String.Empty), TamCampo:=14), services)
                sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Nz(drPago("Email"), String.Empty), TamCampo:=60), services)
                ' A payment with no paying bank is marked "C". Any non-empty IdBancoPago marks it
                ' "T".
                If Length(drPago("IdBancoPago")) = 0 Then
                    sTipoPago = "C"
                Else
                    sTipoPago = "T"
                End If
                sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(sTipoPago, TamCampo:=1), services)
                sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Sustituir:=True, TamCampo:=30), services) 'NO SE CALCULA
                ' Swift, CodigoIBAN and IDMonedaISO are optional. Nulls become empty text before
                ' sizing.
                sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Nz(drPago("Swift"), String.Empty), TamCampo:=12), services) 'DIRECCION BIC
                sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Nz(drPago("CodigoIBAN"), String.Empty), TamCampo:=47), services)
                sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Nz(drPago("IDMonedaISO"), String.Empty), TamCampo:=3), services)
                ' Only a strictly positive amount is marked "F". Zero and negative amounts both
                ' get "A".
                If drPago("ImpVencimiento") > 0 Then
                    sTipoCorriente = "F"
                Else
                    sTipoCorriente = "A"
                End If
                sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(sTipoCorriente, TamCampo:=1), services)
                ' The invoice number is placed in a 15-character field.
                sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(drPago("NFactura"), TamCampo:=15), services)
                ' The amount skips FormatearLongitud. It is made absolute, converted to cents and
                ' zero-padded to 15 digits. For example, -1234.50 becomes 123450, written as
                ' 000000000123450. Any sign information lives only in the "F"/"A" flag.
                sCadena &= Format(IIf(drPago("ImpVencimiento") > 0, drPago("ImpVencimiento"), drPago("ImpVencimiento") * -1) * 100, StrDup(15, "0"))
                sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Sustituir:=True, TamCampo:=8), services) 'NO SE CALCULA
                ' FechaVencimiento has no null fallback, unlike the header date. Every payment row
                ' needs a due date for CDate to succeed.
                sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CDate(drPago("FechaVencimiento")).ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture), TamCampo:=8), services)
                sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Sustituir:=True, TamCampo:=16), services) 'NO SE CALCULA
                sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Sustituir:=True, TamCampo:=20), services)
                sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Sustituir:=True, TamCampo:=1), services)
                sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Sustituir:=True, TamCampo:=7), services)
                sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Sustituir:=True, TamCampo:=1), services)
                sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Sustituir:=True, TamCampo:=2), services)
                ' The last filler completes the detail record at 577 characters.
                sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Sustituir:=True, TamCampo:=20), services)
                drResult("Linea") = sCadena
                dtResult.Rows.Add(drResult)
            Next
            '**************** REGISTRO DE FINAL *****************
            drResult = dtResult.NewRow
            ' The closing record starts with type "3", after header "1" and details "2".
            sCadena = ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud("3", TamCampo:=1), services)
            ' The detail count is converted to text and sized to 6 characters by
            ' FormatearLongitud. Any padding or alignment comes from that helper.
            sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(iContador), TamCampo:=6), services)
            ' The net cent total is written with the same 15-digit zero-padded format as the
            ' detail amounts. Because the total is signed, a negative net would carry a minus sign
            ' in this field.
            sCadena &= Format(sTotal, StrDup(15, "0"))
            ' This filler pads the closing record to 577 characters.
            sCadena &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Sustituir:=True, TamCampo:=555), services)
            drResult("Linea") = sCadena
            dtResult.Rows.Add(drResult)

            Return dtResult
        Else
            ' This path is reached only when the filter returned no payments.
            ApplicationService.GenerateError("No hay pagos seleccionados. No se generará el fichero.")
        End If
        ' Only the no-payments branch reaches this line, returning Nothing after the error is
        ' raised.
        Return Nothing
    End Function

End Class
