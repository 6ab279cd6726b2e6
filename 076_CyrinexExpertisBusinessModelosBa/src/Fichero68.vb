' Builds the lines of a fixed-width bank payment file for the selected payments and stamps those
' payments with an operation number. GenerarFichero68 takes the next value of the counter named by
' the CONT_PC parameter and loads the payments selected for the current process. It writes that
' value into each payment's NOperacion and hands the selection to GenerarDt68. The payments are
' saved only if that call returns a table. GenerarDt68 returns one string row per record: a 0359
' header, a block of 0659 records per payment, and a closing 0859 record with the signed total and
' the record count. Text comparison is case-insensitive for the whole file, which affects the
' grouped-invoice test in GenerarDt68.
Option Compare Text

#Region " Imports "

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.ModelosBancarios.General
Imports Cyrinex.Expertis.Business.ModelosBancarios.Fichero34
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL

#End Region

''' <summary>
''' Has only shared members and nested data classes, so no state is kept between calls.
''' </summary>
Public Class Fichero68

#Region "CONSTANTES"

  ''' <summary>
  ''' Width that the invoice records (015 to 028) are right-padded to with spaces; the other records
  ''' reach it only through the sum of their field widths.
  ''' </summary>
  Private Const cnLONG_LINEA As Int32 = 100

  ''' <summary>
  ''' Width of the sender company's CIF, repeated in every record right after the record type.
  ''' </summary>
  Private Const cnLONG_CIFCABECERA As Int32 = 9
  ''' <summary>
  ''' Width of the beneficiary CIF in each 0659 record, also reused as the width of invoice numbers.
  ''' </summary>
  Private Const cnLONG_CIFLINEA As Int32 = 12

  Private Const cnLONG_FACTURA As Int32 = 12

  ''' <summary>
  ''' Postal code width, used in the 012 and 013 records.
  ''' </summary>
  Private Const cnLONG_CODPOSTAL As Int32 = 5

  ''' <summary>
  ''' Eight-digit date format for due and invoice dates; the header's own date uses the six-digit
  ''' ddMMyy instead.
  ''' </summary>
  Private Const cnFORMATO_FECHA As String = "ddMMyyyy"

#End Region

#Region "ENUMS"

  ''' <summary>
  ''' Only Fich68 is assigned in this class, to the DefFichero of a grouping payment.
  ''' </summary>
  Private Enum enumDefFichero
    Fich68 = 0
    Fich34
  End Enum

#End Region

#Region "Estructuras"

  ''' <summary>
  ''' Argument bundle for GenerarDt68, because ProcessServer.ExecuteTask passes a single data
  ''' object. dtPagos holds the rows of the selection view, not the Pago rows that get saved.
  ''' </summary>
  Public Class DataGenerarFichero68
    Public dtPagos As DataTable
    Public IDBancoPropio As String
    Public Where As String
    Public NOperacion As Int32

    Public Sub New(ByVal dtPagos As DataTable, ByVal IDBancoPropio As String, ByVal Where As String, ByVal NOperacion As Integer)
      Me.dtPagos = dtPagos
      Me.IDBancoPropio = IDBancoPropio
      Me.Where = Where
      Me.NOperacion = NOperacion
    End Sub

  End Class

  ''' <summary>
  ''' Pairs a payment id with a file definition; here it only carries the grouping payment's id into
  ''' the grouped-invoice query.
  ''' </summary>
  <Serializable()> _
  Public Class EstGrupoPago
    Public DefFichero As Short
    Public IDPago As Int32
    Public Sub New()

    End Sub
    Public Sub New(ByVal IDPago As Int32, ByVal DefFichero As Short)
      Me.IDPago = IDPago
      Me.DefFichero = DefFichero
    End Sub
  End Class

#End Region

#Region "Funciones y Métodos Públicos"

  ''' <summary>
  ''' Returns Nothing without error when CONT_PC is missing or empty, when no rows are selected for
  ''' DatosConf.IDProcess, or when no Pago rows match; it raises an error only when selected rows
  ''' yield no payment ids.
  ''' </summary>
  <Task()> Public Shared Function GenerarFichero68(ByVal DatosConf As DataFicheros, ByVal services As ServiceProvider) As DataTable

    Dim dsResul As DataTable
    Dim objPago As New Parametro
    ' CONT_PC names the counter whose next value becomes the operation number of the whole file.
    Dim dtContador As DataTable = objPago.SelOnPrimaryKey("CONT_PC")

    ' Length treats a null or empty Valor as no counter, and the method then falls through to
    ' return Nothing.
    If Not dtContador Is Nothing AndAlso dtContador.Rows.Count > 0 AndAlso Length(dtContador.Rows(0)("Valor")) > 0 Then
      Dim strContador As String = CStr(dtContador.Rows(0)("Valor"))
      ' The counter value is taken once, so every payment in this file shares the same NOperacion.
      Dim oCounterTx As Contador.CounterTx = ProcessServer.ExecuteTask(Of String, Contador.CounterTx)(AddressOf Contador.CounterValueTx, strContador, services)
      Dim NOperacion As String = oCounterTx.strCounterValue
      Dim dtContCounter As DataTable = oCounterTx.DtCounter
      Dim Dt As DataTable
      Dim oEngine As New BE.DataEngine

      Dim CadenaIdPagos As String
      Dim dr As DataRow

      ' Rows of this view for the current process are the payments to include; the same rows go to
      ' GenerarDt68 as dtPagos.
      Dim dt34 As DataTable = oEngine.Filter("frmPagoContGenerarFich68", New GuidFilterItem("IDProcess", DatosConf.IDProcess), , , False)
      If Not dt34 Is Nothing AndAlso dt34.Rows.Count > 0 Then

        ' Joins the ids into a comma list, e.g. ids 12 and 15 give "12, 15".
        For Each dr In dt34.Rows
          If Length(CadenaIdPagos) > 0 Then
            CadenaIdPagos &= ", " & dr("IdPago")
          Else
            CadenaIdPagos = dr("IdPago")
          End If
        Next

        ' Reached only when the view returned rows; if every IdPago was empty the list stays empty
        ' and the error below is raised.
        If Length(CadenaIdPagos) > 0 Then
          Dim Where As String

          ' With ids 12 and 15, this gives "IDPagoAgrupado IN (12, 15)" and the next line gives
          ' "IdPago IN (12, 15)".
          Where = "IDPagoAgrupado IN (" & CadenaIdPagos & ")"
          CadenaIdPagos = "IdPago IN (" & CadenaIdPagos & ")"

          ' Loads the Pago rows themselves so their NOperacion can be written and saved; if none
          ' match, no lines are built.
          Dt = New Negocio.Pago().Filter(, CadenaIdPagos)
          If Not Dt Is Nothing AndAlso Dt.Rows.Count > 0 Then
            'Actualizamos el contador del NOperacion
            For Each dr In Dt.Rows
              ' The change stays in memory until UpdateTable, so an exception while building the
              ' lines leaves the stored payments unchanged.
              dr("NOperacion") = NOperacion
            Next
            ' The string counter value is converted implicitly to the Int32 field here.
            Dim pFrasGenFich As New DataGenerarFichero68(dt34, DatosConf.IDBancoPropio, Where, NOperacion)
            dsResul = ProcessServer.ExecuteTask(Of DataGenerarFichero68, DataTable)(AddressOf GenerarDt68, pFrasGenFich, services)
            ' Payments are saved only after the lines have been built.
            If Not dsResul Is Nothing Then
              '------- Se actualizan los pagos para que cambien de estado.
              BusinessHelper.UpdateTable(Dt)
            End If
          End If
        Else
          ApplicationService.GenerateError("No hay pagos seleccionados. No se generará el fichero.")
        End If

      End If
    End If

    ' Nothing whenever one of the checks above failed, so callers must handle a null result.
    Return dsResul

  End Function

  <Task()> Public Shared Function GenerarDt68(ByVal data As DataGenerarFichero68, ByVal services As ServiceProvider) As DataTable

    ' Default of the FRAPAGOAGR parameter after special-symbol treatment; a payment whose NFactura
    ' equals it is written as a group of invoices.
    Dim strFacturaAgrupada As String = ProcessServer.ExecuteTask(Of DataTratarSimbolosEspeciales, String)(AddressOf General.TratarSimbolosEspeciales, _
                                New DataTratarSimbolosEspeciales(New Parametro().ObtenerPredeterminado("FRAPAGOAGR"), True), services)
    Dim strSimbolos As String

    ' Single-column table in which each row is one line of the file.
    Dim dt68 As New DataTable
    dt68.RemotingFormat = SerializationFormat.Binary
    dt68.Columns.Add("Linea", GetType(System.String))
    Dim dr As DataRow
    Dim oBanco As DatosBancoFicheros = ProcessServer.ExecuteTask(Of String, DatosBancoFicheros)(AddressOf General.GetDatosBancoRemesa, data.IDBancoPropio, services)

    Dim NComunicacionConfirmin As String = String.Empty
    ' The bank's Sufijo becomes the three-digit communication number in every record, e.g. "7"
    ' gives "007"; a missing or blank Sufijo gives "000".
    If Not oBanco.Sufijo Is Nothing AndAlso Length(Trim(oBanco.Sufijo)) > 0 Then NComunicacionConfirmin = Format(CInt(oBanco.Sufijo), "000") Else NComunicacionConfirmin = "000"

    Dim strLinea As String
    ' Supplies the sender CIF that is written into every record.
    Dim OEmpresaConfirming As DataEmpresaConfirming = ProcessServer.ExecuteTask(Of Object, DataEmpresaConfirming)(AddressOf General.GetDatosEmpresaConforming, Nothing, services)
    'PRIMERA LINEA
    Dim CIFCabecera As String = _
      ProcessServer.ExecuteTask(Of DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New DataFormatearLongitud(OEmpresaConfirming.CIF, cnLONG_CIFCABECERA), services)
    'tipo de Registro
    strLinea = "0359"                     'tipo de Registro
    ' Header widths: type 4, CIF 9, communication number 3, 12 blanks, receipt "001", date 6, 9
    ' blanks, then the bank account fields and 30 blanks. It is not padded, so its length depends
    ' on the bank fields.
    strLinea = strLinea & CIFCabecera  'CIF
    strLinea = strLinea & NComunicacionConfirmin            'Nº de comunicación de la empresa
    strLinea = strLinea & Space(12)                         'Nº de factura
    strLinea = strLinea & "001"                             'Nº de recibo
    strLinea = strLinea & ProcessServer.ExecuteTask(Of DataFormatearFechas, String)(AddressOf General.FormatearFechas, New DataFormatearFechas(Today.Date, "ddMMyy"), services)    'Fecha Recibo
    strLinea = strLinea & Space(9)
    strLinea = strLinea & oBanco.PrefijoIBAN        'IBAN
    strLinea = strLinea & oBanco.Entidad 'Entidad
    strLinea = strLinea & oBanco.Sucursal 'Sucursal
    strLinea = strLinea & oBanco.DC 'Dig. Control
    strLinea = strLinea & oBanco.NCuenta 'Nº de Cuenta
    strLinea = strLinea & Space(30)
    dr = dt68.NewRow
    dr("Linea") = strLinea
    dt68.Rows.Add(dr)

    ' Starts at 1 to count the header; each detail record adds one.
    Dim NRegistros As Integer = 1
    Dim Tipo As String
    ' TotalImp keeps each amount's sign, whereas ImpVencimiento is made positive for each record.
    Dim ImpVencimiento, TotalImp As Double
    Dim d34 As DataRow
    Dim tmpVencimiento As String
    ' NCorrelativo followed by Ncontrol forms the payment reference repeated in record 014, record
    ' 015 and the grouped lines.
    Dim NCorrelativo As Integer
    Dim Ncontrol As Integer
    'SEGUNDA LINEA
    For Each d34 In data.dtPagos.Select
      ' A negative amount is written as its absolute value with type "D"; zero and positive
      ' amounts get "H".
      If d34("ImpVencimientoA") < 0 Then
        Tipo = "D"
        ImpVencimiento = -d34("ImpVencimientoA")
      Else
        Tipo = "H"
        ImpVencimiento = d34("ImpVencimientoA")
      End If
      ' Amount in cents as twelve zero-padded digits, e.g. 123.45 gives "000000012345".
      tmpVencimiento = Format(ImpVencimiento * 100, StrDup(12, "0"))
      ' Keeps the last seven characters of the payment id as a number, so leading zeros drop: id
      ' 10000012 gives 12.
      NCorrelativo = Right(d34("IDPago"), 7)
      ' Control digit is "9000" followed by that number, modulo 7: for 12, 900012 mod 7 = 1, so
      ' the digit written after the correlative is 1.
      Ncontrol = CInt(CDbl("9000" & NCorrelativo) Mod 7)

      ' Record 010 holds the beneficiary name; the requested widths 4+9+3+12+3+40+29 add up to
      ' 100, as the widths of records 011 to 014 also do.
      strLinea = "0659"                                       'tipo de Registro
      strLinea = strLinea & CIFCabecera
      strLinea = strLinea & NComunicacionConfirmin
      strLinea = strLinea & ProcessServer.ExecuteTask(Of DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New DataFormatearLongitud(d34("Cif") & String.Empty, cnLONG_CIFLINEA), services)
      strLinea = strLinea & "010"
      strLinea = strLinea & ProcessServer.ExecuteTask(Of DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New DataFormatearLongitud(d34("DescBeneficiario") & String.Empty, 40), services)
      strLinea = strLinea & Space(29)
      dr = dt68.NewRow
      dr("Linea") = strLinea
      dt68.Rows.Add(dr)
      NRegistros += 1

      ' Record 011 holds the payment address in 45 characters.
      strLinea = "0659"                                       'tipo de Registro
      strLinea = strLinea & CIFCabecera
      strLinea = strLinea & NComunicacionConfirmin
      strLinea = strLinea & ProcessServer.ExecuteTask(Of DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New DataFormatearLongitud(d34("Cif") & String.Empty, cnLONG_CIFLINEA), services)
      strLinea = strLinea & "011"
      strLinea = strLinea & ProcessServer.ExecuteTask(Of DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New DataFormatearLongitud(d34("DireccionPago") & String.Empty, 45), services)
      strLinea = strLinea & Space(24)
      dr = dt68.NewRow
      dr("Linea") = strLinea
      dt68.Rows.Add(dr)
      NRegistros += 1

      ' Record 012 holds the postal code and town.
      strLinea = "0659"                                       'tipo de Registro
      strLinea = strLinea & CIFCabecera
      strLinea = strLinea & NComunicacionConfirmin
      strLinea = strLinea & ProcessServer.ExecuteTask(Of DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New DataFormatearLongitud(d34("Cif") & String.Empty, cnLONG_CIFLINEA), services)
      strLinea = strLinea & "012"
      strLinea = strLinea & ProcessServer.ExecuteTask(Of DataFormatearNumeros, String)(AddressOf General.FormatearNumeros, New DataFormatearNumeros(Nz(d34("CodPostalPago")), cnLONG_CODPOSTAL), services)
      strLinea = strLinea & ProcessServer.ExecuteTask(Of DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New DataFormatearLongitud(d34("PoblacionPagoSinCP") & String.Empty, 40), services)
      strLinea = strLinea & Space(24)
      dr = dt68.NewRow
      dr("Linea") = strLinea
      dt68.Rows.Add(dr)
      NRegistros += 1

      ' Record 013 repeats the postal code, then gives province and country.
      strLinea = "0659"                                       'tipo de Registro
      strLinea = strLinea & CIFCabecera
      strLinea = strLinea & NComunicacionConfirmin
      strLinea = strLinea & ProcessServer.ExecuteTask(Of DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New DataFormatearLongitud(d34("Cif") & String.Empty, cnLONG_CIFLINEA), services)
      strLinea = strLinea & "013"
      strLinea = strLinea & ProcessServer.ExecuteTask(Of DataFormatearNumeros, String)(AddressOf General.FormatearNumeros, New DataFormatearNumeros(Nz(d34("CodPostalPago")), cnLONG_CODPOSTAL), services)
      strLinea = strLinea & Space(4)
      strLinea = strLinea & ProcessServer.ExecuteTask(Of DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New DataFormatearLongitud(d34("ProvinciaPago") & String.Empty, 30), services)
      strLinea = strLinea & ProcessServer.ExecuteTask(Of DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New DataFormatearLongitud(d34("DescPaisPago") & String.Empty, 20), services)
      strLinea = strLinea & Space(10)
      dr = dt68.NewRow
      dr("Linea") = strLinea
      dt68.Rows.Add(dr)
      NRegistros += 1

      ' Record 014 holds the payment reference, the due date, the amount in cents, and a literal
      ' "0" in the position where the invoice records put the type.
      strLinea = "0659"                                       'tipo de Registro
      strLinea = strLinea & CIFCabecera
      strLinea = strLinea & NComunicacionConfirmin
      strLinea = strLinea & ProcessServer.ExecuteTask(Of DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New DataFormatearLongitud(d34("Cif") & String.Empty, cnLONG_CIFLINEA), services)
      strLinea = strLinea & "014"
      strLinea = strLinea & ProcessServer.ExecuteTask(Of DataFormatearNumeros, String)(AddressOf General.FormatearNumeros, New DataFormatearNumeros(NCorrelativo, 7), services) & Ncontrol
      strLinea = strLinea & ProcessServer.ExecuteTask(Of DataFormatearFechas, String)(AddressOf General.FormatearFechas, New DataFormatearFechas(d34("FechaVencimiento"), cnFORMATO_FECHA), services)
      strLinea = strLinea & tmpVencimiento
      strLinea = strLinea & "0"
      strLinea = strLinea & Space(2)
      strLinea = strLinea & Space(6)
      strLinea = strLinea & Space(32)
      dr = dt68.NewRow
      dr("Linea") = strLinea
      dt68.Rows.Add(dr)
      NRegistros += 1

      Dim linea15 As DataRow
      Dim facturas As Integer = 15
      Dim NroFactura As String = ProcessServer.ExecuteTask(Of DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New DataFormatearLongitud(Nz(d34("SuFactura")), cnLONG_CIFLINEA), services)
      Dim Agrupado As Boolean = False

      ' Three cases decide the invoice records. NFactura equal to the grouping reference writes
      ' one line per grouped invoice. Any other NFactura writes one 015 line with it as text. No
      ' NFactura writes one 015 line with the payment's Texto.
      If Length(d34("NFactura")) > 0 Then
        ' Case-insensitive because of Option Compare Text.
        If d34("NFactura") = strFacturaAgrupada Then

          Agrupado = True

          Dim oEstGrupoPago As New EstGrupoPago
          oEstGrupoPago.IDPago = d34("IDPago")
          oEstGrupoPago.DefFichero = enumDefFichero.Fich68

          ' cont numbers the grouped lines from 015 and is capped below 29, so at most 14 grouped
          ' invoices are written; further rows are read but skipped.
          Dim cont As Integer = 15
          Dim dv As DataTable
          ' Invoices whose IDPagoAgrupado is this payment's id.
          dv = New DataEngine().Filter("ViewSuFacturaGenerarFicheros", New NumberFilterItem("IDPagoAgrupado", oEstGrupoPago.IDPago))
          For Each linea15 In dv.Select
            If cont < 29 Then
              If linea15("ImpVencimientoA") < 0 Then
                Tipo = "D"
                ImpVencimiento = -linea15("ImpVencimientoA")
              Else
                Tipo = "H"
                ImpVencimiento = linea15("ImpVencimientoA")
              End If
              ' Each grouped line carries its own invoice amount and type; the closing total still
              ' adds only the payment's amount.
              tmpVencimiento = Format(ImpVencimiento * 100, StrDup(12, "0"))


              strLinea = "0659"                                       'tipo de Registro
              strLinea = strLinea & CIFCabecera
              strLinea = strLinea & NComunicacionConfirmin
              strLinea = strLinea & ProcessServer.ExecuteTask(Of DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New DataFormatearLongitud(d34("Cif") & String.Empty, cnLONG_CIFLINEA), services)
              ' "0" & cont yields the subtypes 015 to 028.
              strLinea = strLinea & "0" & cont.ToString
              strLinea = strLinea & ProcessServer.ExecuteTask(Of DataFormatearNumeros, String)(AddressOf General.FormatearNumeros, New DataFormatearNumeros(NCorrelativo, 7), services) & Ncontrol
              strLinea = strLinea & ProcessServer.ExecuteTask(Of DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New DataFormatearLongitud(linea15("NFactura") & String.Empty, cnLONG_CIFLINEA), services)
              ' Every grouped line uses the grouped invoice's own date. The grouped invoice's due date
              ' is used only when that date is null.
              strLinea = strLinea & _
               ProcessServer.ExecuteTask(Of DataFormatearFechas, String)(AddressOf General.FormatearFechas, New DataFormatearFechas(Nz(linea15("FechaFactura"), linea15("FechaVencimiento")), cnFORMATO_FECHA), services)
              strLinea = strLinea & tmpVencimiento
              strLinea = strLinea & Tipo

              ' "S Fra " plus at most 21 characters of the supplier invoice reference, so the line
              ' is at most 72 + 6 + 21 = 99 characters before padding.
              strSimbolos = "S Fra " & Left(ProcessServer.ExecuteTask(Of DataTratarSimbolosEspeciales, String)(AddressOf General.TratarSimbolosEspeciales, New DataTratarSimbolosEspeciales(Nz(linea15("SUFactura")), True), services), 21)
              strLinea = strLinea + strSimbolos

              strSimbolos = ProcessServer.ExecuteTask(Of DataTratarSimbolosEspeciales, String)(AddressOf General.TratarSimbolosEspeciales, New DataTratarSimbolosEspeciales(Nz(d34("Texto")), True), services)
              strSimbolos = Left(strSimbolos, 28)

              ' Pads short lines with spaces to exactly 100 characters.
              If strLinea.Length < cnLONG_LINEA Then strLinea = strLinea & Space(cnLONG_LINEA - strLinea.Length)
              dr = dt68.NewRow
              dr("Linea") = strLinea
              dt68.Rows.Add(dr)
              NRegistros += 1
              facturas = facturas + 1
              cont = cont + 1
            End If
          Next
        Else
          ' Non-grouped payment with an invoice number: the 015 text is "S Fra " plus up to 21
          ' characters of NFactura.
          strSimbolos = "S Fra " & Left(ProcessServer.ExecuteTask(Of DataTratarSimbolosEspeciales, String)(AddressOf General.TratarSimbolosEspeciales, New DataTratarSimbolosEspeciales(Nz(d34("NFactura")), True), services), 21)
        End If
      Else
        ' No invoice number: the text is the payment's Texto cut to 28 characters, or empty.
        If Nz(d34("Texto")) <> String.Empty Then
          strSimbolos = ProcessServer.ExecuteTask(Of DataTratarSimbolosEspeciales, String)(AddressOf General.TratarSimbolosEspeciales, New DataTratarSimbolosEspeciales(Nz(d34("Texto")), True), services)
          strSimbolos = Left(strSimbolos, 28)
        Else
          strSimbolos = String.Empty
        End If
      End If

      ' Grouped payments have already written their lines from 015 onward, so the single 015
      ' record is written only for other payments.
      If Not Agrupado Then
        strLinea = "0659"                                       'tipo de Registro
        strLinea = strLinea & CIFCabecera
        strLinea = strLinea & NComunicacionConfirmin
        strLinea = strLinea & ProcessServer.ExecuteTask(Of DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New DataFormatearLongitud(d34("Cif") & String.Empty, cnLONG_CIFLINEA), services)
        strLinea = strLinea & "015"
        strLinea = strLinea & ProcessServer.ExecuteTask(Of DataFormatearNumeros, String)(AddressOf General.FormatearNumeros, New DataFormatearNumeros(NCorrelativo, 7), services) & Ncontrol
        ' The invoice number field comes from Factura, not NFactura.
        strLinea = strLinea & ProcessServer.ExecuteTask(Of DataFormatearLongitud, String)(AddressOf General.FormatearLongitud, New DataFormatearLongitud(d34("Factura") & String.Empty, cnLONG_CIFLINEA), services)
        strLinea = strLinea & _
            ProcessServer.ExecuteTask(Of DataFormatearFechas, String)(AddressOf General.FormatearFechas, New DataFormatearFechas(Nz(d34("FechaFactura"), d34("FechaVencimiento")), cnFORMATO_FECHA), services)
        strLinea = strLinea & tmpVencimiento
        strLinea = strLinea & Tipo
        strLinea = strLinea & strSimbolos

        ' 72 fixed characters plus up to 28 of text give at most 100; shorter lines are padded to
        ' exactly 100.
        If strLinea.Length < cnLONG_LINEA Then strLinea = strLinea & Space(cnLONG_LINEA - strLinea.Length)
        dr = dt68.NewRow
        dr("Linea") = strLinea
        dt68.Rows.Add(dr)
        NRegistros += 1
        facturas = facturas + 1

      End If

      ' Adds the signed payment amount once per payment, whether or not it was grouped.
      TotalImp += d34("ImpVencimientoA")
    Next

    'ULTIMA LINEA
    Dim vImpTotal As String
    ' The total field is 12 characters: a sign character and 11 digits of cents. -12.5 gives
    ' "-00000001250" and 12.5 gives "000000001250".
    If TotalImp < 0 Then
      vImpTotal = "-" & Format(TotalImp * (-100), StrDup(11, "0"))
    Else
      vImpTotal = "0" & Format(TotalImp * 100, StrDup(11, "0"))
    End If

    ' Closing record widths: 4+9+3+12+3+12+10+47 = 100.
    strLinea = "0859"                                       'tipo de Registro
    strLinea = strLinea & CIFCabecera
    strLinea = strLinea & NComunicacionConfirmin
    strLinea = strLinea & Space(12)                         'Nº factura
    strLinea = strLinea & Space(3)                          'Nº recibo
    strLinea = strLinea & vImpTotal
    ' NRegistros + 1 also counts this closing record; one ungrouped payment gives 1 + 6 + 1 = 8,
    ' written "0000000008".
    strLinea = strLinea & Format(NRegistros + 1, New String("0"c, 10))
    strLinea = strLinea & Space(47)
    dr = dt68.NewRow
    dr("Linea") = strLinea
    dt68.Rows.Add(dr)

    ' An empty selection still returns the header and the closing record, with a zero total and a
    ' count of 2.
    Return dt68

  End Function

#End Region

End Class
