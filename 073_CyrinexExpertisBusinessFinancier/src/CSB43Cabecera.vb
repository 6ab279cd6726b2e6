' Imports Norma 43 bank statement files into header and movement rows, then reconciles those
' movements against journal entries (DiarioContable), receipts (Cobro), payments (Pago) and
' remittances. TratarFichero walks the file lines in order: RegistrarCabecera saves each header
' and returns its ID, and RegistrarMovimientos builds movement rows tied to that ID, which
' TratarFichero then saves. TratarMovimientos loads the selected unreconciled movements and runs a
' fixed chain of matchers on each one, calling each matcher only while the earlier ones returned
' False. All the matchers share one DataConciliarMovimiento, edit its row in place and can leave
' "doubtful" ID lists behind. ConciliarApunteExtractoManualmente and
' DeshacerConciliacionManualmente link or unlink one movement by hand and flag or unflag every
' line of the linked journal entry. Option Compare Text makes string comparisons here, such as the
' record-code Select Case, ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General

''' <summary>
''' Business object for the statement header entity; the instance side gives the base CRUD
''' behaviour, while the Shared tasks below carry the import and reconciliation logic and create
''' their own business objects as they need them.
''' </summary>
Public Class CSB43Cabecera
    Inherits BusinessHelper
    ''' <summary>
    ''' Entity name passed to the BusinessHelper base constructor; it ties this class to its header
    ''' table.
    ''' </summary>
    Private Const cnEntidad As String = "tbCSB43Cabecera"

#Region " Constructores "
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region " Tratamiento de la exportación de Norma 43 "

    ''' <summary>
    ''' Base tasks are registered first, so FillDefaultValues runs after whatever defaults the base
    ''' add-new process sets.
    ''' </summary>
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    ''' <summary>
    ''' Runs AsignarIdentificador through ProcessServer rather than calling it directly, so it goes
    ''' through the same task pipeline as every other step.
    ''' </summary>
    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarIdentificador, data, services)
    End Sub

    ''' <summary>
    ''' An ID that is already filled in is kept; a new auto-number is taken only when IDCSB43 has
    ''' zero length, so a caller can preset the key.
    ''' </summary>
    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDCSB43")) = 0 Then
            data("IDCSB43") = AdminData.GetAutoNumeric
        End If
    End Sub

    ''' <summary>
    ''' Adds ValidarRegistroExistente after the base validation tasks.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarRegistroExistente)
    End Sub

    <Task()> Public Shared Sub ValidarRegistroExistente(ByVal data As DataRow, ByVal services As ServiceProvider)
    End Sub

    ''' <summary>
    ''' Expects one row per file line, in file order, with the text in column "Linea". Two values
    ''' carry over from one line to the next: lID is the ID of the current header, and oMovimiento
    ''' is the last movement row built. A movement is written when the next "22" line arrives, just
    ''' after a "23" line, or at the "33" line that closes the account. Order matters: a "22" or
    ''' "23" line that comes before any "11" line sees lID as 0, or oMovimiento as Nothing.
    ''' </summary>
    <Task()> Public Shared Sub TratarFichero(ByVal dtFichero As DataTable, ByVal services As ServiceProvider)
        ' Verificamos que el fichero tenga datos.
        If IsNothing(dtFichero) OrElse dtFichero.Rows.Count = 0 Then Exit Sub

        Dim oRow As DataRow
        Dim lID As Integer
        Dim oMovimientos As New CSB43Movimientos
        Dim oMovimiento As DataRow
        Dim strCabecera As String
        Dim strDetalle As String
        Dim strSituacion As String
        For Each oRow In dtFichero.Rows
            ' Analizamos las distintas filas del fichero.
            strSituacion = Left(oRow("Linea"), 2)
            Select Case strSituacion
                ' Header record: its saved ID becomes lID for every movement that follows, until a
                ' "33" line resets it.
                Case "11"
                    strCabecera = oRow("Linea")
                    ' Registramos una nueva Cabecera.
                    lID = ProcessServer.ExecuteTask(Of String, Integer)(AddressOf RegistrarCabecera, strCabecera, services)
                ' A new movement starts, so the previous one is flushed first; the RowState check
                ' sends a row only while it is still Added.
                Case "22"
                    ' Si detectamos que existe un nuevo Movimiento, actualizamos el anterior.
                    If Not oMovimiento Is Nothing AndAlso oMovimiento.RowState = DataRowState.Added Then
                        oMovimientos.Update(oMovimiento.Table)
                    End If
                    strDetalle = oRow("Linea")
                    ' Añadimos un nuevo Movimiento.
                    Dim oMov As New DataLeerMovimento(lID, strDetalle)
                    oMovimiento = ProcessServer.ExecuteTask(Of DataLeerMovimento, DataRow)(AddressOf RegistrarMovimientos, oMov, services)
                Case "23"
                    strDetalle = oRow("Linea")
                    ' Characters 5 to 80 of the line become the description of the current
                    ' movement; when several "23" lines follow one "22" line, each one overwrites
                    ' the text left by the previous one.
                    oMovimiento("Descripcion") = Mid(oRow("Linea"), 5, 76)
                    ' The movement is written as soon as its description is set, while it is still
                    ' in Added state.
                    If Not oMovimiento Is Nothing AndAlso oMovimiento.RowState = DataRowState.Added Then
                        oMovimientos.Update(oMovimiento.Table)
                    End If
                ' End-of-account record: flushes the last pending movement and sets lID to 0, so
                ' no later movement is tied to this header.
                Case "33"
                    ' Al final de la cuenta, actualizamos el último Movimiento.
                    If Not oMovimiento Is Nothing AndAlso oMovimiento.RowState = DataRowState.Added Then
                        oMovimientos.Update(oMovimiento.Table)
                    End If
                    lID = 0
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Parses a fixed-position "11" line into a new header row, fills the own-bank fields from the
    ''' matching BancoPropio, saves the row and returns its IDCSB43. Mid positions start at 1 and
    ''' cut a substring of the given length, returning a shorter or empty string when the line is
    ''' shorter.
    ''' </summary>
    <Task()> Public Shared Function RegistrarCabecera(ByVal strCabecera As String, ByVal services As ServiceProvider) As Integer
        Dim oBO As New CSB43Cabecera
        Dim dtBOs As DataTable = oBO.AddNewForm
        Dim dtBancos As DataTable
        Dim f As Filter
        Dim lFecha As String

        ' Cogemos la Información de la cabecera.
        dtBOs.Rows(0)("IDBanco") = Mid(strCabecera, 3, 4)
        dtBOs.Rows(0)("IDOficina") = Mid(strCabecera, 7, 4)
        dtBOs.Rows(0)("Cuenta") = Mid(strCabecera, 11, 10)
        lFecha = Mid(strCabecera, 21, 6)
        ' Dates are six characters, YYMMDD, and get "20" prefixed to the year; for example
        ' "091231" gives year "2009", month "12", day "31". The parts are strings converted
        ' implicitly to integers, so blank or non-numeric text, or an impossible date, makes the
        ' constructor throw.
        dtBOs.Rows(0)("FechaInicial") = New Date("20" & Left(lFecha, 2), Mid(lFecha, 3, 2), Right(lFecha, 2))
        lFecha = Mid(strCabecera, 27, 6)
        ' The end date comes from characters 27-32 and is built the same way.
        dtBOs.Rows(0)("FechaFinal") = New Date("20" & Left(lFecha, 2), Mid(lFecha, 3, 2), Right(lFecha, 2))

        ' One-character balance code; the movement rows carry a code of the same kind, which the
        ' matchers compare with enumCodigoSaldo.
        dtBOs.Rows(0)("CodigoSaldo") = Mid(strCabecera, 33, 1)
        ' Fourteen digits with two implied decimals: "00000000012345" / 100 gives 123.45. Dividing
        ' the string converts it to a number, so non-numeric text throws.
        dtBOs.Rows(0)("ImporteSaldo") = CType(Mid(strCabecera, 34, 14) / 100, Double)
        dtBOs.Rows(0)("ClaveDivisa") = Mid(strCabecera, 48, 3)
        dtBOs.Rows(0)("Informacion") = Mid(strCabecera, 51, 1)
        dtBOs.Rows(0)("Nombre") = Mid(strCabecera, 52, 26)
        dtBOs.Rows(0)("Libre") = Mid(strCabecera, 78, 3)
        ' Length 500 takes everything from character 81 to the end of the line.
        dtBOs.Rows(0)("NombreFichero") = Mid(strCabecera, 81, 500)

        ' Buscamos el Banco Propio.
        f = New Filter
        f.Add(New StringFilterItem("IDBanco", dtBOs.Rows(0)("IDBanco")))
        f.Add(New StringFilterItem("Sucursal", dtBOs.Rows(0)("IDOficina")))
        f.Add(New StringFilterItem("NCuenta", dtBOs.Rows(0)("Cuenta")))
        dtBancos = New Negocio.BancoPropio().Filter(f)
        ' If several bank rows match, only the first one is used.
        If dtBancos.Rows.Count > 0 Then
            dtBOs.Rows(0)("IDBancoPropio") = dtBancos.Rows(0)("IDBancoPropio")
            dtBOs.Rows(0)("DigitoControl") = dtBancos.Rows(0)("DigitoControl")
            dtBOs.Rows(0)("CContable") = dtBancos.Rows(0)("CContable")
        End If

        oBO.Update(dtBOs)

        ' Returns the IDCSB43 held by the row after Update; TratarFichero uses it as the parent
        ' key for the movements that follow.
        Return dtBOs.Rows(0)("IDCSB43")
    End Function

    ''' <summary>
    ''' Serializable carrier for the current header ID and the raw "22" line.
    ''' </summary>
    <Serializable()> Public Class DataLeerMovimento
        Public IDCSB43 As Integer
        Public Movimiento As String
        Public Sub New(ByVal IDCSB43 As Integer, ByVal Movimiento As String)
            Me.IDCSB43 = IDCSB43
            Me.Movimiento = Movimiento
        End Sub
    End Class

    ''' <summary>
    ''' Builds a movement row from a fixed-position "22" line but does not save it; TratarFichero
    ''' later sends the row's table to CSB43Movimientos.Update, and a "23" line can still change the
    ''' description before then.
    ''' </summary>
    <Task()> Private Shared Function RegistrarMovimientos(ByVal data As DataLeerMovimento, ByVal services As ServiceProvider) As DataRow
        Dim oBO As New CSB43Movimientos
        Dim dtBOs As DataTable = oBO.AddNewForm
        Dim lFecha As String

        dtBOs.Rows(0)("IDCSB43") = data.IDCSB43
        ' Characters 3-6 go to Libre1; characters 7-10 are not read.
        dtBOs.Rows(0)("Libre1") = Mid(data.Movimiento, 3, 4)

        ' Operation date is in characters 11-16 and value date in 17-22, both YYMMDD with "20"
        ' prefixed, the same way as in the header.
        lFecha = Mid(data.Movimiento, 11, 6)
        dtBOs.Rows(0)("FechaOperacion") = New Date("20" & Left(lFecha, 2), Mid(lFecha, 3, 2), Right(lFecha, 2))
        lFecha = Mid(data.Movimiento, 17, 6)
        dtBOs.Rows(0)("Fechavalor") = New Date("20" & Left(lFecha, 2), Mid(lFecha, 3, 2), Right(lFecha, 2))

        ' Characters 23-24 and 25-27 are the two concept codes, and character 28 is the balance
        ' code that tells credit from charge in every matcher.
        dtBOs.Rows(0)("ConceptoComun") = Mid(data.Movimiento, 23, 2)
        dtBOs.Rows(0)("ConceptoPropio") = Mid(data.Movimiento, 25, 3)
        dtBOs.Rows(0)("CodigoSaldo") = Mid(data.Movimiento, 28, 1)
        ' Characters 29-42 hold an unsigned amount with two implied decimals, so Importe is never
        ' negative; the sign comes from CodigoSaldo, and the matchers negate the amount where they
        ' need a signed value.
        dtBOs.Rows(0)("Importe") = CType(Mid(data.Movimiento, 29, 14) / 100, Double)
        dtBOs.Rows(0)("documento") = Mid(data.Movimiento, 43, 10)
        ' Document is read from characters 43-52 and the rest of the line, up to character 80,
        ' goes to Libre2.
        dtBOs.Rows(0)("Libre2") = Mid(data.Movimiento, 53, 28)

        ' Nz turns a null date into Date.MinValue, so the year lookup runs only when a date is
        ' set. Both years are stored because ConciliarMovimientoContabilizado searches the
        ' value-date year first and then retries with the operation-date year.
        If Nz(dtBOs.Rows(0)("FechaValor"), Date.MinValue) <> Date.MinValue Then
            dtBOs.Rows(0)("IDEjercicioValor") = ProcessServer.ExecuteTask(Of Date, String)( _
                        AddressOf EjercicioContable.Predeterminado, CDate(dtBOs.Rows(0)("FechaValor")), services)
        End If

        If Nz(dtBOs.Rows(0)("FechaOperacion"), Date.MinValue) <> Date.MinValue Then
            dtBOs.Rows(0)("IDEjercicioOperacion") = ProcessServer.ExecuteTask(Of Date, String)( _
                        AddressOf EjercicioContable.Predeterminado, CDate(dtBOs.Rows(0)("FechaOperacion")), services)
        End If

        Return dtBOs.Rows(0)
    End Function

    ''' <summary>
    ''' Work item shared by every matcher for one movement: Movimiento is edited in place, Apuntes
    ''' collects journal rows to save, and NumDiasTolerancia is the half-width of the date window in
    ''' days.
    ''' </summary>
    Public Class DataConciliarMovimiento
        Public Movimiento As DataRow
        Public Apuntes As DataTable
        Public NumDiasTolerancia As Integer
        Public Sub New(ByVal Movimiento As DataRow, ByVal Apuntes As DataTable, ByVal NumDiasTolerancia As Integer)
            Me.Movimiento = Movimiento
            Me.Apuntes = Apuntes
            Me.NumDiasTolerancia = NumDiasTolerancia
        End Sub
    End Class

    ''' <summary>
    ''' Input of TratarMovimientos: the date tolerance in days and the IDs of the movements the user
    ''' picked.
    ''' </summary>
    <Serializable()> Public Class DataTratarMovimientos
        Public NumDiasTolerancia As Integer
        Public IDMovimientos() As Integer
        Public Sub New(ByVal NumDiasTolerancia As Integer, ByVal IDMovimientos() As Integer)
            Me.NumDiasTolerancia = NumDiasTolerancia
            Me.IDMovimientos = IDMovimientos
        End Sub
    End Class

    ''' <summary>
    ''' For each selected movement with no IDApunte, clears the old doubtful lists, runs the
    ''' matchers in order until one returns True, then saves the flagged journal rows and the
    ''' movement row. A matcher that returns False can still have changed the row (for example
    ''' Procesado or a doubtful list), and a later matcher may overwrite those values.
    ''' </summary>
    <Task()> Public Shared Sub TratarMovimientos(ByVal data As DataTratarMovimientos, ByVal services As ServiceProvider)
        If data.IDMovimientos Is Nothing OrElse data.IDMovimientos.Length = 0 Then ApplicationService.GenerateError("Debe seleccionar algún movimiento no procesado para Conciliar.")

        Dim oDataCSB43 As Data.DataTable
        Dim f As Filter

        ' VB declares upper bounds, so ids is declared up to Length - 1 to hold just the IDs.
        Dim ids(data.IDMovimientos.Length - 1) As Object
        data.IDMovimientos.CopyTo(ids, 0)

        ' Conciliamos los Movimientos sin Procesar.
        f = New Filter
        ' Only movements with no linked journal entry are loaded, so movements already reconciled
        ' among the given IDs are skipped; the matchers then read view columns such as CContable,
        ' IDBancoPropio, IDEjercicioValor and FechaValor.
        f.Add(New IsNullFilterItem("IDApunte", True))
        f.Add(New InListFilterItem("IDMovimiento", ids))
        ' Vista donde se muestran los movimientos a conciliar.
        oDataCSB43 = AdminData.GetData("vCSB43Movimientos", f)

        If oDataCSB43.Rows.Count > 0 Then
            Dim dr As DataRow
            Dim dtMovimiento As DataTable
            Dim dtApuntes As DataTable
            Dim bConciliado As Boolean
            Dim oConciliarMovimiento As DataConciliarMovimiento

            For Each dr In oDataCSB43.Rows
                ' Doubtful lists from an earlier run are wiped, so after this pass they reflect
                ' only the matchers that run now.
                dr("IDApuntesDudosos") = DBNull.Value
                dr("IDCobrosDudosos") = DBNull.Value
                dr("IDPagosDudosos") = DBNull.Value
                dr("IDRemesasDudosas") = DBNull.Value
                ' Cargamos las diferentes tablas que guardarán los nuevos datos.
                dtApuntes = New DiarioContable().AddNew

                ' Preparamos el Proceso de Conciliar.
                oConciliarMovimiento = New DataConciliarMovimiento(dr, dtApuntes, data.NumDiasTolerancia)

                ' Primero trataremos aquellos movimiento coincidentes con Apuntes ya contabilizados.
                bConciliado = ProcessServer.ExecuteTask(Of DataConciliarMovimiento, Boolean) _
                                               (AddressOf ConciliarMovimientoContabilizado, oConciliarMovimiento, services)

                ' ConciliarCobro acts only on credits and ConciliarPago only on charges, so at
                ' most one of the two does any work on a given movement.
                If Not bConciliado Then bConciliado = ProcessServer.ExecuteTask(Of DataConciliarMovimiento, Boolean) _
                                               (AddressOf ConciliarCobro, oConciliarMovimiento, services)

                If Not bConciliado Then bConciliado = ProcessServer.ExecuteTask(Of DataConciliarMovimiento, Boolean) _
                                               (AddressOf ConciliarPago, oConciliarMovimiento, services)

                ' Remittances come after single receipts and payments, so a movement that matches
                ' exactly one receipt is linked to that receipt and never to a remittance.
                If Not bConciliado Then bConciliado = ProcessServer.ExecuteTask(Of DataConciliarMovimiento, Boolean) _
                                               (AddressOf IdentificarRemesasMovimientos, oConciliarMovimiento, services)

                ' The negative variants cover refunds: a credit is matched against a payment of
                ' the opposite sign, and a charge against a receipt of the opposite sign.
                If Not bConciliado Then bConciliado = ProcessServer.ExecuteTask(Of DataConciliarMovimiento, Boolean) _
                                               (AddressOf ConciliarPagoNegativo, oConciliarMovimiento, services)

                If Not bConciliado Then bConciliado = ProcessServer.ExecuteTask(Of DataConciliarMovimiento, Boolean) _
                                               (AddressOf ConciliarCobroNegativo, oConciliarMovimiento, services)

                ' The view row is copied into a table with the view's schema, named after the
                ' movements entity, and ImportRow keeps the row's modified state and values.
                dtMovimiento = dr.Table.Clone
                dtMovimiento.TableName = "CSB43Movimientos"
                dtMovimiento.ImportRow(dr)

                ' Actualizamos la Información
                AdminData.BeginTx()
                BusinessHelper.UpdateTable(dtApuntes)
                BusinessHelper.UpdateTable(dtMovimiento)
                AdminData.CommitTx(True)
            Next
        Else
            ApplicationService.GenerateError("Debe seleccionar algún movimiento no procesado para Conciliar.")
        End If
    End Sub

    ''' <summary>
    ''' Looks for one journal line, not yet reconciled automatically, on the bank's ledger account
    ''' (CContable) with the signed amount, dated within the tolerance window around the value date.
    ''' First it searches the value-date year; if that finds nothing, it searches the operation-date
    ''' year. A single match links the movement and returns True, and several matches are only
    ''' recorded as doubtful.
    ''' </summary>
    <Task()> Public Shared Function ConciliarMovimientoContabilizado(ByVal data As DataConciliarMovimiento, ByVal services As ServiceProvider) As Boolean
        Dim bConciliado As Boolean
        Dim dblImporteConciliarA As Double = CDbl(data.Movimiento("Importe"))
        Dim DiarioContable As DiarioContable
        Dim dtDiario As DataTable
        Dim f As Filter
        Dim fRemesa As Filter
        Dim dtRemesas As DataTable
        Dim oVto As DataRow
        Dim strArray() As String
        ' Si el Movimiento es de Cargo, el Importe lo pasamos a negativo.
        If data.Movimiento("CodigoSaldo") = enumCodigoSaldo.DiarioPagoCargo Then
            ' Charges are matched as negative journal amounts: a charge of 150.00 searches
            ' ImpApunteA = -150.00, while a credit of 150.00 searches 150.00.
            dblImporteConciliarA = dblImporteConciliarA * -1
        End If

        ' Inicializamos variables
        DiarioContable = New DiarioContable
        f = New Filter
        f.Add("IDEjercicio", FilterOperator.Equal, data.Movimiento("IDEjercicioValor"))
        f.Add("IDCContable", FilterOperator.Equal, data.Movimiento("CContable"))
        f.Add("ConciliacionAutomatica", FilterOperator.Equal, 0)
        ' With NumDiasTolerancia 3 and FechaValor on day 10, journal lines dated day 7 through day
        ' 13 qualify; with 0 only the value date itself matches.
        f.Add(New BetweenFilterItem("FechaApunte", DateAdd(DateInterval.Day, -data.NumDiasTolerancia, CDate(data.Movimiento("FechaValor"))), DateAdd(DateInterval.Day, data.NumDiasTolerancia, CDate(data.Movimiento("FechaValor"))), FilterType.DateTime))
        f.Add("ImpApunteA", FilterOperator.Equal, dblImporteConciliarA)
        ' Buscamos si ya existe el apunte contable.
        dtDiario = DiarioContable.Filter(f)
        ' Only exactly one candidate counts as a match; the flag set here is saved because the row
        ' is imported into data.Apuntes, which TratarMovimientos writes.
        If dtDiario.Rows.Count = 1 Then
            dtDiario.Rows(0)("ConciliacionAutomatica") = True
            data.Movimiento("IDApunte") = dtDiario.Rows(0)("IDApunte")
            ' The journal line's type decides which link is filled: receipt and payment use
            ' IDDocumento, while the two bank remittance types use NDocumento as the remittance
            ' number.
            If dtDiario.Rows(0)("IDTipoApunte") = enumDiarioTipoApunte.Cobro Then
                data.Movimiento("IDCobro") = dtDiario.Rows(0)("IDDocumento")
            ElseIf dtDiario.Rows(0)("IDTipoApunte") = enumDiarioTipoApunte.Pago Then
                data.Movimiento("IDPago") = dtDiario.Rows(0)("IDDocumento")
            ElseIf dtDiario.Rows(0)("IDTipoApunte") = enumDiarioTipoApunte.CobroRemesaBanco _
                OrElse dtDiario.Rows(0)("IDTipoApunte") = enumDiarioTipoApunte.CobroRemesaBancoR Then
                data.Movimiento("IDRemesa") = dtDiario.Rows(0)("NDocumento")
            ElseIf dtDiario.Rows(0)("IDTipoApunte") = enumDiarioTipoApunte.DevolucionRemesaCliente Then
                ' El apunte de cobro seleccionado en realidad es un impago por lo tanto hay que
                ' buscar el apunte de la remesa de cobro y hay que buscar el apunte de cobro.
                data.Movimiento("IDCobro") = dtDiario.Rows(0)("IDDocumento")
                fRemesa = New Filter
                fRemesa.Add(New NumberFilterItem("IDDocumento", data.Movimiento("IDCobro")))
                ' "TOP 1 *" limits the lookup to the first row, so a receipt that shows up in
                ' several remittances gets the first one the view returns.
                dtRemesas = AdminData.GetData("vCSB43CobrosDevolucionesRemesas", fRemesa, "TOP 1 *")
                If dtRemesas.Rows.Count > 0 Then
                    data.Movimiento("IDRemesa") = dtRemesas.Rows(0)("NRemesa")
                End If
            End If
            ' A clear match replaces any doubtful list that may already be on the row.
            data.Movimiento("IDApuntesDudosos") = DBNull.Value
            data.Movimiento("Procesado") = True

            data.Apuntes.ImportRow(dtDiario.Rows(0))
            bConciliado = True
        ElseIf dtDiario.Rows.Count = 0 Then
            ' Si el CSB43 se ha generado en un banco con un ejercicio de bloqueo de contabilidad
            ' el Ejercicio de la fecha de Apunte será el del Banco pero los apuntes generados estarán
            ' en el ejercicio con el que trabaje contabilidad. Por lo tanto tenemos que volver a filtrar
            ' buscando apuntes en el ejercicio contable.
            ' Filtramos por el Ejercicio de la Fecha de Operación del Movimiento.
            f = New Filter
            f.Add("IDEjercicio", FilterOperator.Equal, data.Movimiento("IDEjercicioOperacion"))
            f.Add("IDCContable", FilterOperator.Equal, data.Movimiento("CContable"))
            f.Add("ConciliacionAutomatica", FilterOperator.Equal, 0)
            f.Add(New BetweenFilterItem("FechaApunte", DateAdd(DateInterval.Day, -data.NumDiasTolerancia, CDate(data.Movimiento("FechaValor"))), DateAdd(DateInterval.Day, data.NumDiasTolerancia, CDate(data.Movimiento("FechaValor"))), FilterType.DateTime))
            f.Add("ImpApunteA", FilterOperator.Equal, dblImporteConciliarA)
            ' Buscamos si ya existe el apunte contable.
            dtDiario = DiarioContable.Filter(f)
            If dtDiario.Rows.Count = 1 Then
                dtDiario.Rows(0)("ConciliacionAutomatica") = True
                data.Movimiento("IDApunte") = dtDiario.Rows(0)("IDApunte")
                If dtDiario.Rows(0)("IDTipoApunte") = enumDiarioTipoApunte.Cobro Then
                    data.Movimiento("IDCobro") = dtDiario.Rows(0)("IDDocumento")
                ElseIf dtDiario.Rows(0)("IDTipoApunte") = enumDiarioTipoApunte.Pago Then
                    data.Movimiento("IDPago") = dtDiario.Rows(0)("IDDocumento")
                ElseIf dtDiario.Rows(0)("IDTipoApunte") = enumDiarioTipoApunte.CobroRemesaBanco _
                    OrElse dtDiario.Rows(0)("IDTipoApunte") = enumDiarioTipoApunte.CobroRemesaBancoR Then
                    data.Movimiento("IDRemesa") = dtDiario.Rows(0)("NDocumento")
                ElseIf dtDiario.Rows(0)("IDTipoApunte") = enumDiarioTipoApunte.DevolucionRemesaCliente Then
                    ' El apunte de cobro seleccionado en realidad es un impago por lo tanto hay que
                    ' buscar el apunte de la remesa de cobro y hay que buscar el apunte de cobro.
                    data.Movimiento("IDCobro") = dtDiario.Rows(0)("IDDocumento")
                    fRemesa = New Filter
                    fRemesa.Add(New NumberFilterItem("IDDocumento", data.Movimiento("IDCobro")))
                    dtRemesas = AdminData.GetData("vCSB43CobrosDevolucionesRemesas", fRemesa, "TOP 1 *")
                    If dtRemesas.Rows.Count > 0 Then
                        data.Movimiento("IDRemesa") = dtRemesas.Rows(0)("NRemesa")
                    End If
                End If
                data.Movimiento("IDApuntesDudosos") = DBNull.Value
                data.Movimiento("Procesado") = True

                data.Apuntes.ImportRow(dtDiario.Rows(0))
                bConciliado = True
            ElseIf dtDiario.Rows.Count > 1 Then
                ' ReDim to -1 makes an empty array; each ReDim Preserve then adds one slot. For
                ' example, IDs 12 and 40 give "12,40".
                ReDim strArray(-1)
                For Each oVto In dtDiario.Rows
                    ReDim Preserve strArray(strArray.Length)
                    strArray(strArray.Length - 1) = oVto("IDApunte")
                Next
                data.Movimiento("IDApuntesDudosos") = Join(strArray, ",")
                data.Movimiento("Procesado") = True
            End If
        ElseIf dtDiario.Rows.Count > 1 Then
            ReDim strArray(-1)
            For Each oVto In dtDiario.Rows
                ReDim Preserve strArray(strArray.Length)
                strArray(strArray.Length - 1) = oVto("IDApunte")
            Next
            data.Movimiento("IDApuntesDudosos") = Join(strArray, ",")
            data.Movimiento("Procesado") = True
        End If

        Return bConciliado
    End Function

    ''' <summary>
    ''' Handles credits only: looks for one pending, unposted receipt outside any remittance, on the
    ''' same own bank, for exactly the movement amount and due within the tolerance window. When one
    ''' is found, it runs a posting simulation with PrcContabilizacionCobro, writes the resulting
    ''' entries with PrcAddApuntesCobro, and returns True only if the new Cobro-type journal line
    ''' can be found afterwards.
    ''' </summary>
    <Task()> Public Shared Function ConciliarCobro(ByVal data As DataConciliarMovimiento, ByVal services As ServiceProvider) As Boolean
        Dim bConciliado As Boolean
        Dim f As Filter
        Dim fWhere As Filter
        Dim dtCobros As DataTable
        Dim oDataCobrosSimulacion As DataSimulacionContableInfoCobro
        Dim oDataEngine As DataEngine
        Dim oDataPrcContabilizacionCobro As DataPrcContabilizacionCobro
        Dim oResultContabilizacion As ResultContabilizacion
        Dim oDataPrcAddApuntes As DataPrcAddApuntesSituacionConBanco
        Dim oResultadoAddApuntes As DataResultadoAddApuntes
        Dim dtApuntes As DataTable
        Dim fApunte As Filter
        Dim strArray() As String
        Dim drVto As DataRow

        If data.Movimiento("CodigoSaldo") = enumCodigoSaldo.DiarioCobroAbono Then
            ' Nos filtramos por los cobros pendientes, no contabilizados.
            fWhere = New Filter
            ' Receipts already posted or already in a remittance are excluded; remittance credits
            ' are handled later by IdentificarRemesasMovimientos.
            fWhere.Add(New NumberFilterItem("Contabilizado", enumCobroContabilizado.No))
            f = New Filter
            fWhere.Add(New StringFilterItem("IDBancoPropio", data.Movimiento("IDBancoPropio")))

            fWhere.Add(New NumberFilterItem("ImpVencimientoA", data.Movimiento("Importe")))
            fWhere.Add(New IsNullFilterItem("IDRemesa", True))
            ' Teniendo los datos del movimiento, buscamos si ya se ha contabilizado
            fWhere.Add(New BetweenFilterItem("FechaVencimiento", DateAdd(DateInterval.Day, -data.NumDiasTolerancia, CDate(data.Movimiento("FechaValor"))), DateAdd(DateInterval.Day, data.NumDiasTolerancia, CDate(data.Movimiento("FechaValor"))), FilterType.DateTime))

            oDataEngine = New DataEngine()
            dtCobros = oDataEngine.Filter("vNegConciliacionCobro", fWhere)

            ' Exactly one candidate is required; several are listed as doubtful below, and none
            ' leaves the row untouched.
            If dtCobros.Rows.Count = 1 Then

                oDataCobrosSimulacion = New DataSimulacionContableInfoCobro(enumTipoContabilizacion.Simulacion)
                oDataCobrosSimulacion.ConciliacionAutomatica = True
                ' IDCobros grows by one slot, and the receipt ID goes into that last slot.
                ReDim Preserve oDataCobrosSimulacion.IDCobros(oDataCobrosSimulacion.IDCobros.Length)
                oDataCobrosSimulacion.IDCobros(oDataCobrosSimulacion.IDCobros.Length - 1) = dtCobros.Rows(0).Item("IDCobro")
                oDataCobrosSimulacion.ConciliacionAutomatica = True
                ' The posting is dated on the operation date, in the operation-date fiscal year,
                ' with the movement's value date, and moves the receipt to Cobrado.
                oDataCobrosSimulacion.FechaApunte = data.Movimiento("FechaOperacion")
                oDataCobrosSimulacion.IDEjercicio = data.Movimiento("IDEjercicioOperacion")
                oDataCobrosSimulacion.NuevaSituacionCobro = enumCobroSituacion.Cobrado
                oDataCobrosSimulacion.IDBancoPropio = data.Movimiento("IDBancoPropio")
                oDataCobrosSimulacion.Caption = "Simulación Contable - COBROS -"
                oDataCobrosSimulacion.FechaValor = data.Movimiento("FechaValor")

                ' SIMULAMOS CONTABILIDAD
                oDataEngine = New DataEngine
                oDataPrcContabilizacionCobro = New DataPrcContabilizacionCobro(oDataCobrosSimulacion)
                oResultContabilizacion = oDataEngine.RunProcess(GetType(PrcContabilizacionCobro), oDataPrcContabilizacionCobro)

                ' Apuntes are written only when the simulation returns both Asientos and
                ' Analitica; otherwise the movement is not changed and the function returns False.
                If Not oResultContabilizacion Is Nothing _
                   AndAlso Not oResultContabilizacion.Asientos Is Nothing _
                   AndAlso Not oResultContabilizacion.Analitica Is Nothing Then
                    ' REGISTRAR APUNTES SI NO SON COBROS DESDE LA INTERFACE U OTROS

                    oDataPrcAddApuntes = New DataPrcAddApuntesSituacionConBanco(oResultContabilizacion.Asientos, _
                                                                                     oResultContabilizacion.Analitica, _
                                                                                     oDataCobrosSimulacion.IDBancoPropio, _
                                                                                     oDataCobrosSimulacion.NuevaSituacionCobro)
                    oResultadoAddApuntes = oDataEngine.RunProcess(GetType(PrcAddApuntesCobro), oDataPrcAddApuntes)
                    ' A posting counts only if at least one journal line was generated; the
                    ' receipt is then linked and Procesado is set.
                    If Not oResultadoAddApuntes Is Nothing AndAlso oResultadoAddApuntes.NumApuntesGenerados > 0 Then

                        data.Movimiento("IDCobro") = dtCobros.Rows(0).Item("IDCobro")
                        data.Movimiento("IDCobrosDudosos") = DBNull.Value
                        data.Movimiento("Procesado") = True

                        ' Buscamos el apunte existente del cobro.
                        ' Buscamos si ya existe el apunte contable.
                        fApunte = New Filter
                        fApunte.Add(New StringFilterItem("IDCContable", data.Movimiento("CContable")))
                        fApunte.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.Cobro))
                        fApunte.Add(New NumberFilterItem("IDDocumento", dtCobros.Rows(0)("IDCobro")))
                        dtApuntes = oDataEngine.Filter("tbDiarioContable", fApunte)
                        If dtApuntes.Rows.Count > 0 Then
                            data.Movimiento("IDApunte") = dtApuntes.Rows(0)("IDApunte")

                            bConciliado = True
                        Else

                        End If
                        ' Si se marca como dudoso se informa de los Cobros que estarían dudosos.
                    Else
                        ' No journal lines were generated, so the single candidate receipt is
                        ' recorded as doubtful instead of linked.
                        data.Movimiento("IDCobro") = DBNull.Value
                        data.Movimiento("IDCobrosDudosos") = dtCobros.Rows(0)("IDCobro")
                        data.Movimiento("Procesado") = True
                    End If
                Else
                    ' No se ha generado Contabilidad.
                End If
            ElseIf dtCobros.Rows.Count > 1 Then
                ' Several receipts match; they are listed as a comma-separated string and no
                ' posting is attempted.
                ReDim strArray(-1)
                For Each drVto In dtCobros.Rows
                    ReDim Preserve strArray(strArray.Length)
                    strArray(strArray.Length - 1) = drVto("IDCobro")
                Next
                data.Movimiento("IDCobro") = DBNull.Value
                data.Movimiento("IDCobrosDudosos") = Join(strArray, ",")
                data.Movimiento("Procesado") = True
            End If
        Else

        End If
        Return bConciliado
    End Function

    ''' <summary>
    ''' Mirror of ConciliarCobro for charges: matches one pending, unposted payment (Pago) on the
    ''' same own bank for exactly the unsigned movement amount within the date window, posts it
    ''' through PrcContabilizacionPago and PrcAddApuntesPago, and links the resulting Pago-type
    ''' journal line. Unlike receipts, payments are not filtered on IDRemesa.
    ''' </summary>
    <Task()> Public Shared Function ConciliarPago(ByVal data As DataConciliarMovimiento, ByVal services As ServiceProvider) As Boolean
        Dim bConciliado As Boolean
        Dim f As Filter
        Dim fWhere As Filter
        Dim dtPagos As DataTable
        Dim oDataPagosSimulacion As DataSimulacionContableInfoPago
        Dim oDataEngine As DataEngine
        Dim oDataPrcContabilizacionPago As DataPrcContabilizacionPago
        Dim oResultContabilizacion As ResultContabilizacion
        Dim oDataPrcAddApuntes As DataPrcAddApuntesSituacionConBanco
        Dim oResultadoAddApuntes As DataResultadoAddApuntes
        Dim dtApuntes As DataTable
        Dim fApunte As Filter
        Dim strArray() As String
        Dim drVto As DataRow

        If data.Movimiento("CodigoSaldo") = enumCodigoSaldo.DiarioPagoCargo Then
            ' Nos filtramos por los pagos pendientes, no contabilizados.
            fWhere = New Filter
            fWhere.Add(New NumberFilterItem("Contabilizado", enumPagoContabilizado.No))

            f = New Filter
            fWhere.Add(New StringFilterItem("IDBancoPropio", data.Movimiento("IDBancoPropio")))

            ' The amount is compared unsigned, so a charge of 75.00 matches a payment of 75.00.
            fWhere.Add(New NumberFilterItem("ImpVencimientoA", data.Movimiento("Importe")))
            ' Teniendo los datos del movimiento, buscamos si ya se ha contabilizado
            fWhere.Add(New BetweenFilterItem("FechaVencimiento", DateAdd(DateInterval.Day, -data.NumDiasTolerancia, CDate(data.Movimiento("FechaValor"))), DateAdd(DateInterval.Day, data.NumDiasTolerancia, CDate(data.Movimiento("FechaValor"))), FilterType.DateTime))
            oDataEngine = New DataEngine()

            dtPagos = oDataEngine.Filter("vNegConciliacionPago", fWhere)
            If dtPagos.Rows.Count = 1 Then

                oDataPagosSimulacion = New DataSimulacionContableInfoPago()
                oDataPagosSimulacion.ConciliacionAutomatica = True
                ' IDPagos grows by one slot, and the payment ID goes into that last slot.
                ReDim Preserve oDataPagosSimulacion.IDPagos(oDataPagosSimulacion.IDPagos.Length)
                oDataPagosSimulacion.IDPagos(oDataPagosSimulacion.IDPagos.Length - 1) = dtPagos.Rows(0).Item("IDPago")
                oDataPagosSimulacion.ConciliacionAutomatica = True
                oDataPagosSimulacion.FechaApunte = data.Movimiento("FechaOperacion")
                oDataPagosSimulacion.IDEjercicio = data.Movimiento("IDEjercicioOperacion")
                ' The payment moves to Pagado, posted on the operation date in the operation-date
                ' fiscal year.
                oDataPagosSimulacion.NuevaSituacionPago = enumPagoSituacion.Pagado
                oDataPagosSimulacion.IDBancoPropio = data.Movimiento("IDBancoPropio")
                oDataPagosSimulacion.Caption = "Simulación Contable - PagoS -"

                oDataPagosSimulacion.FechaValor = data.Movimiento("FechaValor")


                ' SIMULAMOS CONTABILIDAD
                oDataEngine = New DataEngine
                oDataPrcContabilizacionPago = New DataPrcContabilizacionPago(oDataPagosSimulacion)
                oResultContabilizacion = oDataEngine.RunProcess(GetType(PrcContabilizacionPago), oDataPrcContabilizacionPago)

                If Not oResultContabilizacion Is Nothing _
                   AndAlso Not oResultContabilizacion.Asientos Is Nothing _
                   AndAlso Not oResultContabilizacion.Analitica Is Nothing Then
                    ' REGISTRAR APUNTES SI NO SON PAGOS DESDE LA INTERFACE U OTROS

                    oDataPrcAddApuntes = New DataPrcAddApuntesSituacionConBanco(oResultContabilizacion.Asientos, _
                                                                                     oResultContabilizacion.Analitica, _
                                                                                     oDataPagosSimulacion.IDBancoPropio, _
                                                                                     oDataPagosSimulacion.NuevaSituacionPago)
                    oResultadoAddApuntes = oDataEngine.RunProcess(GetType(PrcAddApuntesPago), oDataPrcAddApuntes)
                    ' At least one generated journal line is required before the payment is
                    ' linked; otherwise the payment is recorded as doubtful.
                    If Not oResultadoAddApuntes Is Nothing AndAlso oResultadoAddApuntes.NumApuntesGenerados > 0 Then
                        data.Movimiento("IDPago") = dtPagos.Rows(0).Item("IDPago")
                        data.Movimiento("IDPagosDudosos") = DBNull.Value
                        data.Movimiento("Procesado") = True

                        ' Buscamos el apunte existente del pago.
                        ' Buscamos si ya existe el apunte contable.
                        fApunte = New Filter
                        fApunte.Add(New StringFilterItem("IDCContable", data.Movimiento("CContable")))
                        fApunte.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.Pago))
                        fApunte.Add(New NumberFilterItem("IDDocumento", dtPagos.Rows(0)("IDPago")))
                        dtApuntes = oDataEngine.Filter("tbDiarioContable", fApunte)
                        If dtApuntes.Rows.Count > 0 Then
                            data.Movimiento("IDApunte") = dtApuntes.Rows(0)("IDApunte")

                            bConciliado = True
                        Else

                        End If
                    Else
                        data.Movimiento("IDPago") = DBNull.Value
                        data.Movimiento("IDPagosDudosos") = dtPagos.Rows(0)("IDPago")
                        data.Movimiento("Procesado") = True
                    End If

                Else
                    ' No se ha generado Contabilidad.
                End If
            ElseIf dtPagos.Rows.Count > 1 Then
                ' Several payments match; they are listed as doubtful and none is posted.
                ReDim strArray(-1)
                For Each drVto In dtPagos.Rows
                    ReDim Preserve strArray(strArray.Length)
                    strArray(strArray.Length - 1) = drVto("IDPago")
                Next
                data.Movimiento("IDPago") = DBNull.Value
                data.Movimiento("IDPagosDudosos") = Join(strArray, ",")
                data.Movimiento("Procesado") = True
            End If
        Else

        End If
        Return bConciliado
    End Function

    ''' <summary>
    ''' Handles credits that mirror a payment: the same payment search and posting as ConciliarPago,
    ''' but with the movement amount negated, for cases where the bank credits money against a
    ''' payment entered with a negative amount.
    ''' </summary>
    <Task()> Public Shared Function ConciliarPagoNegativo(ByVal data As DataConciliarMovimiento, ByVal services As ServiceProvider) As Boolean
        Dim bConciliado As Boolean
        Dim f As Filter
        Dim fWhere As Filter
        Dim dtPagos As DataTable
        Dim oDataPagosSimulacion As DataSimulacionContableInfoPago
        Dim oDataEngine As DataEngine
        Dim oDataPrcContabilizacionPago As DataPrcContabilizacionPago
        Dim oResultContabilizacion As ResultContabilizacion
        Dim oDataPrcAddApuntes As DataPrcAddApuntesSituacionConBanco
        Dim oResultadoAddApuntes As DataResultadoAddApuntes
        Dim dtApuntes As DataTable
        Dim fApunte As Filter
        Dim strArray() As String
        Dim drVto As DataRow

        If data.Movimiento("CodigoSaldo") = enumCodigoSaldo.DiarioCobroAbono Then
            ' Nos filtramos por los pagos pendientes, no contabilizados.
            fWhere = New Filter
            fWhere.Add(New NumberFilterItem("Contabilizado", enumPagoContabilizado.No))

            f = New Filter
            fWhere.Add(New StringFilterItem("IDBancoPropio", data.Movimiento("IDBancoPropio")))

            ' A credit of 80.00 searches payments with ImpVencimientoA = -80.00.
            fWhere.Add(New NumberFilterItem("ImpVencimientoA", -1 * data.Movimiento("Importe")))
            ' Teniendo los datos del movimiento, buscamos si ya se ha contabilizado
            fWhere.Add(New BetweenFilterItem("FechaVencimiento", DateAdd(DateInterval.Day, -data.NumDiasTolerancia, CDate(data.Movimiento("FechaValor"))), DateAdd(DateInterval.Day, data.NumDiasTolerancia, CDate(data.Movimiento("FechaValor"))), FilterType.DateTime))
            oDataEngine = New DataEngine()

            dtPagos = oDataEngine.Filter("vNegConciliacionPago", fWhere)
            If dtPagos.Rows.Count = 1 Then

                oDataPagosSimulacion = New DataSimulacionContableInfoPago
                oDataPagosSimulacion.ConciliacionAutomatica = True
                ' IDPagos grows by one slot, and the payment ID goes into that last slot.
                ReDim Preserve oDataPagosSimulacion.IDPagos(oDataPagosSimulacion.IDPagos.Length)
                oDataPagosSimulacion.IDPagos(oDataPagosSimulacion.IDPagos.Length - 1) = dtPagos.Rows(0).Item("IDPago")
                oDataPagosSimulacion.ConciliacionAutomatica = True
                oDataPagosSimulacion.FechaApunte = data.Movimiento("FechaOperacion")
                oDataPagosSimulacion.IDEjercicio = data.Movimiento("IDEjercicioOperacion")
                oDataPagosSimulacion.NuevaSituacionPago = enumPagoSituacion.Pagado
                oDataPagosSimulacion.IDBancoPropio = data.Movimiento("IDBancoPropio")
                oDataPagosSimulacion.Caption = "Simulación Contable - PagoS -"

                oDataPagosSimulacion.FechaValor = data.Movimiento("FechaValor")


                ' SIMULAMOS CONTABILIDAD
                oDataEngine = New DataEngine
                oDataPrcContabilizacionPago = New DataPrcContabilizacionPago(oDataPagosSimulacion)
                oResultContabilizacion = oDataEngine.RunProcess(GetType(PrcContabilizacionPago), oDataPrcContabilizacionPago)

                If Not oResultContabilizacion Is Nothing _
                   AndAlso Not oResultContabilizacion.Asientos Is Nothing _
                   AndAlso Not oResultContabilizacion.Analitica Is Nothing Then
                    ' REGISTRAR APUNTES SI NO SON PAGOS DESDE LA INTERFACE U OTROS

                    oDataPrcAddApuntes = New DataPrcAddApuntesSituacionConBanco(oResultContabilizacion.Asientos, _
                                                                                     oResultContabilizacion.Analitica, _
                                                                                     oDataPagosSimulacion.IDBancoPropio, _
                                                                                     oDataPagosSimulacion.NuevaSituacionPago)
                    oResultadoAddApuntes = oDataEngine.RunProcess(GetType(PrcAddApuntesPago), oDataPrcAddApuntes)
                    ' The link is made only when lines were generated; otherwise the payment is
                    ' recorded as doubtful.
                    If Not oResultadoAddApuntes Is Nothing AndAlso oResultadoAddApuntes.NumApuntesGenerados > 0 Then
                        data.Movimiento("IDPago") = dtPagos.Rows(0).Item("IDPago")
                        data.Movimiento("IDPagosDudosos") = DBNull.Value
                        data.Movimiento("Procesado") = True

                        ' Buscamos el apunte existente del pago.
                        ' Buscamos si ya existe el apunte contable.
                        fApunte = New Filter
                        fApunte.Add(New StringFilterItem("IDCContable", data.Movimiento("CContable")))
                        fApunte.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.Pago))
                        fApunte.Add(New NumberFilterItem("IDDocumento", dtPagos.Rows(0)("IDPago")))
                        dtApuntes = oDataEngine.Filter("tbDiarioContable", fApunte)
                        ' The Pago-type journal line must exist for the function to return True.
                        If dtApuntes.Rows.Count > 0 Then
                            data.Movimiento("IDApunte") = dtApuntes.Rows(0)("IDApunte")

                            bConciliado = True
                        Else

                        End If
                    Else
                        data.Movimiento("IDPago") = DBNull.Value
                        data.Movimiento("IDPagosDudosos") = dtPagos.Rows(0)("IDPago")
                        data.Movimiento("Procesado") = True
                    End If

                Else
                    ' No se ha generado Contabilidad.
                End If
            ElseIf dtPagos.Rows.Count > 1 Then
                ' Several negative payments match; they are listed as doubtful.
                ReDim strArray(-1)
                For Each drVto In dtPagos.Rows
                    ReDim Preserve strArray(strArray.Length)
                    strArray(strArray.Length - 1) = drVto("IDPago")
                Next
                data.Movimiento("IDPago") = DBNull.Value
                data.Movimiento("IDPagosDudosos") = Join(strArray, ",")
                data.Movimiento("Procesado") = True
            End If
        Else

        End If
        Return bConciliado
    End Function

    ''' <summary>
    ''' Handles charges that mirror a receipt: the same receipt search and posting as
    ''' ConciliarCobro, but with the movement amount negated and still excluding receipts that
    ''' belong to a remittance.
    ''' </summary>
    <Task()> Public Shared Function ConciliarCobroNegativo(ByVal data As DataConciliarMovimiento, ByVal services As ServiceProvider) As Boolean
        Dim bConciliado As Boolean
        Dim f As Filter
        Dim fWhere As Filter
        Dim dtCobros As DataTable
        Dim oDataCobrosSimulacion As DataSimulacionContableInfoCobro
        Dim oDataEngine As DataEngine
        Dim oDataPrcContabilizacionCobro As DataPrcContabilizacionCobro
        Dim oResultContabilizacion As ResultContabilizacion
        Dim oDataPrcAddApuntes As DataPrcAddApuntesSituacionConBanco
        Dim oResultadoAddApuntes As DataResultadoAddApuntes
        Dim dtApuntes As DataTable
        Dim fApunte As Filter
        Dim strArray() As String
        Dim drVto As DataRow

        If data.Movimiento("CodigoSaldo") = enumCodigoSaldo.DiarioPagoCargo Then
            ' Nos filtramos por los cobros pendientes, no contabilizados.
            fWhere = New Filter
            fWhere.Add(New NumberFilterItem("Contabilizado", enumCobroContabilizado.No))

            f = New Filter
            fWhere.Add(New StringFilterItem("IDBancoPropio", data.Movimiento("IDBancoPropio")))


            ' A charge of 60.00 searches receipts with ImpVencimientoA = -60.00.
            fWhere.Add(New NumberFilterItem("ImpVencimientoA", -1 * data.Movimiento("Importe")))
            fWhere.Add(New IsNullFilterItem("IDRemesa", True))
            ' Teniendo los datos del movimiento, buscamos si ya se ha contabilizado
            fWhere.Add(New BetweenFilterItem("FechaVencimiento", DateAdd(DateInterval.Day, -data.NumDiasTolerancia, CDate(data.Movimiento("FechaValor"))), DateAdd(DateInterval.Day, data.NumDiasTolerancia, CDate(data.Movimiento("FechaValor"))), FilterType.DateTime))
            oDataEngine = New DataEngine()

            dtCobros = oDataEngine.Filter("vNegConciliacionCobro", fWhere)
            If dtCobros.Rows.Count = 1 Then

                oDataCobrosSimulacion = New DataSimulacionContableInfoCobro(enumTipoContabilizacion.Simulacion)
                oDataCobrosSimulacion.ConciliacionAutomatica = True
                ' IDCobros grows by one slot, and the receipt ID goes into that last slot.
                ReDim Preserve oDataCobrosSimulacion.IDCobros(oDataCobrosSimulacion.IDCobros.Length)
                oDataCobrosSimulacion.IDCobros(oDataCobrosSimulacion.IDCobros.Length - 1) = dtCobros.Rows(0).Item("IDCobro")
                oDataCobrosSimulacion.ConciliacionAutomatica = True
                oDataCobrosSimulacion.FechaApunte = data.Movimiento("FechaOperacion")
                oDataCobrosSimulacion.IDEjercicio = data.Movimiento("IDEjercicioOperacion")
                oDataCobrosSimulacion.NuevaSituacionCobro = enumCobroSituacion.Cobrado
                oDataCobrosSimulacion.IDBancoPropio = data.Movimiento("IDBancoPropio")
                oDataCobrosSimulacion.Caption = "Simulación Contable - COBROS -"
                oDataCobrosSimulacion.FechaValor = data.Movimiento("FechaValor")

                ' SIMULAMOS CONTABILIDAD
                oDataEngine = New DataEngine
                oDataPrcContabilizacionCobro = New DataPrcContabilizacionCobro(oDataCobrosSimulacion)
                oResultContabilizacion = oDataEngine.RunProcess(GetType(PrcContabilizacionCobro), oDataPrcContabilizacionCobro)

                If Not oResultContabilizacion Is Nothing _
                   AndAlso Not oResultContabilizacion.Asientos Is Nothing _
                   AndAlso Not oResultContabilizacion.Analitica Is Nothing Then
                    ' REGISTRAR APUNTES SI NO SON COBROS DESDE LA INTERFACE U OTROS

                    oDataPrcAddApuntes = New DataPrcAddApuntesSituacionConBanco(oResultContabilizacion.Asientos, _
                                                                                     oResultContabilizacion.Analitica, _
                                                                                     oDataCobrosSimulacion.IDBancoPropio, _
                                                                                     oDataCobrosSimulacion.NuevaSituacionCobro)
                    oResultadoAddApuntes = oDataEngine.RunProcess(GetType(PrcAddApuntesCobro), oDataPrcAddApuntes)
                    ' The link is made only when journal lines were generated; otherwise the
                    ' receipt is recorded as doubtful.
                    If Not oResultadoAddApuntes Is Nothing AndAlso oResultadoAddApuntes.NumApuntesGenerados > 0 Then

                        data.Movimiento("IDCobro") = dtCobros.Rows(0).Item("IDCobro")
                        data.Movimiento("IDCobrosDudosos") = DBNull.Value
                        data.Movimiento("Procesado") = True

                        ' Buscamos el apunte existente del cobro.
                        ' Buscamos si ya existe el apunte contable.
                        fApunte = New Filter
                        fApunte.Add(New StringFilterItem("IDCContable", data.Movimiento("CContable")))
                        fApunte.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.Cobro))
                        fApunte.Add(New NumberFilterItem("IDDocumento", dtCobros.Rows(0)("IDCobro")))
                        dtApuntes = oDataEngine.Filter("tbDiarioContable", fApunte)
                        ' The Cobro-type journal line must exist for the function to return True.
                        If dtApuntes.Rows.Count > 0 Then
                            data.Movimiento("IDApunte") = dtApuntes.Rows(0)("IDApunte")

                            bConciliado = True
                        Else

                        End If
                        ' Si se marca como dudoso se informa de los Cobros que estarían dudosos.
                    Else
                        data.Movimiento("IDCobro") = DBNull.Value
                        data.Movimiento("IDCobrosDudosos") = dtCobros.Rows(0)("IDCobro")
                        data.Movimiento("Procesado") = True
                    End If
                Else
                    ' No se ha generado Contabilidad.
                End If
            ElseIf dtCobros.Rows.Count > 1 Then
                ' Several negative receipts match; they are listed as doubtful.
                ReDim strArray(-1)
                For Each drVto In dtCobros.Rows
                    ReDim Preserve strArray(strArray.Length)
                    strArray(strArray.Length - 1) = drVto("IDCobro")
                Next
                data.Movimiento("IDCobro") = DBNull.Value
                data.Movimiento("IDCobrosDudosos") = Join(strArray, ",")
                data.Movimiento("Procesado") = True
            End If
        Else

        End If
        Return bConciliado
    End Function

    ''' <summary>
    ''' This function yields True only when a credit links exactly one remittance or a charge
    ''' links exactly one returned receipt, which ends the chain in TratarMovimientos. Otherwise
    ''' it yields False, and TratarMovimientos still runs ConciliarPagoNegativo and
    ''' ConciliarCobroNegativo on the same movement.
    ''' </summary>
    <Task()> Public Shared Function IdentificarRemesasMovimientos(ByVal data As DataConciliarMovimiento, ByVal services As ServiceProvider) As Boolean
        ' One engine instance serves the view queries of both branches.
        Dim oDataEngine As New DataEngine
        Dim fParametros As ParametroTesoreria

        ' Credit branch: finds remittances whose unsettled, remitted receipts on this own bank,
        ' due within the window, add up exactly to the movement amount.
        If data.Movimiento("CodigoSaldo") = enumCodigoSaldo.DiarioCobroAbono Then
            ' Abonos pertenecientes a remesas

            Dim dtRemesas As DataTable
            Dim arrRemesas() As String = {}
            Dim dblImporteTotalRemesa As Double
            Dim fFiltro As Filter

            ' The treasury settings come from the service provider; only TipoAsientoRemesa is
            ' read, to narrow the search for negotiation-type remittances.
            fParametros = services.GetService(Of ParametroTesoreria)()

            fFiltro = New Filter
            fFiltro.Add(New BooleanFilterItem("Liquidado", False))
            ' The False argument selects receipts whose IDRemesa is not null, the opposite of the
            ' True used in ConciliarCobro.
            fFiltro.Add(New IsNullFilterItem("IDRemesa", False))
            fFiltro.Add(New StringFilterItem("IDBancoPropio", data.Movimiento("IDBancoPropio")))
            ' Teniendo los datos del movimiento, buscamos si ya se ha contabilizado
            fFiltro.Add(New BetweenFilterItem("FechaVencimiento", DateAdd(DateInterval.Day, -data.NumDiasTolerancia, CDate(data.Movimiento("FechaValor"))), DateAdd(DateInterval.Day, data.NumDiasTolerancia, CDate(data.Movimiento("FechaValor"))), FilterType.DateTime))
            If fParametros.TipoAsientoRemesa = enumTipoAsientoRemesa.Negociacion Then
                ' When remittances are booked as negotiation, only rows with IDTipoNegociacion 0
                ' are considered.
                fFiltro.Add(New NumberFilterItem("IDTipoNegociacion", 0))
            End If

            Dim bUnicoAyto As Boolean = False
            dtRemesas = oDataEngine.Filter("vCSB43CobrosRemesas", fFiltro)

            If dtRemesas.Rows.Count > 0 Then
                ' Rows are sorted by IDRemesa so all rows of a remittance are next to each other,
                ' and the check against IdRemesaAnt handles each remittance once; IdRemesaAnt
                ' starts at 0, so the first row always counts as new unless its IDRemesa is 0.
                Dim drRemesas() As DataRow = dtRemesas.Select(Nothing, "IDRemesa")
                Dim IdRemesaAnt As Integer
                Dim drRemesa As DataRow

                For Each drRemesa In drRemesas
                    If IdRemesaAnt <> drRemesa("IDRemesa") Then
                        IdRemesaAnt = drRemesa("IDRemesa")
                        ' The sum covers only the rows of that remittance that passed the filter.
                        ' For example, receipts of 100.00 and 250.50 in remittance 7 give 350.50,
                        ' which matches a credit of 350.50.
                        dblImporteTotalRemesa = dtRemesas.Compute("SUM(ImpVencimientoA)", "IDRemesa=" & IdRemesaAnt)

                        If dblImporteTotalRemesa = data.Movimiento("Importe") Then
                            ' Only the first sorted row of the remittance is checked for
                            ' Contabilizado = No before the remittance is taken as a candidate.
                            If drRemesa("Contabilizado") = enumCobroContabilizado.No Then
                                ReDim Preserve arrRemesas(arrRemesas.Length)
                                arrRemesas(arrRemesas.Length - 1) = IdRemesaAnt
                            End If
                        End If
                    End If
                Next
            End If
            ' Exactly one candidate remittance links the movement to it and clears the receipt
            ' fields.
            If arrRemesas.Length = 1 Then
                data.Movimiento("IDCobro") = DBNull.Value
                data.Movimiento("IDCobrosDudosos") = DBNull.Value
                data.Movimiento("IDRemesa") = arrRemesas(0)
                data.Movimiento("IDRemesasDudosas") = DBNull.Value
                data.Movimiento("Procesado") = True
                Return True
            ElseIf arrRemesas.Length > 1 Then
                data.Movimiento("IDCobro") = DBNull.Value
                data.Movimiento("IDCobrosDudosos") = DBNull.Value
                data.Movimiento("IDRemesa") = DBNull.Value
                data.Movimiento("IDRemesasDudosas") = Join(arrRemesas, ",")
                data.Movimiento("Procesado") = True
            End If
        ElseIf data.Movimiento("CodigoSaldo") = enumCodigoSaldo.DiarioPagoCargo Then
            Dim fCobros As Filter
            Dim dtDevoluciones As DataTable
            Dim dtCobros As DataTable
            Dim fRemesas As Filter
            Dim arrCobros() As Object = {}

            ' Obtenemos el IdCobro y el dato de la remesa solo si estuviera en una remesa con sus correspondientes
            ' importes de gasto de impago en el caso de una desconciliación.
            fCobros = New Filter
            fCobros.Add(New NumberFilterItem("Contabilizado", enumCobroContabilizado.No))
            fCobros.Add(New NumberFilterItem("Situacion", enumCobroSituacion.Devuelto))
            fCobros.Add(New StringFilterItem("IDBancoPropio", data.Movimiento("IDBancoPropio")))


            fCobros.Add(New NumberFilterItem("ImpVencimientoA", data.Movimiento("Importe")))
            ' Teniendo los datos del movimiento, buscamos si ya se ha contabilizado
            fCobros.Add(New BetweenFilterItem("FechaVencimiento", DateAdd(DateInterval.Day, -data.NumDiasTolerancia, CDate(data.Movimiento("FechaValor"))), DateAdd(DateInterval.Day, data.NumDiasTolerancia, CDate(data.Movimiento("FechaValor"))), FilterType.DateTime))

            dtCobros = New Negocio.Cobro().Filter(fCobros)

            If dtCobros.Rows.Count > 0 Then
                ' The receipt IDs are collected as Objects so they can feed InListFilterItem.
                For Each dr As DataRow In dtCobros.Rows
                    ReDim Preserve arrCobros(arrCobros.Length)
                    arrCobros(arrCobros.Length - 1) = dr("IDCobro")
                Next
                fRemesas = New Filter
                fRemesas.Add(New InListFilterItem("IDDocumento", arrCobros))
                dtDevoluciones = oDataEngine.Filter("vCSB43CobrosDevolucionesRemesas", fRemesas)
                ' Only a single row in the returns view links the movement, to both the receipt
                ' and its remittance; zero rows or several leave the movement unchanged here.
                If dtDevoluciones.Rows.Count = 1 Then
                    data.Movimiento("IDCobro") = dtDevoluciones.Rows(0)("IDDocumento")
                    data.Movimiento("IDCobrosDudosos") = DBNull.Value
                    data.Movimiento("IDRemesa") = dtDevoluciones.Rows(0)("NRemesa")
                    data.Movimiento("IDRemesasDudosas") = DBNull.Value
                    data.Movimiento("Procesado") = True
                    Return True
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' Manual pairing of a movement with a journal line chosen by the user. Every line of the entry
    ''' given by data.IDEjercicio and data.NAsiento gets ConciliacionAutomatica = True. The movement
    ''' is then linked to data.IDApunte, and the same type rules as in
    ''' ConciliarMovimientoContabilizado fill IDCobro, IDPago or IDRemesa.
    ''' </summary>
    <Task()> Public Shared Sub ConciliarApunteExtractoManualmente(ByVal data As DataConciliarApunte, ByVal services As ServiceProvider)
        Dim fDiario As New Filter
        fDiario.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
        fDiario.Add(New NumberFilterItem("NAsiento", data.NAsiento))
        Dim dtDiarioContable As DataTable = New DiarioContable().Filter(fDiario)
        ' If the entry has no lines, nothing is changed or saved.
        If dtDiarioContable.Rows.Count > 0 Then
            Dim dr As DataRow
            For Each dr In dtDiarioContable.Rows
                dr("ConciliacionAutomatica") = True
            Next
            Dim oCSB43Movimientos As New CSB43Movimientos()
            Dim dt As DataTable = oCSB43Movimientos.SelOnPrimaryKey(data.IDMovimiento)
            ' If the movement is not found, the flags set above stay in memory only and nothing is
            ' saved.
            If dt.Rows.Count > 0 Then
                dt.Rows(0)("IDApunte") = data.IDApunte
                dt.Rows(0)("IDApuntesDudosos") = DBNull.Value
                ' The row filter narrows the entry to the chosen line, so DefaultView(0) is the
                ' line whose IDTipoApunte decides which link is filled.
                dtDiarioContable.DefaultView.RowFilter = "IDApunte=" & data.IDApunte
                If dtDiarioContable.DefaultView(0).Row("IDTipoApunte") = enumDiarioTipoApunte.Cobro Then
                    dt.Rows(0)("IDCobro") = dtDiarioContable.DefaultView(0).Row("IDDocumento")
                ElseIf dtDiarioContable.DefaultView(0).Row("IDTipoApunte") = enumDiarioTipoApunte.Pago Then
                    dt.Rows(0)("IDPago") = dtDiarioContable.DefaultView(0).Row("IDDocumento")
                ElseIf dtDiarioContable.DefaultView(0).Row("IDTipoApunte") = enumDiarioTipoApunte.CobroRemesaBanco _
                    OrElse dtDiarioContable.DefaultView(0).Row("IDTipoApunte") = enumDiarioTipoApunte.CobroRemesaBancoR Then
                    dt.Rows(0)("IDRemesa") = dtDiarioContable.DefaultView(0).Row("NDocumento")
                ElseIf dtDiarioContable.DefaultView(0).Row("IDTipoApunte") = enumDiarioTipoApunte.DevolucionRemesaCliente Then
                    ' El apunte de cobro seleccionado en realidad es un impago por lo tanto hay que
                    ' buscar el apunte de la remesa de cobro y hay que buscar el apunte de cobro.
                    dt.Rows(0)("IDCobro") = dtDiarioContable.DefaultView(0).Row("IDDocumento")
                    Dim fRemesa As New Filter
                    fRemesa.Add(New NumberFilterItem("IDDocumento", dt.Rows(0)("IDCobro")))
                    Dim dtRemesas As DataTable = AdminData.GetData("vCSB43CobrosDevolucionesRemesas", fRemesa, "TOP 1 *")
                    If dtRemesas.Rows.Count > 0 Then
                        dt.Rows(0)("IDRemesa") = dtRemesas.Rows(0)("NRemesa")
                    End If
                End If
                ' The movement and every line of the entry are written in one transaction.
                AdminData.BeginTx()
                BusinessHelper.UpdateTable(dt)
                BusinessHelper.UpdateTable(dtDiarioContable)
                AdminData.CommitTx(True)
            End If
            ' The row filter is cleared again, so the table's default view shows every row once
            ' more.
            dtDiarioContable.DefaultView.RowFilter = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Undoes a link starting from a single journal line: it finds that line's entry (IDEjercicio,
    ''' NAsiento), clears ConciliacionAutomatica on every line of the entry, and clears every link
    ''' and doubtful list on the movement.
    ''' </summary>
    <Task()> Public Shared Sub DeshacerConciliacionManualmente(ByVal data As DataConciliarApunte, ByVal services As ServiceProvider)
        Dim DiarioContable As New DiarioContable
        Dim dtAux As DataTable = DiarioContable.SelOnPrimaryKey(data.IDApunte)

        If dtAux.Rows.Count > 0 Then
            ' The caller's DataConciliarApunte is overwritten with the year and entry number of
            ' the line, since the caller only needs to supply IDApunte and IDMovimiento.
            data.IDEjercicio = dtAux.Rows(0)("IDEjercicio")
            data.NAsiento = dtAux.Rows(0)("NAsiento")

            Dim fDiario As New Filter
            fDiario.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
            fDiario.Add(New NumberFilterItem("NAsiento", data.NAsiento))
            Dim dtDiarioContable As DataTable = New DiarioContable().Filter(fDiario)
            If dtDiarioContable.Rows.Count > 0 Then
                Dim dr As DataRow
                For Each dr In dtDiarioContable.Rows
                    dr("ConciliacionAutomatica") = False
                Next
                Dim oCSB43Movimientos As New CSB43Movimientos()
                Dim dt As DataTable = oCSB43Movimientos.SelOnPrimaryKey(data.IDMovimiento)

                ' Procesado is left as it is; only the link and doubtful columns are cleared.
                If dt.Rows.Count > 0 Then
                    dt.Rows(0)("IDApunte") = DBNull.Value
                    dt.Rows(0)("IDApuntesDudosos") = DBNull.Value
                    dt.Rows(0)("IDCobro") = DBNull.Value
                    dt.Rows(0)("IDCobrosDudosos") = DBNull.Value
                    dt.Rows(0)("IDPago") = DBNull.Value
                    dt.Rows(0)("IDPagosDudosos") = DBNull.Value
                    dt.Rows(0)("IDRemesa") = DBNull.Value
                    dt.Rows(0)("IDRemesasDudosas") = DBNull.Value
                End If
                ' The journal flags are saved even when the movement is not found, because dt is
                ' then empty and only dtDiarioContable has changes.
                AdminData.BeginTx()
                BusinessHelper.UpdateTable(dt)
                BusinessHelper.UpdateTable(dtDiarioContable)
                AdminData.CommitTx(True)
            End If
        End If
    End Sub

#End Region

End Class
