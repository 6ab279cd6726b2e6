' Builds a fixed-width confirming payment file as a single-column DataTable, one row per text
' record. The payments in one remittance are selected by process id. Bank, currency and company
' data feed a type 1 header, followed by a blank type 2 record. Each payment then yields records 3
' to 6, and a type 7 trailer carries the payment count and the amount total accumulated in the
' loop. If every field comes out at its requested width, each record is 249 characters long. For
' example, a type 7 record is 1 + 12 + 15 + 221 = 249.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports System.text
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports System.Data.SqlClient

''' <summary>
''' Holds only shared members and keeps no state between calls, so each call rebuilds the whole file
''' from the database.
''' </summary>
Public Class ConfirmingEstandar
    ''' <summary>
    ''' Every date field is written in this pattern, which gives eight characters and matches the
    ''' 8-wide blank date slots used elsewhere in the layout.
    ''' </summary>
    Private Const cnFORMATO_FECHA As String = "yyyyMMdd"

    ''' <summary>
    ''' Returns the file body rather than writing it. With n selected payments the table has 2 + 4n
    ''' + 1 rows, so three payments give 15 rows in this order: 1, 2, then 3-4-5-6 per payment, then
    ''' 7.
    ''' </summary>
    <Task()> Public Shared Function GenerarFicheroConfirmingEstandar(ByVal DatosConf As DataFicheros, ByVal services As ServiceProvider) As DataTable
        Dim dtDatosBancoProp As DataTable
        Dim dtDivisa As DataTable
        Dim dtLineas As DataTable
        Dim dr As DataRow
        Dim dtRemesa As DataTable
        Dim oEmpConfirming As DataEmpresaConfirming
        ' The remittance rows are read from this view, filtered only by the process id. The header
        ' fields FechaRemesa and IDRemesa are later taken from the first row.
        dtRemesa = New DataEngine().Filter("frmPagoContFichEstandar", New GuidFilterItem("IDProcess", DatosConf.IDProcess), Nothing, Nothing, False, False)
        ' An empty selection is reported as an error here, because the header below reads Rows(0)
        ' and a file without payments has nothing to carry.
        If dtRemesa Is Nothing OrElse dtRemesa.Rows.Count = 0 Then
            ApplicationService.GenerateError("No hay pagos seleccionados. No se generará el fichero.")
        End If
        Dim llTotalRecibos As Double
        Dim lsDivisa As String = String.Empty
        ' Supplies CodClie, which fills the 20-character client code in the header.
        Dim odBanco As DatosBancoFicheros = ProcessServer.ExecuteTask(Of DataFicheros, DatosBancoFicheros)(AddressOf General.GetDatosBanco, DatosConf, services)
        ' Assumes the chosen own bank exists, since Rows(0) is read directly to get its currency
        ' id.
        dtDatosBancoProp = New BancoPropio().SelOnPrimaryKey(DatosConf.IDBancoPropio)

        ' The ISO code of the bank's currency becomes the 3-character currency field. If the
        ' currency row is not found, lsDivisa stays empty and the field is written as blanks.
        dtDivisa = New Moneda().SelOnPrimaryKey(dtDatosBancoProp.Rows(0)("IDMoneda"))
        If Not dtDivisa Is Nothing AndAlso dtDivisa.Rows.Count > 0 Then
            lsDivisa = dtDivisa.Rows(0)("CodigoISO")
        End If

        ' Provides the company name and CIF written in the header record.
        oEmpConfirming = ProcessServer.ExecuteTask(Of Object, DataEmpresaConfirming)(AddressOf General.GetDatosEmpresaConforming, Nothing, services)

        Dim lsTipoRemesa As String
        Dim lsLinea As String
        ' Each generated record becomes one row of this single string column, in output order.
        dtLineas = New DataTable
        dtLineas.Columns.Add("Linea", GetType(String))
        lsTipoRemesa = String.Empty
        ' ConfirmingFraPorVencer is written as "1" and every other confirming type as "2". This
        ' same flag later decides which dates record 6 carries.
        lsTipoRemesa = IIf(DatosConf.TipoConfirming = enumFichRemesaPago.ConfirmingFraPorVencer, "1", "2") 'Solo por vencer o por factura
        'Tipo registro 1
        lsLinea = String.Empty
        ' The header is assembled from the type digit and ten formatted fields in a fixed
        ' sequence: name 50, CIF 15, blank 8, date 8, client code 20, blank 34, currency 3, type
        ' 1, remittance id 30, a literal "FU" of 2, then 77 spaces. That makes 249 characters.
        lsLinea = "1"
        lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(oEmpConfirming.NombreEmpresa, 50, True, False), services)
        lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(oEmpConfirming.CIF, 15, True, False), services)
        lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 8, True, False), services)
        lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearFechas, String)(AddressOf General.FormatearFechas, New General.DataFormatearFechas(CStr(dtRemesa.Rows(0)("FechaRemesa")), cnFORMATO_FECHA), services)
        lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(odBanco.CodClie, 20, True, False), services)
        lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 34, True, False), services)
        lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(lsDivisa, 3, True, False), services)
        lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(lsTipoRemesa, 1, True, False), services)
        lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(dtRemesa.Rows(0)("IDRemesa")), 30, True, False), services)
        lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud("FU", 2, True, False), services)
        lsLinea += Space(77)
        dr = dtLineas.NewRow
        dr("Linea") = lsLinea
        dtLineas.Rows.Add(dr)


        'tipo 2
        lsLinea = "2"
        ' The type 2 record carries no data: 1 + 65 + 40 + 10 blanks + 133 spaces = 249.
        lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 65, True, False), services)
        lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 40, True, False), services)
        lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 10, True, False), services)
        lsLinea += Space(133)
        dr = dtLineas.NewRow
        dr("Linea") = lsLinea
        dtLineas.Rows.Add(dr)

        ' Both accumulators must start at zero before the loop, because the trailer reports
        ' exactly what the loop added.
        llTotalRecibos = 0
        Dim llContador As Integer = 0
        ' Each payment produces four consecutive records (3, 4, 5, 6), and they must stay together
        ' in this order.
        For Each drPago As DataRow In dtRemesa.Rows
            llContador += 1
            'Tipos 3, 4 y 5
            'TIPO 3
            lsLinea = "3"
            ' Nz turns null beneficiary columns into empty strings, so missing data becomes blank
            ' padding instead of failing CStr. The widths are 70 + 20 + 65 + 40 + 10 + 2 + 41
            ' spaces, which with the type digit gives 249.
            lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(Nz(drPago("DescBeneficiario"), String.Empty)), 70, True, False), services)
            lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(Nz(drPago("Cif"), String.Empty)), 20, True, False), services)
            lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(Nz(drPago("DireccionPago"), String.Empty)), 65, True, False), services)
            lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(Nz(drPago("PoblacionPago"), String.Empty)), 40, True, False), services)
            lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(Nz(drPago("CodPostal"), String.Empty)), 10, True, False), services)
            lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(Nz(drPago("CodigoISO"), String.Empty)), 2, True, False), services)
            lsLinea += Space(41)
            dr = dtLineas.NewRow
            dr("Linea") = lsLinea
            dtLineas.Rows.Add(dr)

            'TIPO 4
            lsLinea = "4"
            ' Only the email is real data in record 4. The other three fields (50, 15, 15) are
            ' blank, and 118 spaces bring it to 249.
            lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(Nz(drPago("Email"), String.Empty)), 50, True, False), services)
            lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 50, True, False), services)
            lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 15, True, False), services)
            lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 15, True, False), services)
            lsLinea += Space(118)
            dr = dtLineas.NewRow
            dr("Linea") = lsLinea
            dtLineas.Rows.Add(dr)

            'TIPO 5
            Dim lsTipoOperacion As String

            ' A payment whose supplier-bank id has zero length is marked "C". Any other payment is
            ' "T", and only "T" rows receive the Swift or IBAN in the account fields below.
            lsTipoOperacion = IIf(Length(drPago("IDProveedorBanco")) = 0, "C", "T")

            lsLinea = "5"
            lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(lsTipoOperacion, 1, True, False), services)

            'SEPA
            If CBool(drPago("SEPA")) Then
                ' For SEPA payments the IBAN goes into the first 34-character slot, followed by
                ' three empty fields. Both branches append 34 + 11 + 34 + 2 = 81 characters, so
                ' the record length does not depend on the SEPA flag.
                lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(IIf(lsTipoOperacion.Equals("T"), Nz(drPago("CodigoIBAN"), String.Empty), String.Empty)), 34, True, False), services)
                lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 11, True, False), services)
                lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 34, True, False), services)
                lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 2, True, False), services)
            Else
                lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 34, True, False), services)
                ' In the non-SEPA layout the Swift is filled only for "T" payments. The IBAN and
                ' the 2-character code are still written from the row whatever the operation type.
                lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(IIf(lsTipoOperacion.Equals("T"), Nz(drPago("Swift"), String.Empty), String.Empty)), 11, True, False), services)
                lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(Nz(drPago("CodigoIBAN"), String.Empty)), 34, True, False), services)
                lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(Nz(drPago("CodigoISO"), String.Empty)), 2, True, False), services)
            End If
            ' These blank fields (11, 2, 40) plus 113 spaces complete record 5: 1 + 1 + 81 + 53 +
            ' 113 = 249.
            lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 11, True, False), services)
            lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 2, True, False), services)
            lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 40, True, False), services)
            lsLinea += Space(113)
            dr = dtLineas.NewRow
            dr("Linea") = lsLinea
            dtLineas.Rows.Add(dr)

            'TIPO 6
            lsLinea = "6"

            ' The total adds the absolute amount scaled by 100, so -12.34 and 12.34 each
            ' contribute 1234. The sign is not lost, because it is written separately in the
            ' record.
            llTotalRecibos += IIf(Nz(drPago("ImpVencimientoA"), 0) > 0, drPago("ImpVencimientoA"), drPago("ImpVencimientoA") * -1) * 100

            lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(Nz(drPago("SuFactura"), String.Empty)), 20, True, False), services)
            ' A positive amount is written as "+", and zero or negative as "-". This one-character
            ' sign precedes the unsigned 15-digit amount.
            lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(Nz(IIf(Nz(drPago("ImpVencimientoA"), 0) > 0, "+", "-"), String.Empty)), 1, False, False), services)
            ' The amount uses the same absolute value times 100 as the running total, so the
            ' trailer sum matches the sum of the individual amounts.
            lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearNumerico, String)(AddressOf General.FormatearNumerico, New General.DataFormatearNumerico(CDbl(IIf(Nz(drPago("ImpVencimientoA"), 0) > 0, drPago("ImpVencimientoA"), drPago("ImpVencimientoA") * -1) * 100), 15, 0), services)
            lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearFechas, String)(AddressOf General.FormatearFechas, New General.DataFormatearFechas(CStr(drPago("FechaFactura")), cnFORMATO_FECHA), services)
            ' "Por vencer" files write the payment due date and then 8 blanks. "Por factura" files
            ' write the invoice due date and then the payment due date. Either way, 16 characters
            ' follow the invoice date.
            If DatosConf.TipoConfirming = enumFichRemesaPago.ConfirmingFraPorVencer Then
                lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearFechas, String)(AddressOf General.FormatearFechas, New General.DataFormatearFechas(CStr(drPago("FechaVencimiento")), cnFORMATO_FECHA), services)
                lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 8, True, False), services)
            ElseIf DatosConf.TipoConfirming = enumFichRemesaPago.ConfirmingFraPorFactura Then
                lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearFechas, String)(AddressOf General.FormatearFechas, New General.DataFormatearFechas(CStr(drPago("FechaVencimientoFactura")), cnFORMATO_FECHA), services)
                lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearFechas, String)(AddressOf General.FormatearFechas, New General.DataFormatearFechas(CStr(drPago("FechaVencimiento")), cnFORMATO_FECHA), services)
            End If
            ' With the dates filled, record 6 is 1 + 20 + 1 + 15 + 8 + 8 + 8 + 16 + 172 = 249.
            lsLinea += ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 16, True, False), services)
            lsLinea += Space(172)
            dr = dtLineas.NewRow
            dr("Linea") = lsLinea
            dtLineas.Rows.Add(dr)
        Next

        'TIPO 7
        lsLinea = "7"
        ' The count is the number of payments, not the number of lines. Three payments give 3 here
        ' even though 15 rows are written.
        lsLinea += ProcessServer.ExecuteTask(Of General.dataFormatearNumerico, String)(AddressOf General.FormatearNumerico, New General.dataFormatearNumerico(llContador, 12, 0), services)
        ' The total is in hundredths with no decimals. Two payments of 10.00 and -2.50 give 1000 +
        ' 250 = 1250.
        lsLinea += ProcessServer.ExecuteTask(Of General.dataFormatearNumerico, String)(AddressOf General.FormatearNumerico, New General.dataFormatearNumerico(llTotalRecibos, 15, 0), services)
        lsLinea += Space(221)
        dr = dtLineas.NewRow
        dr("Linea") = lsLinea
        dtLineas.Rows.Add(dr)

        ' The caller receives the records in file order and is responsible for writing them out.
        Return dtLineas
    End Function

End Class
