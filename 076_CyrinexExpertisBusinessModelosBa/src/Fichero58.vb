' Builds the lines of a fixed-width bank collection file for one remittance and returns them as a
' one-column DataTable. GenerarFichero58 writes two header records from company and bank data,
' then two records for each collection row read from the remittance view, then two closing total
' records. ZonaG and FacturasCobroAgrupado build the 40-character invoice text for each
' collection, and EstGrupo carries the collection id and invoice number into ZonaG. Record order
' follows the order of the Rows.Add calls, and the closing counts depend on the detail loop having
' run first.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.Global


''' <summary>
''' Input for GenerarFichero58: the bank that receives the file, the emission date that is stamped
''' on several records, the suffix appended to the company CIF, and the remittance id used to filter
''' the view.
''' </summary>
<Serializable()> _
Public Class DataRemesa
    Public IDBanco As String
    Public FechaEmision As Date
    Public FechaCargo As Date
    Public Sufijo As String
    Public Remesa As Integer
End Class

Public Class Fichero58
    ''' <summary>
    ''' Returns the file as rows of a single "Linea" column in output order. Each record is built by
    ''' concatenating fixed-width fields, so every padded width matters for the column position of
    ''' later fields.
    ''' </summary>
    <Task()> Public Shared Function GenerarFichero58(ByVal DatosRemesa As DataRemesa, ByVal services As ServiceProvider) As DataTable

        Dim Str58 As String
        Dim rwAux As DataRow
        Dim tableLineas As DataTable, tableRenglones As DataTable

        Dim CIF As String
        Dim DC As String
        Dim CuentaCliente As String
        Dim DatosBanco As DatosBancoFicheros
        Dim DatosEmpresa As DataEmpresaConfirming
        Dim Salida As String
        ' In the end this holds the row count from the totals query, not a sum; it is written into
        ' both closing records.
        Dim SumaARepercutir As Double
        Dim SumaImporteVencimiento As Double
        Dim T2670 As String
        ' Counts the detail records written, two for each collection row, and is used for the
        ' record counts in the closing lines.
        Dim TotalRegistros As Integer

        DatosEmpresa = ProcessServer.ExecuteTask(Of Object, DataEmpresaConfirming)(AddressOf General.GetDatosEmpresaConforming, Nothing, services)

        ' An empty suffix is replaced by the three-digit number formatting of 0 before it is
        ' joined to the CIF.
        If Length(DatosRemesa.Sufijo) = 0 Then
            DatosRemesa.Sufijo = ProcessServer.ExecuteTask(Of General.DataFormatearNumeros, String)(AddressOf Formatearnumeros, New General.DataFormatearNumeros(Nz(DatosRemesa.Sufijo, 0), 3), services)
        End If

        ' DC is the CIF plus suffix, padded to 12, and it follows the record code on every line.
        DC = ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf FormatearLongitud, New General.DataFormatearLongitud(DatosEmpresa.CIF & DatosRemesa.Sufijo, 12, True, False), services)
        ' Despite its name, CIF receives the company name padded to 40 characters.
        CIF = ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf FormatearLongitud, New General.DataFormatearLongitud(DatosEmpresa.NombreEmpresa, 40, True, False), services)
        DatosBanco = ProcessServer.ExecuteTask(Of String, DatosBancoFicheros)(AddressOf General.GetDatosBancoRemesa, DatosRemesa.IDBanco, services)

        tableLineas = New DataTable
        tableLineas.Columns.Add("Linea", GetType(String))

        ' First header record: code, DC, emission date as ddMMyy, six blanks, company name, 20
        ' blanks, then the bank entity and branch, followed by trailing blanks.
        Str58 = "5170"
        Str58 = Str58 & DC
        Str58 = Str58 & ProcessServer.ExecuteTask(Of General.DataFormatearFechas, String)(AddressOf FormatearFechas, New General.DataFormatearFechas(DatosRemesa.FechaEmision, "ddMMyy"), services)
        Str58 = Str58 & Space(6)
        Str58 = Str58 & CIF
        Str58 = Str58 & Space(20)
        Str58 = Str58 & DatosBanco.Entidad & DatosBanco.Sucursal
        Str58 = Str58 & Space(66)
        rwAux = tableLineas.NewRow
        rwAux("Linea") = Str58
        tableLineas.Rows.Add(rwAux)

        ' Second header record: same lead fields, then the full bank account, the literal "06" and
        ' a block of nine zeros.
        Str58 = "5370"
        Str58 = Str58 & DC
        Str58 = Str58 & ProcessServer.ExecuteTask(Of General.DataFormatearFechas, String)(AddressOf FormatearFechas, New General.DataFormatearFechas(DatosRemesa.FechaEmision, "ddMMyy"), services)
        Str58 = Str58 & Space(6)
        Str58 = Str58 & CIF
        Str58 = Str58 & DatosBanco.Entidad & DatosBanco.Sucursal & DatosBanco.DC & DatosBanco.NCuenta
        Str58 = Str58 & Space(8)
        Str58 = Str58 & "06"
        Str58 = Str58 & Space(52)
        Str58 = Str58 & New String("0", 9)
        Str58 = Str58 & Space(3)

        rwAux = tableLineas.NewRow
        rwAux("Linea") = Str58
        tableLineas.Rows.Add(rwAux)

        ' The collection rows of the remittance are read from the view.
        tableRenglones = New DataEngine().Filter("vfrmRemesaDefinitivaGenFichero", New StringFilterItem("IdRemesa", DatosRemesa.Remesa))

        If Not tableRenglones Is Nothing AndAlso tableRenglones.Rows.Count > 0 Then
            ' The rows are sorted by customer CIF, so the detail records come out grouped by
            ' customer.
            Dim rows() As DataRow = tableRenglones.Select(Nothing, "CifCliente")
            Dim row As DataRow
            For Each row In rows
                ' A customer with a bank id whose bank, branch, check digits and account do not
                ' join to 20 characters raises an error that names the invoice and customer. A row
                ' with no bank id skips this check, and the account is built from zero values.
                If Length(row("IDBanco")) > 0 AndAlso Length(row("IDBanco") & row("Sucursal") & row("DigitoControl") & row("NCuenta") & String.Empty) <> 20 Then
                    ApplicationService.GenerateError("La cuenta bancaria no tiene 20 digitos para el cobro |-|", row("NFactura"), row("RazonSocial"))
                Else
                    ' The account is rebuilt as fixed widths 4+4+2+10, so for example bank 49 with
                    ' branch 1 is formatted to widths 4 and 4 before being joined.
                    CuentaCliente = ProcessServer.ExecuteTask(Of General.DataFormatearNumeros, String)(AddressOf FormatearNumeros, New General.DataFormatearNumeros(Nz(row("IDBanco"), 0), 4), services) _
                            & ProcessServer.ExecuteTask(Of General.DataFormatearNumeros, String)(AddressOf FormatearNumeros, New General.DataFormatearNumeros(Nz(row("Sucursal"), 0), 4), services) _
                            & ProcessServer.ExecuteTask(Of General.DataFormatearNumeros, String)(AddressOf FormatearNumeros, New General.DataFormatearNumeros(Nz(row("DigitoControl"), 0), 2), services) _
                            & ProcessServer.ExecuteTask(Of General.DataFormatearNumeros, String)(AddressOf FormatearNumeros, New General.DataFormatearNumeros(Nz(row("NCuenta"), 0), 10), services)
                End If

                ' The amount is the due amount plus the amount to pass on, in cents. For example,
                ' 12.50 + 0.00 gives 1250, which is then formatted to 10 digits with no decimals.
                T2670 = (Nz(row("ImpVencimientoA"), 0) + Nz(row("ARepercutirA"), 0)) * 100
                T2670 = ProcessServer.ExecuteTask(Of General.dataFormatearNumerico, String)(AddressOf FormatearNumerico, New General.dataFormatearNumerico(T2670, 10, 0), services)

                ' The collection id and invoice number decide whether the concept shows one
                ' invoice or the grouped list.
                Dim estGroup As New EstGrupo(row("IdCobro"), row("NFactura") & String.Empty)
                Dim GG As String
                GG = Format(ProcessServer.ExecuteTask(Of EstGrupo, String)(AddressOf ZonaG, estGroup, services), "")

                ' Individual record: customer CIF (12), name (40), account (20), amount (10),
                ' collection id (6), customer id (10), concept (40) and due date.
                Str58 = "5670"
                Str58 = Str58 & DC
                Str58 = Str58 & ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf FormatearLongitud, New General.DataFormatearLongitud(row("CifCliente") & String.Empty, 12, True, False), services)
                Str58 = Str58 & ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf FormatearLongitud, New General.DataFormatearLongitud(row("RazonSocial"), 40, True, False), services)
                Str58 = Str58 & CuentaCliente & T2670
                Str58 = Str58 & ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf FormatearLongitud, New General.DataFormatearLongitud(row("IdCobro"), 6, True, True), services)
                Str58 = Str58 & ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf FormatearLongitud, New General.DataFormatearLongitud(row("IdCliente"), 10, True, False), services)
                Str58 = Str58 & GG
                Str58 = Str58 & ProcessServer.ExecuteTask(Of General.DataFormatearFechas, String)(AddressOf FormatearFechas, New General.DataFormatearFechas(row("FechaVencimiento"), "ddMMyy"), services)
                Str58 = Str58 & Space(2)
                rwAux = tableLineas.NewRow
                rwAux("Linea") = Str58
                tableLineas.Rows.Add(rwAux)

                ' Counted once here and once after the address record below.
                TotalRegistros += 1

                ' Datos del Xclientes "5676"
                Str58 = "5676"
                ' Address record for the same customer: debtor address (40), town (35) and postal
                ' code (5). These are followed by the company town (38), the first two digits of
                ' the company postal code, and the emission date.
                Str58 = Str58 & DC
                Str58 = Str58 & ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf FormatearLongitud, New General.DataFormatearLongitud(row("CifCliente") & String.Empty, 12, True, False), services)
                Str58 = Str58 & ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf FormatearLongitud, New General.DataFormatearLongitud(Nz(row("DomicilioDeudor"), Nothing), 40, True, False), services)
                Str58 = Str58 & ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf FormatearLongitud, New General.DataFormatearLongitud(Nz(row("Poblacion"), Nothing), 35, True, False), services)
                Str58 = Str58 & ProcessServer.ExecuteTask(Of General.DataFormatearNumeros, String)(AddressOf FormatearNumeros, New General.DataFormatearNumeros(Nz(row("CodPostal"), Nothing), 5), services)
                Str58 = Str58 & ProcessServer.ExecuteTask(Of General.DataFormatearLongitud, String)(AddressOf FormatearLongitud, New General.DataFormatearLongitud(Nz(datosempresa.Poblacion, Nothing), 38, True, False), services)
                Str58 = Str58 & ProcessServer.ExecuteTask(Of General.DataFormatearNumeros, String)(AddressOf FormatearNumeros, New General.DataFormatearNumeros(Nz(Left(DatosEmpresa.CodPostal, 2), Nothing), 2), services)
                Str58 = Str58 & ProcessServer.ExecuteTask(Of General.DataFormatearFechas, String)(AddressOf FormatearFechas, New General.DataFormatearFechas(DatosRemesa.FechaEmision, "ddMMyy"), services)
                Str58 = Str58 & Space(8)
                rwAux = tableLineas.NewRow
                rwAux("Linea") = Str58
                tableLineas.Rows.Add(rwAux)
                TotalRegistros += 1
            Next
        End If

        ' Se añaden las líneas de totales
        Dim tableTotales As DataTable
        ' The totals are taken with a separate aggregate query over the same view and remittance,
        ' not summed from the loop.
        tableTotales = New DataEngine().Filter("vfrmRemesaDefinitivaGenFichero", _
                                          New NumberFilterItem("IDRemesa", DatosRemesa.Remesa), _
                                          "Count(*) as Cuenta, Sum(ImpVencimientoA) as SumaImpVtoA, sum(ARepercutirA) as SumaARepercutirA")


        If Not tableTotales Is Nothing AndAlso tableTotales.Rows.Count > 0 Then
            ' The total amount adds both summed columns, matching the per-row amount built in the
            ' loop.
            SumaImporteVencimiento = Nz(tableTotales.Rows(0)("SumaImpVtoA"), 0) + Nz(tableTotales.Rows(0)("SumaARepercutirA"), 0)
            SumaARepercutir = Nz(tableTotales.Rows(0)("Cuenta"), 0)
        End If

        ' Cents padded with zeros to 10 digits: 1234.56 becomes 123456, which gives "0000123456".
        T2670 = Format(SumaImporteVencimiento * 100, StrDup(10, "0"))
        Salida = "5870"
        Salida += DC
        Salida += Space(12)
        Salida += Space(40)
        Salida += Space(20)
        Salida += T2670
        Salida += Space(6)
        Salida += Format(SumaARepercutir, StrDup(10, "0"))
        ' The record count adds 2 to the detail records written in the loop.
        Salida += Format(TotalRegistros + 2, StrDup(10, "0"))
        Salida += Space(38)

        rwAux = tableLineas.NewRow
        rwAux("Linea") = Salida
        tableLineas.Rows.Add(rwAux)

        'Se añade la última línea "5970"
        Salida = "5970"
        Salida += DC
        Salida += Space(12)
        Salida += Space(40)
        Salida += "0001"
        Salida += Space(16)
        Salida += T2670
        Salida += Space(6)
        Salida += Format(SumaARepercutir, StrDup(10, "0"))
        Salida += Format(TotalRegistros + 4, StrDup(10, "0"))
        Salida += Space(38)

        rwAux = tableLineas.NewRow
        rwAux("Linea") = Salida
        tableLineas.Rows.Add(rwAux)

        Return tableLineas

    End Function

    ''' <summary>
    ''' Returns exactly 40 characters: the text is cut to 40, then padded with spaces up to 40.
    ''' </summary>
    <Task()> Public Shared Function ZonaG(ByVal Grupo As EstGrupo, ByVal services As ServiceProvider) As String
        Dim GG As String

        ' The invoice number "0" marks a grouped collection, so its grouped invoices are listed
        ' instead.
        If Grupo.NFactura = "0" Then
            'Es una agrupación
            GG = Left(ProcessServer.ExecuteTask(Of Integer, String)(AddressOf FacturasCobroAgrupado, Grupo.IDCobro, services), 40)
        Else
            GG = Left("Nº Factura: " & Grupo.NFactura, 40)
        End If

        ' Padding is needed because the next field of the individual record starts at a fixed
        ' position.
        Return GG + Space(40 - GG.Length)

    End Function

    ''' <summary>
    ''' Lists the invoice numbers of the collections grouped under IDCobro, separated by commas,
    ''' after the prefix "Fras:", cut to 40 characters. With no grouped collections the result is
    ''' just "Fras:".
    ''' </summary>
    <Task()> Public Shared Function FacturasCobroAgrupado(ByVal IDCobro As Integer, ByVal services As ServiceProvider) As String

        Dim Concat As String
        Dim dtFacturas As DataTable

        dtFacturas = New Negocio.Cobro().Filter(New NumberFilterItem("IDCobroAgrupado", IDCobro), , "NFactura")
        If Not dtFacturas Is Nothing Then
            If dtFacturas.Rows.Count <> 0 Then
                Dim rw As DataRow
                For Each rw In dtFacturas.Rows
                    ' A nonzero length counts as True, so only the first invoice is written
                    ' without a leading comma.
                    If Len(Concat) Then
                        Concat = Concat & "," & rw("NFactura") & String.Empty
                    Else
                        Concat = rw("NFactura") & String.Empty
                    End If
                Next
            End If
        End If

        Return Left("Fras:" & Concat, 40)

    End Function
    ''' <summary>
    ''' Serializable carrier passed through ExecuteTask to ZonaG.
    ''' </summary>
    <Serializable()> _
    Public Class EstGrupo
        Public NFactura As String
        Public IDCobro As Integer
        Sub New()
        End Sub

        Sub New(ByVal IDCobro As Integer, ByVal NFactura As String)
            Me.IDCobro = IDCobro
            Me.NFactura = NFactura
        End Sub

    End Class
End Class
