' Builds a fixed-width confirming remittance file as a DataTable with one string column, where
' each row is one record. It starts with a header record of company and bank data, then writes
' records for each payment read for the given process, and ends with a trailer holding the payment
' count and the signed total. Every field goes through General.FormatearLongitud with a requested
' width, and the pieces are concatenated in the order the records need. Option Compare Text makes
' late-bound String comparisons with = case-insensitive, which affects the grouped-invoice check
' below.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses


''' <summary>
''' Holds a single shared task method and no state of its own, so every call builds its document
''' from scratch using only its arguments and the data it reads.
''' </summary>
Public Class ConfirmingSabadell

    ''' <summary>
    ''' Returns the document as a DataTable whose "Linea" column holds one record per row, in write
    ''' order: header "1", then for each payment a "2" and a "3" record plus a "4" record when the
    ''' payment is foreign, and finally trailer "5". When the process has no payments it calls
    ''' ApplicationService.GenerateError instead of returning a table.
    ''' </summary>
    <Task()> Public Shared Function GenerarFicheroConfirmingSabadell(ByVal DatosConf As DataFicheros, ByVal services As ServiceProvider) As DataTable

        ' Payments come from the "frmPagoContGenerarFichSabadell" view filtered by
        ' DatosConf.IDProcess, and every column read below (CIF, NFactura, ImpVencimiento,
        ' CodigoISO, CodigoIBAN and so on) must exist in it.
        Dim dtPagos As DataTable

        ' Obtener los pagos del proceso
        dtPagos = New DataEngine().Filter("frmPagoContGenerarFichSabadell", New GuidFilterItem("IDProcess", DatosConf.IDProcess), Nothing, Nothing, False, False)

        ' An empty result skips all building and goes to the error branch, so an empty file is
        ' never returned.
        If dtPagos.Rows.Count > 0 Then

            ' Crear un data table para almacenar el documento
            Dim TmpDoc As New DataTable
            ' The single String column "Linea" is the only output field, and callers read each
            ' record from it.
            TmpDoc.Columns.Add("Linea", GetType(String))

            ' Loaded only for payments whose invoice number matches the grouped-invoice parameter,
            ' and overwritten for each such payment.
            Dim PagosAgrup As DataTable

            ' Creación de fila
            Dim oRow As DataRow = TmpDoc.NewRow

            ' Reused for every record: each record's first field assigns Linea instead of
            ' appending, which discards the previous record's text.
            Dim Linea As String = String.Empty

            ' Running sum of payment amounts in hundredths, signed, used for the trailer total and
            ' its sign. For example, amounts 12.34 and -2.00 add up to 1234 - 200 = 1034.
            Dim ImporteTotal As Double = 0

            ' Holds the sign of the current payment inside the loop, then is recomputed from the
            ' total for the trailer.
            Dim TipoSigno As String = String.Empty

            ' Counts payments alongside fila but is not written to any record.
            Dim NumPagos As Integer = 0

            ' Two-character identity-document code written in each "2" record, chosen from
            ' TipoDocIdentidad and the first character of the CIF.
            Dim DescTipoDocIdent As String

            ' Counts payments processed, one per loop pass, and this count is what the trailer
            ' writes as its record count.
            Dim fila As Integer

            ' "T" for a payment whose country code is exactly "ES" and "E" otherwise. It decides
            ' whether the IBAN goes in the "2" record or in an extra "4" record.
            Dim CodigoTitoPago As String

            ' Datos de la empresa
            Dim DatosEmpresa As DataTable = New DatosEmpresa().Filter()

            '' Datos del banco
            Dim DtDatosBanco As DatosBancoFicheros = ProcessServer.ExecuteTask(Of DataFicheros, DatosBancoFicheros) _
                                                    (AddressOf General.GetDatosBanco, DatosConf, services)

            ' Inicialización del IDRegistro y de variables para imprimir el documento
            fila = 0
            ' Reset before the loop, and reassigned for every payment before it is read.
            CodigoTitoPago = String.Empty
            DescTipoDocIdent = String.Empty

            ' Appending String.Empty turns a Nothing result into an empty String, so the
            ' comparison with NFactura below always has a String on this side.
            Dim FacturaAgrup As String = New Cyrinex.Expertis.Business.General.Parametro().ObtenerPredeterminado("FRAPAGOAGR") + String.Empty

            ' Pintar el Registro Presentador del fichero 
            ' ********************************************

            ' 1- Constante Ordinal
            Linea = ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud("1", 1, True, False), services)

            ' 2- Blancos 
            Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 2, True, False), services)

            ' 3- Entidad presentadora
            Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CType(DatosEmpresa.Rows(0).Item("DescEmpresa"), String), 40, True, False), services)

            ' 4- Fecha de creación del fichero
            Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CDate(Nz(dtPagos.Rows(0).Item("FechaRemesa"), Date.Today)).ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture), 8, True, False), services)

            ' 5- CIF de la empresa
            Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CType(DatosEmpresa.Rows(0).Item("CIF"), String), 9, True, False), services)

            ' 6- Constante Tipo de Remesa
            Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud("65", 2, True, False), services)

            ' 7- Constante Naturaleza Cargo en Cuenta
            Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud("B", 1, True, False), services)

            ' 8- Código de ccc
            Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(DtDatosBanco.Entidad + DtDatosBanco.Sucursal + DtDatosBanco.DC + DtDatosBanco.NCuenta, 20, True, False), services)

            ' 9- Código cliente 
            Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Format(CType(DtDatosBanco.CodClie, Double), StrDup(12, "0")), 12, True, False), services)

            ' 10- Constante "KF01"
            Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud("KF01", 4, True, False), services)

            ' 11- ISO Moneda
            Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CType(Nz(dtPagos.Rows(0).Item("MonedaISO"), String.Empty), String), 3, True, False), services)

            ' 12- Relleno del final del registro
            Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 198, True, False), services)

            ' The header row was created before the field values were built and gets its text only
            ' here, so TmpDoc.Rows.Add must come after this assignment.
            oRow.Item("Linea") = Linea

            ' Añadir la fila 1 al Datatable
            TmpDoc.Rows.Add(oRow)

            ' Select with no arguments returns all rows as an array. The payments are written in
            ' that order, and each one adds its records right after the previous payment's
            ' records.
            For Each FilaPagos As DataRow In dtPagos.Select
                ' Incrementar campos
                fila += 1
                ' Punto 2.4. Datos de acreedor y deudor
                NumPagos += 1
                ' Multiplying by 100 converts the amount to hundredths before it is summed. The
                ' value stays a Double and is only rounded when Format writes it in the trailer.
                ImporteTotal += FilaPagos("ImpVencimiento") * 100


                ' A zero amount counts as "+". Only strictly negative amounts get "-".
                TipoSigno = IIf(FilaPagos("ImpVencimiento") < 0, "-", "+")

                ' Crear el control de Código ISO del pago 
                CodigoTitoPago = IIf(FilaPagos("CodigoISO").Equals("ES"), "T", "E")

                ' Comienzo del Registro OBLIGATORIO  
                ' ******************************

                oRow = TmpDoc.NewRow

                ' 1.- constante - primer registro de pago ('2')
                Linea = ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud("2", 1, True, False), services)

                ' 2.- Blanco 
                Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 15, True, False), services)

                ' 3.- Tipo y número del documento de identificación
                Select Case FilaPagos("TipoDocIdentidad")
                    ' For a NIF, a first character that is a digit gives "02" and anything else
                    ' gives "10". For example, "12345678Z" maps to "02" and "X1234567L" maps to
                    ' "10".
                    Case enumTipoDocIdent.stDocNif
                        '  -Si es un NIF que empieza con número
                        If IsNumeric(Left(FilaPagos("CIF"), 1)) Then
                            DescTipoDocIdent = "02"
                        Else
                            ' es un NIF extranjero
                            DescTipoDocIdent = "10"
                        End If
                    ' CIF and NIE both map to "06", DNI to "04", the Pro type to "05", and the
                    ' passport type and any unlisted value to "99".
                    Case enumTipoDocIdent.stDocCif
                        DescTipoDocIdent = "06"
                    Case enumTipoDocIdent.stDocDni
                        DescTipoDocIdent = "04"
                    Case enumTipoDocIdent.stDocNie
                        DescTipoDocIdent = "06"
                    Case enumTipoDocIdent.stDocPro
                        DescTipoDocIdent = "05"
                    Case enumTipoDocIdent.stDocPas
                        DescTipoDocIdent = "99"
                    Case Else
                        DescTipoDocIdent = "99"
                End Select

                ' The document code and the CIF that follows fill 2 and 12 positions. The CIF is
                ' passed as the raw column value.
                Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(DescTipoDocIdent, 2, True, False), services)

                ' CIF o NIF del acreedor
                Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(FilaPagos("CIF"), 12, True, False), services)

                ' 4.- Tipo de cuenta de cargo (Letra T nacional. Letra E extranjero)
                Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CodigoTitoPago, 1, True, False), services)

                ' 5.- Abono en cuenta "Reservado para el banco"
                Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 20, True, False), services)

                ' 6.- Número de factura/s del acreedor
                ' Para identificar si tiene factura agrupada, saco de bbdd
                ' las facturas del pago agrupado (campo SuFactura)
                Dim CodProvTmp As String = String.Empty
                ' A late-bound Object = String comparison, so under Option Compare Text a grouped
                ' invoice number matches regardless of letter case.
                If FilaPagos("NFactura") = FacturaAgrup Then
                    ' Grouped payments are looked up by the current payment's IDPago, and each
                    ' returned row must carry a SuFactura column.
                    PagosAgrup = ProcessServer.ExecuteTask(Of Integer, DataTable)(AddressOf General.GetPagosAgrupados, FilaPagos("IDPago"), services)
                    ' A null or empty result leaves CodProvTmp empty, so the invoice field is
                    ' written as blanks.
                    If Not PagosAgrup Is Nothing AndAlso PagosAgrup.Rows.Count > 0 Then
                        For Each oRowPagoAg As DataRow In PagosAgrup.Rows
                            ' Every invoice number is followed by a comma, so the text can end in
                            ' a trailing comma when it fits. For example, "F1" and "F2" give
                            ' "F1,F2,".
                            CodProvTmp = CodProvTmp & oRowPagoAg("SuFactura") & ","
                            ' Once the list grows past 15 characters it is cut to 15 and the loop
                            ' stops. For example, "A1001,A1002,A1003," is 18 characters and
                            ' becomes "A1001,A1002,A10".
                            If Length(CodProvTmp) > 15 Then
                                CodProvTmp = Strings.Left(CodProvTmp, 15)
                                Exit For
                            End If
                        Next oRowPagoAg
                    End If
                    ' The field width matches the 15-character cut, so a list that was cut fills
                    ' the field exactly.
                    Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CodProvTmp, 15, True, False), services)
                    CodProvTmp = String.Empty
                Else
                    ' A normal payment writes its own NFactura value in the same 15-position
                    ' field.
                    Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(FilaPagos("NFactura"), 15, True, False), services)
                End If

                ' 7.- Importe cliente
                Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Format(FilaPagos("ImpVencimiento") * 100, StrDup(14, "0")), 14, True, False), services)

                ' 8.- Signo del Importe
                Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(TipoSigno, 1, False, False), services)

                ' 9.- Abono en cuenta "Reservado para el banco"
                Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 8, True, False), services)
                ' 10.- Fecha de vencimiento
                Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CDate(FilaPagos("FechaVencimiento")).ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture), 8, True, False), services)
                ' 11.- Concepto
                Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 30, True, False), services)

                ' 11-2.- Opcional
                Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 1, True, False), services)

                ' 12 Número factura emitida por el acreedor "Reservado para el banco"
                ' 13 Fecha de emisión de la factura			"Reservado para el banco"
                Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 8, True, False), services)
                ' This is the second of two consecutive 8-position blank fields, which cover
                ' fields 12 and 13.
                Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 8, True, False), services)

                ' 13-2.- White space
                Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 1, True, False), services)

                ' Si es tipo extranjero
                If CodigoTitoPago.Equals("E") Then
                    ' Foreign payments leave these 30 positions blank, because their IBAN and
                    ' SWIFT go in the "4" record written after the "3" record.
                    Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 30, True, False), services)
                Else
                    ' Primeras 30 posiciones del IBAN
                    Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Nz(FilaPagos("CodigoIBAN"), String.Empty), 30, True, False), services)

                End If

                ' 14.2.- Blancos (4 posiciones)
                Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 4, True, False), services)

                ' 15 blanks Localidad pago "Reservado para el banco"
                ' 16 blanks Código action date "Reservado para el banco"
                Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 8, True, False), services)

                ' Añadir la fila 2 al Datatable
                oRow.Item("Linea") = Linea
                ' The "2" record is added before the "3" record is built, and that keeps each
                ' payment's records together and in order.
                TmpDoc.Rows.Add(oRow)

                '--- FIN PÁGINA 2 ---

                '--- COMIENZA PÁGINA 3 ---
                ' Punto 2.4 2 de 3 (Datos de Domicilio de Acreedor )

                oRow = TmpDoc.NewRow

                ' Constante de registro ('3')
                Linea = ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud("3", 1, True, False), services)
                ' 1.- Nombre
                Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CType(FilaPagos("DescBeneficiario"), String), 40, True, False), services)
                ' 2.- Constante '08'
                Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud("08", 2, True, False), services)
                ' 3.- Dirección del beneficiario
                Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CType(FilaPagos("DireccionPago"), String), 67, True, False), services)
                ' 4.- Localidad del beneficiario
                Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CType(FilaPagos("PoblacionPago"), String), 40, True, False), services)
                ' 5.- Código Postal beneficiario
                Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CType(FilaPagos("CodPostal"), String), 5, True, False), services)
                ' 5-.2 Sin rellenar espacios
                Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 6, True, False), services)
                ' 6.- Teléfono
                Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 15, True, False), services)
                ' 7.- Fax
                Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 15, True, False), services)
                ' 8.- Mensaje al girado
                Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 60, True, False), services)
                ' 8-2 constante 1
                Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud("1", 1, True, False), services)
                ' 9.- Código ISO del país de la dirección beneficiario
                Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CType(FilaPagos("CodigoISO"), String), 2, True, False), services)
                ' 10 blanks reservado
                Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 2, True, False), services)
                ' 11 blanks reservado
                Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 44, True, False), services)

                ' Añadir la fila 3 al Datatable
                oRow.Item("Linea") = Linea
                ' The "3" record is written for every payment, whatever its country code.
                TmpDoc.Rows.Add(oRow)

                '--- FIN PÁGINA 3 ---

                If CodigoTitoPago.Equals("E") Then
                    '--- COMIENZA PÁGINA 4 ---
                    ' Datos bancarios del acreedor extranjero

                    oRow = TmpDoc.NewRow

                    ' Constante de registro ('4')
                    Linea = ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud("4", 1, True, False), services)
                    ' 1.- Reservado para el Banco
                    Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 15, True, False), services)
                    ' 2.- Código ISO
                    Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CType(FilaPagos("CodigoISO"), String), 2, True, False), services)
                    ' 3.- SWIFT
                    Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CType(FilaPagos("Swift"), String), 11, True, False), services)
                    ' 4.- IBAN
                    Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CType(FilaPagos("CodigoIBAN"), String), 34, True, False), services)
                    ' 5.- Código de moneda del pago
                    Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CType(Nz(FilaPagos("MonedaISO"), String.Empty), String), 3, True, False), services)
                    ' 6.- Espacios reservados para el banco
                    Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 3, True, False), services)
                    ' 7.- Espacios reservados para el banco
                    Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 225, True, False), services)

                    ' Añadir la fila al Datatable
                    oRow.Item("Linea") = Linea
                    ' Rows are added right after their text is set, so records keep the order in
                    ' which they were built.
                    TmpDoc.Rows.Add(oRow)
                    '--- FIN PÁGINA 4 ---
                End If
            Next

            ' The trailer's sign comes from the signed total in hundredths. A total of exactly
            ' zero gives "+".
            TipoSigno = IIf(ImporteTotal < 0, "-", "+")

            '--- COMIENZA PÁGINA 5 REGISTRO FIN ---
            ' Último registro obligatorio 
            ' ******************************
            ' 1.- Crear la fila última (5)
            oRow = TmpDoc.NewRow

            ' 1.- ordinal 
            Linea = ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud("5", 1, True, False), services)
            ' 2.- CIF
            Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CType(DatosEmpresa.Rows(0).Item("CIF"), String), 9, True, False), services)
            ' 3.- Nª de registros (Total 7)
            Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Format(fila, StrDup(7, "0")), 7, True, False), services)
            ' 4.- Importe total de la remesa (Total 14)
            Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(Format(ImporteTotal, StrDup(14, "0")), 14, True, False), services)
            ' 5.- Signo (Total 1)
            Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(TipoSigno, 1, False, False), services)
            ' 6.- White space (Total 268)
            Linea = Linea + ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(String.Empty, 268, True, False), services)

            '  Añadir la fila al Datatable
            oRow.Item("Linea") = Linea
            ' The trailer is added last, so it is always the final row of the returned table.
            TmpDoc.Rows.Add(oRow)

            ' Assigning to the function name sets the return value. This branch is the only one
            ' that sets it.
            GenerarFicheroConfirmingSabadell = TmpDoc

            '--- FIN PÁGINA 5 ---
        Else
            ' Reached only when the payment query returns no rows. No document is built in that
            ' case.
            ApplicationService.GenerateError("No hay pagos seleccionados. No se generará el fichero.")
        End If
    End Function

End Class
