' Builds a fixed-width confirming payment file as a DataTable of text lines, one row per record,
' from the payments selected under a process. GenerarFicheroConfirmingBBVA reads the payments, the
' company row and, through DatosBanco, the own bank account. It then appends three header records,
' a group of five or six records per payment and two closing total records. Every field passes
' through FormatearLongitud, so each line comes to 150 characters. A shared counter numbers every
' record and feeds the closing counts, two accumulators carry the amounts in cents, and
' FormatearNumeros left-pads the bank codes with zeros.
Option Compare Text

Imports System.Globalization
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business

''' <summary>
''' Only the values of these widths matter where they are reused: cnLONG_TLFN gives the 10-character
''' remittance and blank phone fields and the account number, cnLONG_POBLACIONPAGO the 20-character
''' province, blank and invoice-number fields, and cnLONG_NFACTURA the 11-character SWIFT fields.
''' </summary>
Public Class ConfirmingBBVA
    Const cnFORMATO_FECHA As String = "yyyyMMdd"
    Const cnLONG_CIF As Integer = 9
    Const cnLONG_DESCBENEFICIARIO As Integer = 30
    Const cnLONG_DIRECCIONPAGO As Integer = 30
    Const cnLONG_CODPOSTAL As Integer = 5
    Const cnLONG_POBLACIONPAGO As Integer = 20
    Const cnLONG_TLFN As Integer = 10
    Const cnLONG_NFACTURA As Integer = 11

    ''' <summary>
    ''' Pads Texto on the right with spaces and cuts it to Longitud characters, so a field always
    ''' takes exactly its width. For example, ("AB", 5) gives "AB   " and ("ABCDEFG", 3) gives
    ''' "ABC". A Nothing Texto joins as empty and yields all spaces. Every field of every record is
    ''' built here, which keeps each line at a fixed length.
    ''' </summary>
    <Task()> Public Shared Function FormatearLongitud(data As dataFormatearLongitud, services As ServiceProvider) As String
        Return Left(data.Texto & Space(data.Longitud), data.Longitud)
    End Function

    ''' <summary>
    ''' Carries the text and width to FormatearLongitud as the single data argument that
    ''' ProcessServer.ExecuteTask hands to a task, alongside the services.
    ''' </summary>
    <Serializable()> _
    Public Class dataFormatearLongitud
        Public Texto As String
        Public Longitud As Integer
        Public Sub New(ByVal Texto As String, ByVal Longitud As Integer)
            Me.Texto = Texto
            Me.Longitud = Longitud
        End Sub
    End Class

    ''' <summary>
    ''' Needs DatosConf.IDProcess to find the payments and DatosConf.IDBancoPropio to find the own
    ''' bank. It returns one "Linea" row per record in file order: 010, 020/010 and 020/020 headers,
    ''' then for each payment 030/010, 030/020, 030/021, 030/040, an optional 030/050 and 040/020,
    ''' and finally the 050/090 and 050/099 totals.
    ''' </summary>
    <Task()> Public Shared Function GenerarFicheroConfirmingBBVA(ByVal DatosConf As DataFicheros, ByVal services As ServiceProvider) As DataTable
        ' Obtengo los vencimientos a liquidar, para crear una remesa
        Dim dtRemesas As DataTable
        ' Each row is one payment to pay out. The header fields IDRemesa and FechaRemesa are read
        ' from the first row only.
        dtRemesas = New DataEngine().Filter("frmPagoContGenerarFichBBVA", New GuidFilterItem("IDProcess", DatosConf.IDProcess))

        ' With no selected payments, nothing is built and the else branch reports the error.
        If dtRemesas.Rows.Count > 0 Then
            ' Creamos la estructura de lo que será un fichero "generico"
            Dim dtFichero As New DataTable
            Dim drFichero As DataRow
            ' The single string column holds a whole record, and rows are added in the order the
            ' lines must appear.
            dtFichero.Columns.Add("Linea", GetType(String))

            ' Creamos la estructura de lo que será un fichero "generico"
            drFichero = dtFichero.NewRow

            ' Obtenemos una variable con los datos de la Empresa a la que pertenece nuestro usuario
            Dim dtEmpresa As DataTable
            ' Only Rows(0) is read. Its CIF fills the 25-character presenter field of every
            ' record, and DescEmpresa fills the name fields of the two headers.
            dtEmpresa = New DatosEmpresa().Filter()

            ' Obtenemos una variable con los datos del Banco de la remesa seleccionada
            Dim EstDatosBanco As New DatosBancoFicheros
            ' DatosBanco looks the bank up by IDBanco, so this must be set before the call. The
            ' returned object replaces EstDatosBanco, and its Sufijo, CodigoIBAN and CodClie are
            ' the values used below.
            EstDatosBanco.IDBanco = DatosConf.IDBancoPropio
            EstDatosBanco = ProcessServer.ExecuteTask(Of DatosBancoFicheros, DatosBancoFicheros)(AddressOf DatosBanco, EstDatosBanco, services)

            Dim StrLinea As String = String.Empty
            ' Sums in cents. The positive accumulator takes amounts above zero. The negative one
            ' takes zero and negative amounts, keeping their minus sign, so it is zero or below.
            Dim DblAcumuladoPos As Double = 0
            Dim DblAcumuladoNeg As Double = 0
            Dim StrSigno As String = String.Empty
            Dim IntNumeroRegistros As Integer = 0
            ' Holds "T" for a payment whose CodigoISO is "ES" and "E" for any other. "E" adds the
            ' 030/050 record.
            Dim StrTipo As String = String.Empty
            Dim StrFecha As String = String.Empty
            ' The sequence number is incremented before each record is built, so the first record
            ' is 1. The closing records use it to report how many records came before them.
            Dim IntContador As Integer = 0
            '------------------------------------------------------------------------------------------------------
            '01. 	Registro Presentador (Cabecera). DP/020
            '------------------------------------------------------------------------------------------------------
            IntContador += 1
            ' Presenter header. The widths 3+3+25+3+6+8+4+60+10+28 add up to 150 characters.
            drFichero = dtFichero.NewRow
            '------------------------------------------------------------------------------------------------------
            'LISTA DE VARIABLES:
            'Fija	    		(3)--> = 010
            'Codigo Registro    (3)
            'NIF				(25)
            'SufijoRemesa		(3)
            'Nº Orden			(6)
            'Fecha Creación     (8)
            'Entidad            (4)
            'Nombre Empresa     (60)
            'Nº Remesa          (10)
            'Fijo               (28) ... Rellenar con blancos
            StrLinea = ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud("010", 3), services)
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud("010", 3), services)
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(dtEmpresa.Rows(0).Item("CIF"), 25), services)
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(EstDatosBanco.Sufijo, 3), services)
            ' The six-zero pattern left-pads the counter, so record 1 is written as "000001".
            ' Every record uses the same pattern.
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(Format(IntContador, StrDup(6, "0")), 6), services)
            ' The creation date is written as day, month and four-digit year with the invariant
            ' culture, so the thread culture cannot change the digits.
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(Date.Today.ToString("ddMMyyyy", CultureInfo.InvariantCulture), 8), services)
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud("0182", 4), services)
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(dtEmpresa.Rows(0).Item("DescEmpresa"), 60), services)
            ' The remittance id comes from the first payment row, padded or cut to 10 characters.
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(dtRemesas.Rows(0).Item("IDRemesa"), cnLONG_TLFN), services)
            ' Trailing blanks bring the line to 150 characters.
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(String.Empty, 28), services)
            drFichero!Linea = StrLinea
            dtFichero.Rows.Add(drFichero)
            '------------------------------------------------------------------------------------------------------
            '03. 	Registro Presentador IBAN (Cabecera IBAN). DP/020
            '------------------------------------------------------------------------------------------------------
            IntContador += 1
            ' IBAN header. The widths 3+3+25+3+6+8+8+34+8+10+42 add up to 150.
            drFichero = dtFichero.NewRow
            'LISTA DE VARIABLES:
            'Fija	    		(3)
            'Codigo Registro    (3)
            'NIF				(25)
            'SufijoRemesa		(3)
            'Nº Orden			(6)
            'Fecha Creación     (8)
            'Fecha de Pago      (8)
            'Codigo IBAN        (34)
            'Codigo Cliente     (8)
            'No utilizar telfno (10), formato vacío
            'Fijo  (42)	... Rellenar con blancos
            StrLinea = ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud("020", 3), services)
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud("010", 3), services)
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(dtEmpresa.Rows(0).Item("CIF"), 25), services)
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(EstDatosBanco.Sufijo, 3), services)
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(Format(IntContador, StrDup(6, "0")), 6), services)
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(Date.Today.ToString("ddMMyyyy", CultureInfo.InvariantCulture), 8), services)
            ' The payment date is FechaRemesa of the first payment row. When it is null, Nz falls
            ' back to today.
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(CDate(Nz(dtRemesas.Rows(0)!FechaRemesa, Date.Today)).ToString("ddMMyyyy", CultureInfo.InvariantCulture), 8), services)
            ' The own-bank IBAN is placed in a 34-character field. When the bank row is missing,
            ' DatosBanco puts its placeholder text here instead.
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(EstDatosBanco.CodigoIBAN, 34), services)
            ' DatosBanco defaults CodClie to six spaces, which this call pads to eight.
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(EstDatosBanco.CodClie, 8), services)
            ' The phone slot is left blank at 10 characters.
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(String.Empty, cnLONG_TLFN), services)
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(String.Empty, 42), services)
            drFichero!Linea = StrLinea
            dtFichero.Rows.Add(drFichero)
            '------------------------------------------------------------------------------------------------------
            '05.   Cabecera Nivel 3 (Localizacion de la Empresa Presentadora). DP/020 
            '------------------------------------------------------------------------------------------------------
            IntContador += 1
            ' Location header. The record reuses the company name and ends with 1 and 49 blanks:
            ' 40+60+1+49 = 150.
            drFichero = dtFichero.NewRow
            StrLinea = ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud("020", 3), services)
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud("020", 3), services)
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(dtEmpresa.Rows(0).Item("CIF"), 25), services)
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(EstDatosBanco.Sufijo, 3), services)
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(Format(IntContador, StrDup(6, "0")), 6), services)
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(dtEmpresa.Rows(0).Item("DescEmpresa"), 60), services)
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(String.Empty, 1), services)
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(String.Empty, 49), services)
            drFichero!Linea = StrLinea
            dtFichero.Rows.Add(drFichero)


            '------------------------------------------------------------------------------------------------------
            'LISTA DE VARIABLES:
            'Fija	    		(3)
            'Codigo Registro    (3)
            'NIF				(25)
            'SufijoRemesa		(3)
            'Nº Orden			(6)
            'NIF Beneficiario	(25)
            'Fijo               (3) ... 000
            'Nombre Beneficiario(60)
            'Fijo    			(1) ... Rellenar con blancos
            'Fijo    			(21) ... Rellenar con blancos
            For Each drComercial As DataRow In dtRemesas.Select
                ' Select without a filter yields every payment row. Each one adds five records, or
                ' six for a non-"ES" country, and each record takes the next counter value.
                IntNumeroRegistros += 1
                ' The sign and the accumulator are chosen from the amount in cents. For example,
                ' 12.50 adds 1250 to the positive sum with "+", and -3.00 adds -300 to the
                ' negative sum with "-". An amount of zero takes the "-" branch and adds nothing.
                If drComercial!ImpVencimiento * 100 > 0 Then
                    DblAcumuladoPos += drComercial!ImpVencimiento * 100
                    StrSigno = "+"
                Else
                    DblAcumuladoNeg += drComercial!ImpVencimiento * 100
                    StrSigno = "-"
                End If
                ' Object.Equals compares exactly and is not affected by Option Compare Text. So
                ' "es" or a null CodigoISO also gives "E".
                StrTipo = IIf(drComercial.Item("CodigoISO").Equals("ES"), "T", "E")
                IntContador += 1
                drFichero = dtFichero.NewRow
                ' Beneficiary record. The widths 40+25+3+60+1+21 add up to 150.
                StrLinea = ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud("030", 3), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud("010", 3), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(dtEmpresa.Rows(0).Item("CIF"), 25), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(EstDatosBanco.Sufijo, 3), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(Format(IntContador, StrDup(6, "0")), 6), services)
                ' The beneficiary CIF comes from the payment row and is cut to 25 characters if it
                ' is longer.
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(drComercial.Item("CIF"), 25), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud("000", 3), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(CStr(drComercial.Item("DescBeneficiario")), 60), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(String.Empty, 1), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(String.Empty, 21), services)
                drFichero!Linea = StrLinea
                dtFichero.Rows.Add(drFichero)
                '------------------------------------------------------------------------------------------------------
                '09. 	Registro Presentador Domicilio del pago. DP/020
                '------------------------------------------------------------------------------------------------------
                IntContador += 1
                ' Payment-address record. The widths 40+36+74 add up to 150.
                drFichero = dtFichero.NewRow
                'LISTA DE VARIABLES:
                'Fija	    		(3)
                'Codigo Registro    (3)
                'NIF				(25)
                'SufijoRemesa		(3)
                'Nº Orden			(6)
                'Dirección         (36)
                'Fijo              (74)  ... Rellenar con blancos
                StrLinea = ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud("030", 3), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud("020", 3), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(dtEmpresa.Rows(0).Item("CIF"), 25), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(EstDatosBanco.Sufijo, 3), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(Format(IntContador, StrDup(6, "0")), 6), services)
                ' DireccionPago is cut to 36 characters if it is longer.
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(drComercial.Item("DireccionPago"), 36), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(String.Empty, 74), services)
                drFichero!Linea = StrLinea
                dtFichero.Rows.Add(drFichero)
                '------------------------------------------------------------------------------------------------------
                '10. 	Registro Presentador Localización. DP/021
                '------------------------------------------------------------------------------------------------------
                IntContador += 1
                ' Location record. The widths 40+7+28+20+20+2+33 add up to 150.
                drFichero = dtFichero.NewRow
                'LISTA DE VARIABLES:
                'Fija	    		(3)
                'Codigo Registro    (3)
                'NIF				(25)
                'SufijoRemesa		(3)
                'Nº Orden			(6)
                'Codigo Postal     (7)
                'Poblacion          (28)
                'Provincia          (cnLONG_POBLACIONPAGO)
                'En Blanco          (cnLONG_POBLACIONPAGO)
                'Codigo Pais        (2)
                'Fijo    			(33) ... Rellenar con blancos
                StrLinea = ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud("030", 3), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud("021", 3), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(dtEmpresa.Rows(0).Item("CIF"), 25), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(EstDatosBanco.Sufijo, 3), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(Format(IntContador, StrDup(6, "0")), 6), services)
                ' CodPostal is converted to a number and padded to seven digits, so "28001"
                ' becomes "0028001". A non-numeric value makes the conversion fail.
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(Format(CDbl(drComercial.Item("CodPostal")), StrDup(7, "0")), 7), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(drComercial.Item("PoblacionPago"), 28), services)
                ' The province takes 20 characters and is followed by a blank 20-character field.
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(drComercial.Item("ProvinciaPago"), cnLONG_POBLACIONPAGO), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(String.Empty, cnLONG_POBLACIONPAGO), services)
                ' This is the same CodigoISO that set StrTipo, cut to two characters.
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(drComercial.Item("CodigoISO"), 2), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(String.Empty, 33), services)
                drFichero!Linea = StrLinea
                dtFichero.Rows.Add(drFichero)
                '------------------------------------------------------------------------------------------------------
                '11. 	Registro Presentador Telecomunicación. DP/040
                '------------------------------------------------------------------------------------------------------
                'LISTA DE VARIABLES:
                'Fija	    		(3)
                'Codigo Registro    (3)
                'NIF				(25)
                'SufijoRemesa		(3)
                'Nº Orden			(6)
                'Telefono           (15)
                'Fax                (15)
                'EMail               (50)
                'Fijo    			(30) ... Rellenar con blancos
                IntContador += 1
                ' Telecommunication record. Nz turns a null phone, fax or e-mail into blanks:
                ' 40+15+15+50+30 = 150.
                drFichero = dtFichero.NewRow
                StrLinea = ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud("030", 3), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud("040", 3), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(dtEmpresa.Rows(0).Item("CIF"), 25), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(EstDatosBanco.Sufijo, 3), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(Format(IntContador, StrDup(6, "0")), 6), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(CStr(Nz(drComercial.Item("Telefono"), String.Empty)), 15), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(CStr(Nz(drComercial.Item("Fax"), String.Empty)), 15), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(CStr(Nz(drComercial.Item("EMail"), String.Empty)), 50), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(String.Empty, 30), services)
                drFichero!Linea = StrLinea
                dtFichero.Rows.Add(drFichero)
                ' Only "E" payments get this record. It shifts the order numbers of all later
                ' records by one.
                If StrTipo.Equals("E") Then
                    '------------------------------------------------------------------------------------------------------
                    '13.	Registro Presentador Pago Exterior (Solo para pagos al extranjero) DP/050 
                    '------------------------------------------------------------------------------------------------------
                    'LISTA DE VARIABLES:
                    'Fija       		(3)
                    'Codigo Registro    (3)
                    'NIF                (25)
                    'SufijoRemesa       (3)	
                    'Nº Orden	        (6)
                    'CodigoIBAN         (34)
                    'Codigo SWIFT       (11)
                    'Fijo     			(65).. Rellenar con blancos
                    IntContador += 1
                    drFichero = dtFichero.NewRow
                    StrLinea = ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud("030", 3), services)
                    StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud("050", 3), services)
                    StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(dtEmpresa.Rows(0).Item("CIF"), 25), services)
                    StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(EstDatosBanco.Sufijo, 3), services)
                    StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(Format(IntContador, StrDup(6, "0")), 6), services)
                    ' The beneficiary IBAN comes from the payment row. Null becomes blanks.
                    StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(Nz(drComercial.Item("CodigoIBAN"), ""), 34), services)
                    ' The SWIFT code is cut or padded to 11 characters. Unlike the IBAN, it is not
                    ' passed through Nz.
                    StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(drComercial.Item("Swift"), cnLONG_NFACTURA), services)
                    ' The 65 blanks complete 40+34+11+65 = 150.
                    StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(String.Empty, 65), services)
                    drFichero!Linea = StrLinea
                    dtFichero.Rows.Add(drFichero)
                End If

                '------------------------------------------------------------------------------------------------------
                '14.	Registro de Factura DP/040
                '------------------------------------------------------------------------------------------------------
                'LISTA DE VARIABLES:
                'Fija       		(3)
                'Codigo Registro    (3)
                'NIF                (25)
                'SufijoRemesa       (3)	
                'Nº Orden	        (6)
                'Fijo    			(18) ... Rellenar con blancos
                'Numero de Factura (cnLONG_POBLACIONPAGO)
                'Fecha de Factura  (8)
                'Fecha de Vencto   (8)
                'Signo Importe     (1)
                'Importe factura   (15)
                'Moneda            (3)
                'Fijo    			(1)	... Rellenar con blancos
                'Fijo    			(8)	... Rellenar con blancos
                'Fijo    			(28) ... Rellenar con blancos
                IntContador += 1
                ' Invoice record. The widths 40+18+20+8+8+1+15+3+1+8+28 add up to 150.
                drFichero = dtFichero.NewRow
                StrLinea = ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud("040", 3), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud("020", 3), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(dtEmpresa.Rows(0).Item("CIF"), 25), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(EstDatosBanco.Sufijo, 3), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(Format(IntContador, StrDup(6, "0")), 6), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(String.Empty, 18), services)
                ' The invoice number takes 20 characters.
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(drComercial.Item("NFactura"), cnLONG_POBLACIONPAGO), services)
                ' FechaFactura and FechaVencimiento must hold dates, because CType to Date fails
                ' on null. Both are written as day, month and year.
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(CType(drComercial.Item("FechaFactura"), Date).ToString("ddMMyyyy", CultureInfo.InvariantCulture), 8), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(CType(drComercial.Item("FechaVencimiento"), Date).ToString("ddMMyyyy", CultureInfo.InvariantCulture), 8), services)
                ' This is the sign chosen at the top of this iteration for the same amount.
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(StrSigno, 1), services)
                ' The amount is written without its sign, in cents, over 15 digits. So 12.50 gives
                ' "000000000001250" and -3.00 gives "000000000000300", and the sign lives only in
                ' the previous field.
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(Format(Math.Abs(drComercial.Item("ImpVencimiento")) * 100, StrDup(15, "0")), 15), services)
                ' The currency code is cut to three characters.
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(drComercial.Item("MonedaISO"), 3), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(String.Empty, 1), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(String.Empty, 8), services)
                StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(String.Empty, 28), services)
                drFichero!Linea = StrLinea
                dtFichero.Rows.Add(drFichero)
            Next drComercial
            '------------------------------------------------------------------------------------------------------
            '15. 	Cabecera de Nivel 2	(Final de lote) DP/050
            '------------------------------------------------------------------------------------------------------
            IntContador += 1
            ' Batch-end record. The widths 40+6+18+18+68 add up to 150.
            drFichero = dtFichero.NewRow
            StrLinea = ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud("050", 3), services)
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud("090", 3), services)
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(dtEmpresa.Rows(0).Item("CIF"), 25), services)
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(EstDatosBanco.Sufijo, 3), services)
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(Format(IntContador, StrDup(6, "0")), 6), services)
            ' IntContador - 1 is the number of records before this one. With one "ES" payment
            ' there are 3 headers and 5 payment records, so this is record 9 and it writes
            ' "000009" and "000008".
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(Format(IntContador - 1, StrDup(6, "0")), 6), services)
            ' The sum of positive cents is padded to 18 digits, so 1250 becomes sixteen zeros
            ' followed by 1250.
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(Format(DblAcumuladoPos, StrDup(18, "0")), 18), services)
            ' The 17-zero pattern leaves room for a minus sign, so -300 becomes "-" plus 17
            ' digits, making 18 characters. With no negative amounts the sum is 0, which gives 17
            ' zeros and a trailing space from FormatearLongitud.
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(Format(DblAcumuladoNeg, StrDup((18 - 1), "0")), 18), services)
            ' The 68 blanks complete the 150 characters.
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(String.Empty, 68), services)
            drFichero!Linea = StrLinea
            dtFichero.Rows.Add(drFichero)
            '------------------------------------------------------------------------------------------------------
            '16. 	Cabecera de Nivel 1 (Final de presentador) DP/050
            '------------------------------------------------------------------------------------------------------
            IntContador += 1
            ' Presenter-end record. It has the same layout as the batch end but uses subcode 099.
            drFichero = dtFichero.NewRow
            StrLinea = ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud("050", 3), services)
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud("099", 3), services)
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(dtEmpresa.Rows(0).Item("CIF"), 25), services)
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(EstDatosBanco.Sufijo, 3), services)
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(Format(IntContador, StrDup(6, "0")), 6), services)
            ' The counter appears twice, so this count includes the record itself. In the
            ' one-payment example both fields read "000010".
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(Format(IntContador, StrDup(6, "0")), 6), services)
            ' The totals match the batch end because every payment goes into the single batch.
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(Format(DblAcumuladoPos, StrDup(18, "0")), 18), services)
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(Format(DblAcumuladoNeg, StrDup((18 - 1), "0")), 18), services)
            StrLinea = StrLinea & ProcessServer.ExecuteTask(Of dataFormatearLongitud, String)(AddressOf FormatearLongitud, New dataFormatearLongitud(String.Empty, 68), services)
            drFichero!Linea = StrLinea
            dtFichero.Rows.Add(drFichero)

            ' The rows are returned for the caller to write out as the file lines.
            Return dtFichero
        Else
            ' This branch runs when the process selected no payments, and no table is built.
            ApplicationService.GenerateError("No hay pagos seleccionados. No se generará el fichero.")
        End If
    End Function

    ''' <summary>
    ''' Fills the passed object from the own-bank row found by EstDatosBanco.IDBanco and returns it.
    ''' Required account parts are checked, missing values get defaults, and the code parts are then
    ''' zero-padded to fixed widths.
    ''' </summary>
    <Task()> Public Shared Function DatosBanco(ByVal EstDatosBanco As DatosBancoFicheros, ByVal services As ServiceProvider) As DatosBancoFicheros
        Dim dtBancoPropio As DataTable
        Dim drBancoPropio As DataRow

        ' SelOnPrimaryKey finds the own-bank row by its key. The code then checks both for Nothing
        ' and for an empty result.
        dtBancoPropio = New BancoPropio().SelOnPrimaryKey(EstDatosBanco.IDBanco)
        If Not dtBancoPropio Is Nothing AndAlso dtBancoPropio.Rows.Count > 0 Then
            drBancoPropio = dtBancoPropio.Rows(0)
            ' An empty entity, branch, check digit or account number raises an error naming the
            ' bank by its quoted DescBancoPropio.
            If Length(drBancoPropio!IDBanco) = 0 OrElse Length(drBancoPropio!Sucursal) = 0 OrElse Length(drBancoPropio!DigitoControl) = 0 OrElse Length(drBancoPropio!NCuenta) = 0 Then
                ApplicationService.GenerateError("Revise los datos de la Cuenta del Banco Propio {0}.", Quoted(CStr(drBancoPropio!DescBancoPropio)))
            End If
            ' Null code parts become 0 here and are zero-padded after the If block.
            EstDatosBanco.Entidad = Nz(drBancoPropio!IDBanco, 0)
            EstDatosBanco.Sucursal = Nz(drBancoPropio!Sucursal, 0)
            EstDatosBanco.DC = Nz(drBancoPropio!DigitoControl, 0)
            EstDatosBanco.NCuenta = Nz(drBancoPropio!NCuenta, 0)
            EstDatosBanco.Direccion = Nz(drBancoPropio!Domicilio, "Sin Direccion.")
            ' A missing confirming client code becomes six spaces, which keeps the header's
            ' CodClie field blank.
            EstDatosBanco.CodClie = Nz(drBancoPropio!IDClienteConfirming, Space(6))
            ' PrefijoIBAN keeps at most four characters, so the "SinIBAN" default becomes "SinI".
            EstDatosBanco.PrefijoIBAN = Left(CType(Nz(drBancoPropio!PrefijoIBAN, "SinIBAN"), String), 4)
            ' The remittance suffix goes into every record, so a null value becomes three spaces
            ' to keep the width.
            EstDatosBanco.Sufijo = Nz(drBancoPropio!SufijoRemesas, Space(3))
            EstDatosBanco.CodigoIBAN = Nz(drBancoPropio!CodigoIBAN, String.Empty)
            ' The empty string is appended before CStr, and the code is then zero-padded to 11. An
            ' 8-character code gets three leading zeros, and a code over 11 characters turns into
            ' eleven zeros.
            EstDatosBanco.SWIFT = FormatearNumeros(CStr(drBancoPropio!SWIFT & String.Empty), cnLONG_NFACTURA)
        Else
            ' When the bank row is not found, placeholders are used. Of these, only Sufijo,
            ' CodClie and the CodigoIBAN text reach the generated file.
            EstDatosBanco.Entidad = "ENTI"
            EstDatosBanco.Sucursal = "SUCU"
            EstDatosBanco.DC = "DC"
            EstDatosBanco.NCuenta = "Sin Cuenta Def."
            EstDatosBanco.Direccion = "Sin Direccion."
            EstDatosBanco.CodClie = Space(6)
            EstDatosBanco.PrefijoIBAN = Left("SinIBAN", 4)
            EstDatosBanco.Sufijo = Space(3)
            EstDatosBanco.CodigoIBAN = "Sin CodigoIBAN"
            EstDatosBanco.SWIFT = "Sin SWIFT"
        End If
        ' Runs after either branch. "ENTI" fits four characters and stays unchanged, a branch of
        ' "123" becomes "0123", and "Sin Cuenta Def." is 15 characters, over 10, so it becomes
        ' "0000000000".
        EstDatosBanco.Entidad = FormatearNumeros(EstDatosBanco.Entidad, 4)
        EstDatosBanco.Sucursal = FormatearNumeros(EstDatosBanco.Sucursal, 4)
        EstDatosBanco.DC = FormatearNumeros(EstDatosBanco.DC, 2)
        EstDatosBanco.NCuenta = FormatearNumeros(EstDatosBanco.NCuenta, cnLONG_TLFN)
        Return EstDatosBanco
    End Function


    ''' <summary>
    ''' Left-pads StrNum with zeros to IntRelleno characters, so ("123", 5) gives "00123". Text
    ''' longer than the width is not cut but replaced by zeros, so ("123456", 4) gives "0000".
    ''' </summary>
    Public Shared Function FormatearNumeros(ByVal StrNum As String, ByVal IntRelleno As Integer) As String
        Dim StrTexto As String

        ' A negative difference means the text overflows the width, which is the case that returns
        ' all zeros.
        If IntRelleno - StrNum.Length < 0 Then Return New String("0", IntRelleno)
        StrTexto = New String("0", IntRelleno - StrNum.Length)
        ' When the length already equals the width, the prefix is empty and StrNum is returned
        ' unchanged.
        If StrTexto.Length > 0 Then StrNum = StrTexto & StrNum
        Return StrNum
    End Function

End Class
