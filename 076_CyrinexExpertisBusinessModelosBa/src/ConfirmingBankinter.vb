Option Compare Text

Imports Cyrinex.Expertis
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.General


Public Class ConfirmingBankinter

    'Empresa (Nosotros)
    Private Const cnLONG_CIF As Integer = 10

    'Beneficiario (proveedor)
    Private Const cnLONG_CIF_BENEFICIARIO As Integer = 12
    Private Const cnLONG_GENERAL_BENEFICIARIO As Integer = 36
    Private Const cnLONG_CODPOSTAL_BENEFICIARIO As Integer = 5
    Private Const cnLONG_POBLACION_BENEFICIARIO As Integer = 32
    Private Const cnLONG_SWIFT_BENEFICIARIO As Integer = 11


    ''' <summary>
    ''' Builds the whole confirming file as a one-column table "Linea", one row per record: a
    ''' header, then ten records per payment, then a totals record. With 3 payments that is 1 +
    ''' 30 + 1 = 32 rows.
    ''' </summary>
    <Task()> Public Shared Function GenerarFicheroConfirmingBankinter(ByVal DatosConf As DataFicheros, ByVal services As ServiceProvider) As DataTable

        'Se generará un único fichero con todos los pagos

        'Buscamos los pagos exportados
        Dim dt As DataTable
        ' Takes only the payments exported under this run's IDProcess.
        dt = New BE.DataEngine().Filter("frmPagoContGenerarFich", New GuidFilterItem("IDProcess", DatosConf.IDProcess), Nothing, Nothing, False, False)


        ' With no payments selected there is nothing to send, so no file is built.
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            ApplicationService.GenerateError("No hay pagos seleccionados. No se generará el fichero.")
        End If

        'Recuperamos los datos del banco contra el que funciona el R19 del Bankinter
        Dim DatosBanco As DatosBancoFicheros
        DatosBanco = ProcessServer.ExecuteTask(Of DataFicheros, DatosBancoFicheros)(AddressOf General.GetDatosBanco, DatosConf, services)

        'Formateamos los datos bancarios que somos
        If Length(DatosBanco.CodClie) = 20 Then
            DatosBanco.Entidad = Left(DatosBanco.CodClie, 4)
            DatosBanco.Sucursal = Mid(DatosBanco.CodClie, 5, 4)
            DatosBanco.NCuenta = Right(DatosBanco.CodClie, cnLONG_CIF)
            DatosBanco.DC = Mid(DatosBanco.CodClie, 9, 2)
        Else
            If DatosBanco.CodClie = Space(6) Then
                ApplicationService.GenerateError("Debe introducir el código de cliente que somos para el banco en su ficha")
            Else
                ' Any other length is right-aligned in 6 characters: "1234" becomes "  1234",
                ' and a longer value keeps its last 6.
                DatosBanco.CodClie = Right(Space(6) & Trim(DatosBanco.CodClie), 6)
            End If
        End If

        'Recuperamos los datos de empresa por confirming
        Dim DatosEmpres As DataEmpresaConfirming
        DatosEmpres = ProcessServer.ExecuteTask(Of Object, DataEmpresaConfirming)(AddressOf General.GetDatosEmpresaConforming, Nothing, services)

        Dim strCIFEmpresa As String
        ' The company CIF is formatted once to 10 characters. It is reused in the header, in
        ' every payment prefix and in the totals record.
        strCIFEmpresa = ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(DatosEmpres.CIF, cnLONG_CIF, True, False), services)

        Dim dtFichero As New DataTable
        Dim Linea As String
        Dim strPrefijo As String
        Dim Importe As Double
        Dim Num As Integer
        Dim NumRegistros As Integer


        dtFichero.Columns.Add("Linea", GetType(String))
        Num = 1


        '01 Cabecera Debe registrarse un único registro con la información de cabecera

        '000	Tipo de Registro		Alfanumérico	001	003	Constante “0360”
        '001	Dígito Control  		Alfanumérico	004	004	Código emisor del registro: “0” (Ordenante).
        '002	Controlante				Alfanumérico	005	009	Se refiere al N.I.F. de la empresa controlante del registro en la entidad. Posiciones no utilizadas rellenar con ceros.
        '003	Referencia fichero		Alfanumérico	010	012	Referencia única que identifica el fichero. No podrá estar repetido ni el Controlante ni el Código de fichero.
        '004						 	Numérico		013	018	Fecha de emisión del fichero.
        '005						 	Numérico		019	024	Fecha de vencimiento
        '006	Entidad Ordenante 		Numérico		025	028	Identificación normalizada de la entidad ordenante
        '007	Oficina Ordenante		Numérico		029	032	Identificación normalizada de la oficina ordenante
        '008	Número de Cuenta 		Numérico		033	042	Número de cuenta ordenante.
        '009	Digitos control 		Numérico		043	046	Dígitos de control de la cuenta corriente
        '010	Libre					Alfanumérico	047	072	Blancos

        Linea = "0360"

        Linea &= strCIFEmpresa ' Controlante
        Linea &= Space(cnLONG_CIF_BENEFICIARIO) 'Beneficiario
        Linea &= "001"   ' Id fichero
        ' Both the issue date and the due date in the header are today's date, as yyMMdd.
        Linea &= Format(Today(), "yyMMdd") 'Fecha Emision
        Linea &= Format(Today(), "yyMMdd") 'Fecha Vencimiento
        Linea &= DatosBanco.Entidad
        Linea &= DatosBanco.Sucursal
        Linea &= DatosBanco.NCuenta
        Linea &= Space(4)
        Linea &= DatosBanco.DC
        Linea &= Space(4)
        Linea &= Space(3)

        Dim Dr As DataRow
        Dr = dtFichero.NewRow
        Dr("Linea") = Linea
        dtFichero.Rows.Add(Dr)

        ' Appending String.Empty turns a missing parameter into "", so the grouped-invoice
        ' test below compares strings rather than Nothing.
        Dim strFrapagoAgrupado As String = New Business.General.Parametro().ObtenerPredeterminado("FRAPAGOAGR") + String.Empty

        '02 Pagos pendientes Por cada pago que vaya a realizarse, debe registrarse un número de registros según los datos que se van a incorporar al documento:

        For Each oRow As DataRow In dt.Rows

            '000	Tipo de Registro							Alfanumérico	001	003	Constante “06”
            '001	Cuaderno de asesoramiento	Alfanumérico	004	005	Código del cuaderno de asesoramiento. “56” Pagaré  “57” Cheque-talón
            '002	Beneficiario						 	Alfanumérico	006	017	N.I.F. del Beneficiario del pago
            '003	Numeración registro				Alfanumérico	018	020	“010” , valor constante, número de registro
            '004	Vencimiento								Numérico			021	031	Importe a nominal en euros (entero + céntimos)
            '005													Numérico			032	043	Importe en Euros (sólo parte entera)
            '006	Libre											Alfanumérico	044	072	Blancos

            strPrefijo = "06"
            ' Cheque payments use note code 57, all others 56. CBool fails on a null
            ' ChequeTalon, so the column must hold a value.
            If CBool(oRow("ChequeTalon")) Then
                strPrefijo &= "57"
            Else
                strPrefijo &= "56"
            End If
            ' The prefix is rebuilt for each payment and starts every record of that payment.
            ' All its records carry the same note code, company CIF and beneficiary CIF.
            strPrefijo &= strCIFEmpresa
            strPrefijo &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(oRow("Cif")), cnLONG_CIF_BENEFICIARIO, True, False), services)
            ' Num counts every record written, starting at 1 for the header. NumRegistros
            ' counts payments only.
            Num += 1
            NumRegistros += 1


            ' The total adds absolute values in cents, so a negative payment raises the total
            ' instead of lowering it. For example, 1234.56 and -10.00 give 124456.
            Importe += Math.Abs(oRow("ImpVencimientoA")) * 100

            Linea = strPrefijo
            Linea &= "010"
            ' The amount field is unsigned: 12 zero-padded digits of cents, so 1234.56 becomes
            ' "000000123456". Only the sign character written after the 19 blanks marks a
            ' negative amount.
            Linea &= Format(Math.Abs(oRow("ImpVencimientoA")) * 100, "000000000000")
            Linea &= Space(19)
            If oRow("ImpVencimientoA") < 0 Then
                Linea &= "-"
            Else
                Linea &= " "
            End If
            ' Records are only padded up to 72 characters. A longer record is written as
            ' built, not cut.
            If Length(Linea) < 72 Then Linea &= Space(72 - Length(Linea))

            Dr = dtFichero.NewRow
            Dr("Linea") = Linea
            dtFichero.Rows.Add(Dr)


            Num += 1
            Linea = strPrefijo
            Linea &= "011"
            Linea &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(Nz(oRow("DescBeneficiario"), Nothing)), cnLONG_GENERAL_BENEFICIARIO, True, False), services)
            If Length(Linea) < 72 Then Linea &= Space(72 - Length(Linea))

            Dr = dtFichero.NewRow
            Dr("Linea") = Linea
            dtFichero.Rows.Add(Dr)

            Num += 1
            Linea = strPrefijo
            Linea &= "012"
            Linea &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(Nz(oRow("DireccionPago"), Nothing)), cnLONG_GENERAL_BENEFICIARIO, True, False), services)
            If Length(Linea) < 72 Then Linea &= Space(72 - Length(Linea))

            Dr = dtFichero.NewRow
            Dr("Linea") = Linea
            dtFichero.Rows.Add(Dr)


            Num += 1
            Linea = strPrefijo
            Linea &= "014"
            Linea &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(Nz(oRow("CodPostal"), Nothing)), cnLONG_CODPOSTAL_BENEFICIARIO, True, False), services)
            Linea &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(Nz(oRow("PoblacionPago"), Nothing)), cnLONG_POBLACION_BENEFICIARIO, True, False), services)
            If Length(Linea) < 72 Then Linea &= Space(72 - Length(Linea))

            Dr = dtFichero.NewRow
            Dr("Linea") = Linea
            dtFichero.Rows.Add(Dr)

            ' Código de Identificación Bancaria 

            Num += 1
            Linea = strPrefijo
            Linea &= "173"
            ' Cheque payments leave the IBAN field blank. Only promissory notes carry bank
            ' details.
            If CBool(oRow("ChequeTalon")) Then
                ' Si el pago no es pagaré dejar los 34 espacios a blancos 
                Linea &= Space(34)
            Else
                '33	              033	      066	Alfanumérico	Valor del IBAN
                '012	          067	      068	Alfanumérico	Dígitos control del IBAN

                Linea &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(Nz(oRow("CodigoIBAN"), Nothing)), 34, True, False), services)
                Linea &= Space(1)
                Linea &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(Nz(oRow("CodigoIBAN"), Nothing)), 2, True, False), services)
            End If
            If Length(Linea) < 72 Then Linea &= Space(72 - Length(Linea))

            Dr = dtFichero.NewRow
            Dr("Linea") = Linea
            dtFichero.Rows.Add(Dr)

            ' Código SWIFT/BIC del Banco del Beneficiario 

            Num += 1
            Linea = strPrefijo
            Linea &= "174"
            ' Cheque payments leave the SWIFT field blank as well.
            If CBool(oRow("ChequeTalon")) Then
                ' Si el pago no es pagaré dejar los 11 espacios a blancos 
                Linea &= Space(cnLONG_SWIFT_BENEFICIARIO)
            Else
                Dim strSwift As String
                strSwift = Trim(CStr(Nz(oRow("Swift"), String.Empty)))
                ' The SWIFT code is right-padded with zeros to 11 characters, so "ABCDESMM"
                ' becomes "ABCDESMM000". The value must be at most 11 characters, or the zero
                ' count goes negative.
                Linea &= Left(strSwift & New String("0"c, cnLONG_SWIFT_BENEFICIARIO - strSwift.Length), cnLONG_SWIFT_BENEFICIARIO)
            End If
            If Length(Linea) < 72 Then Linea &= Space(72 - Length(Linea))

            Dr = dtFichero.NewRow
            Dr("Linea") = Linea
            dtFichero.Rows.Add(Dr)

            ' Tipo de Identificación del Beneficiario

            Num += 1
            Linea = strPrefijo
            Linea &= "175"
            Linea &= "E"
            If Length(Linea) < 72 Then Linea &= Space(72 - Length(Linea))

            Dr = dtFichero.NewRow
            Dr("Linea") = Linea
            dtFichero.Rows.Add(Dr)

            'Código de identificación del Beneficiario

            Num += 1
            Linea = strPrefijo
            Linea &= "182"
            Linea &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(oRow("Cif")), cnLONG_CIF_BENEFICIARIO, True, False), services)
            If Length(Linea) < 72 Then Linea &= Space(72 - Length(Linea))

            Dr = dtFichero.NewRow
            Dr("Linea") = Linea
            dtFichero.Rows.Add(Dr)

            '018	Fecha de vencimiento del pago	Numérico	006	Fecha de vencimiento pago
            Num += 1
            Linea = strPrefijo
            Linea &= "018"
            ' The payment's own due date is written as six digits, yyMMdd.
            Linea &= Format(oRow("FechaVencimiento"), "yyMMdd")

            'Referencia del Beneficiario	Alfanumérico	050	063	En factura global se informará “FRA.PAGO AGRUPADO.	

            'Cuando se está realizando un frapago agrupado se informará de las facturas agrupadas en el pago
            'Si los datos de las facturas agrupadas no caben en la longitud del campo, se informarán los primeros datos que quepan
            Dim strFacturas As String
            strFacturas = String.Empty

            'Si estamos agrupando facturas
            If oRow("NFactura") & String.Empty = strFrapagoAgrupado & String.Empty Then
                ' Obtenemos el número de las facturas agrupadas
                Dim dtFacsAgrupadas As DataTable

                ' Reads the invoices grouped under this payment, looked up by its integer
                ' IDPago.
                dtFacsAgrupadas = ProcessServer.ExecuteTask(Of Integer, DataTable)(AddressOf General.GetPagosAgrupados, CInt(oRow("IDPago")), services)

                If Not dtFacsAgrupadas Is Nothing AndAlso dtFacsAgrupadas.Rows.Count > 0 Then
                    Dim oFRow As DataRow

                    ' Appends each grouped invoice as "SuFactura," and stops once the text
                    ' passes 16 characters, cut to 16. "A1001,A1002,A1003," is 18 characters
                    ' and becomes "A1001,A1002,A100". A shorter list keeps its trailing comma.
                    For Each oFRow In dtFacsAgrupadas.Select()
                        strFacturas = strFacturas & oFRow("SuFactura") & ","

                        If Length(strFacturas) > 16 Then
                            strFacturas = Left(strFacturas, 16)
                            Exit For
                        End If
                    Next
                End If

                ' The grouped list is then formatted to 14 characters for the beneficiary
                ' reference.
                Linea &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(Nz(strFacturas, Nothing)), 14, True, False), services)

                strFacturas = String.Empty
            Else
                'En ref. del beneficiario informamos el nº de factura
                Linea &= ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New General.DataFormatearLongitud(CStr(Nz(oRow("SuFactura"), Nothing)), 14, True, False), services)
            End If


            If Length(Linea) < 72 Then Linea &= Space(72 - Length(Linea))

            Dr = dtFichero.NewRow
            Dr("Linea") = Linea
            dtFichero.Rows.Add(Dr)


            ' Referencia para el Beneficiario 

            Num += 1
            Linea = strPrefijo
            Linea &= "019"
            If Length(Linea) < 72 Then Linea &= Space(72 - Length(Linea))

            Dr = dtFichero.NewRow
            Dr("Linea") = Linea
            dtFichero.Rows.Add(Dr)
        Next
        '03 Fin de fichero Debe registrarse un único registro con la información de totales del envío:

        '000	Tipo de Registro						Alfanumérico 	001	004	Constante “0860”
        '001	Número de control	 				Alfanumérico   	005	009 	N.I.F. de la empresa pagadora.
        '002	Libre											Alfanumérico   006	020	Llenar con blancos
        '003	Importe Total						Numérico 			021	032	Importes en euros. (Entero + céntimos).
        '004	Número total de Registros	 	Numérico			033	040	Incorporar el número de registros del documento. Cursar con ceros a la izquierda.
        '005	Número Total de Operaciones	Numérico			041	050	Suma de las operaciones del fichero (Contadas por pararé/Cheque talón).
        '006	Libre								            Alfanumérico  	051	072	Rellenar con blancos

        Num += 1
        Linea = "0860"
        Linea &= strCIFEmpresa
        Linea &= Space(15)
        ' Holds the sum of absolute cent amounts built up in the loop.
        Linea &= Format(Importe, "000000000000")
        ' Holds the payment count. Three payments give "00000003".
        Linea &= Format(NumRegistros, "00000000")
        ' Holds the record count including the header and this totals record. Three payments
        ' give 1 + 30 + 1 = 32, written as "0000000032".
        Linea &= Format(Num, "0000000000")
        Linea &= Space(13)

        Dr = dtFichero.NewRow
        Dr("Linea") = Linea
        dtFichero.Rows.Add(Dr)

        Return dtFichero

    End Function


End Class
