' Builds Word documents (sale contracts and yearly I.R.P.F. certificates) by copying a template
' .doc, opening the copy through late-bound Word automation, and replacing placeholder tokens with
' rows read from database views. It also holds small helpers that open related forms by ID. Each
' batch function takes a DataTable of selected rows and calls its per-row overload, collecting the
' returned file paths. The per-row overloads run ValidarPathDocumentoDestino, then
' CopiarDocumentoWord, then the SustituirCampos overloads and table helpers on the open document,
' and finally save and quit Word. A ByRef cancel flag carries user cancellation or failure back so
' the batch loop stops. Option Compare Text makes every string comparison here case-insensitive,
' including column-name cases and table titles.
Option Compare Text

Imports System.IO
Imports System.Runtime.InteropServices
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.IO
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Module ObraPromoGeneral

#Region " Variables Globales "

    Public mEjercicioActual As String
    Public mDigitosAuxiliar As Integer

#End Region

#Region " Constantes "

    Public Const cnABRIRFACTURA As String = "Abrir Factura Venta"

#End Region

#Region " Enumeraciones "

    ''' <summary>
    ''' Chooses the placeholder syntax the DataRow overload of SustituirCampos uses for each kind of
    ''' contract data, for example "&lt;cp_...N&gt;" for buyers or "&lt;#...#&gt;" for amounts
    ''' spelled out in words.
    ''' </summary>
    Private Enum ConceptoSustitucion
        Normal
        Comprador
        Importe
        ClaseVencimiento
        ImporteClaseVencimiento
        CuentaBanco
        Empresa
    End Enum

    ''' <summary>
    ''' Chooses how the DataTable overload of SustituirCampos fills the certificate: buyer text from
    ''' the client view, or general fields from the first row of the certificate view.
    ''' </summary>
    Private Enum ConceptoSustitucionIRPF
        IRPFDatosCliente
        IRPFDatosGenerales
    End Enum

    ''' <summary>
    ''' Used only by ValidarPathDocumentoDestino to pick the wording of its default-folder prompt.
    ''' </summary>
    Private Enum TipoDocumento
        Contrato
        IRPF
    End Enum

#End Region


    ''' <summary>
    ''' Each Abrir* helper opens one form, filtered to the single record whose ID is passed in.
    ''' </summary>
    Public Sub AbrirFichaModelo(ByVal IDTipoLocal As Integer)

        ExpertisApp.OpenForm("OBPROFMOD", New NumberFilterItem("IDTipoLocal", IDTipoLocal))

    End Sub

    Public Sub AbrirFichaVenta(ByVal IDLocal As Integer)

        ExpertisApp.OpenForm("OBPROFICHA", New NumberFilterItem("IDLocal", IDLocal))

    End Sub

    Public Sub AbrirObraPromo(ByVal IDObra As Integer)

        ExpertisApp.OpenForm("MOBPROMO", New NumberFilterItem("IDObra", IDObra))

    End Sub
    Public Sub AbrirFacturasVta(ByVal IDFactura As Integer)

        ExpertisApp.OpenForm("MFACTV", New NumberFilterItem("IDFactura", IDFactura))

    End Sub

    Public Sub AbrirObra(ByVal IDObra As Integer)

        ExpertisApp.OpenForm("MGEO", New NumberFilterItem("IDObra", IDObra))

    End Sub

    ''' <summary>
    ''' Batch entry for certificates. It calls the per-row overload for each row, keeps each
    ''' non-empty path, and returns Nothing when none was produced or when the table is Nothing or
    ''' empty.
    ''' </summary>
    Public Function GenerarDocumentoIRPF(ByVal dt As DataTable, ByVal Año As Integer, ByVal Firma As String) As String()

        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then

            Dim strDoc() As String = {}
            Dim drDatos As DataRow
            Dim strRet As String
            Dim booCancel As Boolean
            Dim booException As Boolean

            ' The same booCancel variable is passed ByRef to every call. Once any row sets it, the
            ' loop stops and the paths gathered so far are still returned.
            For Each drDatos In dt.Select()

                ' Nz maps a null IDLocal to 0, and appending String.Empty turns a DBNull text
                ' column into "".
                strRet = GenerarDocumentoIRPF(drDatos("IDCliente") & String.Empty, Firma, Año, Nz(drDatos("IDLocal"), 0), drDatos("UrlIRPFTipo") & String.Empty, drDatos("PathIRPF") & String.Empty, booCancel)

                If booCancel Then Exit For

                ' An empty result means no document came out for this row. The per-row call
                ' returns "" when the certificate view has no rows, and Nothing when it exits
                ' early, for example when Word cannot be created. Either case raises the single
                ' warning after the loop.
                If Len(strRet) > 0 Then
                    ' strDoc starts as an empty array with UBound -1, so the first ReDim creates
                    ' index 0 and each later one grows the array by one slot.
                    ReDim Preserve strDoc(0 To UBound(strDoc) + 1)
                    strDoc(UBound(strDoc)) = strRet
                Else
                    booException = True
                End If
            Next

            If UBound(strDoc) = -1 Then strDoc = Nothing

            If booException Then
                ExpertisApp.GenerateMessage("Compruebe que existen vencimientos facturados en el año |.", MessageBoxButtons.OK, MessageBoxIcon.Warning, Año)
            End If

            Return strDoc

        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Produces one certificate. It copies the template to
    ''' PathIRPF\CertificadoIRPF_Cliente_&lt;IDCliente&gt;_Local_&lt;IDLocal&gt;.doc (for example
    ''' client C1 and local 5 give ...Cliente_C1_Local_5.doc) and fills it. It returns that path, or
    ''' "" if there is no certificate data for the year. It returns Nothing when the client is
    ''' empty, when validation or copying cancels, or when Word is not available.
    ''' </summary>
    Public Function GenerarDocumentoIRPF(ByVal IDCliente As String, ByVal Firma As String, ByVal Año As Integer, ByVal IDLocal As Integer, ByVal DocumentoOrigen As String, ByVal PathIRPF As String, ByRef Cancel As Boolean) As String

        Const cnI As String = "\CertificadoIRPF_Cliente_"
        Const cnF As String = ".doc"

        Dim objWrd As Object
        Dim objDoc As Object
        Dim DocumentoDestino As String


        ' Len of an empty IDCliente is 0, which converts to False, so no work is done and Cancel
        ' stays as it was.
        If Len(IDCliente) Then

            ' This may replace an empty PathIRPF with a default folder, because the path is passed
            ' ByRef, and it may set Cancel. Both are read right after.
            ValidarPathDocumentoDestino(TipoDocumento.IRPF, DocumentoOrigen, PathIRPF, Cancel)

            If Len(DocumentoOrigen) AndAlso Not Cancel Then

                DocumentoDestino = PathIRPF & cnI & IDCliente & "_Local_" & IDLocal & cnF

                ' CopiarDocumentoWord returns True on failure, so its result doubles as the cancel
                ' flag that the batch caller checks.
                Cancel = CopiarDocumentoWord(DocumentoOrigen, DocumentoDestino)

                If Not Cancel Then

                    objWrd = CreateObject("Word.Application")

                    If Not objWrd Is Nothing Then

                        Try
                        objDoc = objWrd.Documents.Open(DocumentoDestino)

                        Dim dt1 As DataTable
                        Dim dt2 As DataTable

                        Dim f As New Filter
                        f.Add(New StringFilterItem("IDCliente", IDCliente))

                        Dim eng As New BE.DataEngine

                        dt1 = eng.Filter("vObraPromoClienteComprador", f)

                        ' If the client has no buyer record yet, one is created through the
                        ' business task and the view is read again, so the buyer text can still be
                        ' filled.
                        If dt1 Is Nothing OrElse dt1.Rows.Count = 0 Then

                            CrearClienteContratante(IDCliente)

                            dt1 = eng.Filter("vObraPromoClienteComprador", f)
                        End If

                        ' The filter is extended only after the buyer query has run, so dt1 is
                        ' filtered by client alone while dt2 is narrowed to the year and the local
                        ' as well.
                        f.Add(New NumberFilterItem("Año", Año))
                        f.Add(New NumberFilterItem("IDLocal", IDLocal))

                        dt2 = eng.Filter("vRptObraPromoIRPF", f)

                        If Not dt2 Is Nothing AndAlso dt2.Rows.Count > 0 Then

                            ' Client placeholders are filled first, then the general ones. Each
                            ' replace-all consumes its token, so a token already filled is not
                            ' overwritten by a later pass.
                            SustituirCampos(dt1, objWrd, ConceptoSustitucionIRPF.IRPFDatosCliente)
                            SustituirCampos(dt2, objWrd, ConceptoSustitucionIRPF.IRPFDatosGenerales, Año, Firma)

                            objDoc.Save()

                        Else
                            DocumentoDestino = String.Empty
                        End If

                        Catch
                            ' Quit(0) closes Word without saving (wdDoNotSaveChanges), so a failed
                            ' fill does not keep a half-done document open before the exception is
                            ' rethrown.
                            objWrd.Quit(0)
                            Throw
                        End Try

                        objWrd.Quit()

                        Return DocumentoDestino

                    End If

                End If

            End If

        End If

    End Function

    ''' <summary>
    ''' Runs the business task that creates the client's buyer record. Nothing is done when
    ''' IDCliente is empty.
    ''' </summary>
    Private Sub CrearClienteContratante(ByVal IDCliente As String)

        If Len(IDCliente) > 0 Then

            ExpertisApp.ExecuteTask(Of String)(AddressOf ObraPromoClienteComprador.NewClienteComprador, IDCliente)

        End If

    End Sub

    ''' <summary>
    ''' Batch entry for contracts. After a single Yes/No confirmation it calls the per-row overload
    ''' with VerMesgConfirmacion False, so no per-row prompt appears. Empty results are skipped
    ''' without a warning, and Nothing is returned when no path was collected.
    ''' </summary>
    Public Function GenerarContratos(ByVal dt As DataTable) As String()

        Dim strDoc(-1) As String

        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then

            Dim strRet As String
            Dim drDatos As DataRow
            Dim blnCancel As Boolean

            If ExpertisApp.GenerateMessage("Se generarán los contratos de las líneas seleccionadas. ¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then

                For Each drDatos In dt.Select()

                    strRet = GenerarContratos(CType(drDatos("IDObra"), Integer), CType(drDatos("IDClaseLocal") & String.Empty, String), _
                               CType(Nz(drDatos("IDLocal"), 0), Integer), _
                               CType(drDatos("IDCliente") & String.Empty, String), _
                               CType(drDatos("URLContratoTipo") & String.Empty, String), _
                               CType(drDatos("Piso") & String.Empty, String), CType(drDatos("Letra") & String.Empty, String), _
                               CType(Nz(drDatos("IDClienteBanco"), 0), Integer), CType(drDatos("PathContrato") & String.Empty, String), blnCancel, False)

                    ' The per-row call sets blnCancel on user cancellation, on a missing template
                    ' or folder, on a copy failure, or when the local has no client. Any of these
                    ' ends the whole batch.
                    If blnCancel Then Exit For

                    If Len(strRet) > 0 Then
                        ReDim Preserve strDoc(0 To UBound(strDoc) + 1)
                        strDoc(UBound(strDoc)) = strRet
                    End If

                Next

            End If

        End If

        If UBound(strDoc) = -1 Then strDoc = Nothing

        Return strDoc

    End Function

    ''' <summary>
    ''' Produces one sale contract. It copies the template to PathContrato\&lt;translated "Contrato
    ''' de Venta Obra"&gt; IDObra IDClaseLocal Piso Letra.doc, overwriting any existing file, and
    ''' fills company, buyer, sale, payment, bill and bank placeholders. It then stores the path on
    ''' the local through UpdateLocal and returns it. When it returns early or cancels, the result
    ''' is Nothing.
    ''' </summary>
    Public Function GenerarContratos(ByVal IDObra As Integer, ByVal IDClaseLocal As String, ByVal IDLocal As Integer, ByVal IDCliente As String, _
                                     ByVal DocumentoOrigen As String, ByVal Piso As String, ByVal Letra As String, ByVal IDClienteBanco As Integer, _
                                     ByVal PathContrato As String, ByRef blnCancel As Boolean, Optional ByVal VerMesgConfirmacion As Boolean = True) As String

        Dim objWrd As Object
        Dim objDoc As Object
        Dim DocumentoDestino As String

        Dim drDatos As DataRow
        Dim intInicioNombreTabla As Integer

        Dim dtLocalVenta As DataTable
        Dim dtLocalComprador As DataTable
        Dim dtLocalAval As DataTable
        Dim dtLocalVto As DataTable
        Dim hBnd As DataTable
        Dim dt As DataTable
        Dim dt1 As DataTable
        Dim dt2 As DataTable

        Dim strClaseVencimiento As String
        Dim intFilaTablaGarantias As Integer = 2

        Dim dvHandle As DataView
        Dim dvHandle1 As DataView

        Dim blnMesg As Boolean
        Dim intFila As Integer
        Dim intIndice As Integer

        Dim blnFilePathExists As Boolean
        Dim intLocal As Integer


        ' An empty IDCliente is taken to mean the local has no buyer, which produces the "Local
        ' esté vendido" warning in the final Else.
        If Len(IDCliente) Then

            ValidarPathDocumentoDestino(TipoDocumento.Contrato, DocumentoOrigen, PathContrato, blnCancel)

            If Len(DocumentoOrigen) AndAlso Not blnCancel Then


                DocumentoDestino = PathContrato & "\" & ExpertisApp.Traslate("Contrato de Venta Obra") & " " & IDObra & " " & IDClaseLocal & " " & Piso & " " & Letra & ".doc"

                ' After this block VerMesgConfirmacion no longer means "ask". It means "proceed":
                ' it is True unless the user answered No. A batch call passes False, blnMesg stays
                ' False, and so generation proceeds.
                If VerMesgConfirmacion Then
                    If ExpertisApp.GenerateMessage("Se va a proceder a la generación del Contrato de Venta del Cliente | de la Obra |. ¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Information, IDCliente, IDObra) = DialogResult.No Then

                        blnMesg = True

                    End If
                End If

                If blnMesg Then
                    VerMesgConfirmacion = False
                Else
                    VerMesgConfirmacion = True
                End If

                If VerMesgConfirmacion Then

                    Dim oBusiness As New ObraPromoLocal
                    Dim oBusiness2 As New ObraPromoLocalVencimiento
                    Dim oBusiness3 As New ObraPromoClienteComprador

                    Dim eng As New BE.DataEngine
                    Dim eng2 As New BE.DataEngine

                    blnCancel = CopiarDocumentoWord(DocumentoOrigen, DocumentoDestino)

                    If Not blnCancel Then

                        objWrd = CreateObject("Word.Application")

                        If Not objWrd Is Nothing Then

                            Try
                            objDoc = objWrd.Documents.Open(DocumentoDestino)

                            'Empresa
                            dt2 = eng.Filter("tbDatosEmpresa", "DescEmpresa", "")
                            If Not IsNothing(dt2) AndAlso dt2.Rows.Count > 0 Then
                                ' Only the first company row is used, with column names as
                                ' "<Column>" placeholders.
                                SustituirCampos(dt2.Rows(0), objWrd, ConceptoSustitucion.Empresa)
                            End If

                            'Compradores
                            Dim fil As New Filter
                            fil.Add("IDLocal", FilterOperator.Equal, IDLocal, FilterType.Numeric)
                            ' Only buyers with Marca set are written. Each one fills its own
                            ' numbered placeholders, taken from its OrdenContrato, so several
                            ' buyers share one template.
                            fil.Add("Marca", FilterOperator.Equal, True, FilterType.Boolean)
                            dt = eng2.Filter("vObraPromoMntoFichaVentaContratantes", fil)
                            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                                For Each drDatos In dt.Rows
                                    SustituirCampos(drDatos, objWrd, ConceptoSustitucion.Comprador)
                                Next
                            End If

                            Dim f As New Filter
                            f.Add(New NumberFilterItem("IDLocal", IDLocal))

                            'Cargar Tabla
                            dtLocalVenta = oBusiness.Filter(f, , )
                            If Not IsNothing(dtLocalVenta) AndAlso dtLocalVenta.Rows.Count > 0 Then
                                ' The same sale row is applied twice. The Normal pass fills
                                ' "<Column>" with formatted values, and the Importe pass fills
                                ' "<#Column#>" with amounts spelled out in words.
                                SustituirCampos(dtLocalVenta.Rows(0), objWrd, ConceptoSustitucion.Normal)
                                SustituirCampos(dtLocalVenta.Rows(0), objWrd, ConceptoSustitucion.Importe)
                            End If

                            dt1 = eng.Filter("vObraPromoGeneraContratoImportesVto", f)
                            If Not IsNothing(dt1) AndAlso dt1.Rows.Count > 0 Then

                                strClaseVencimiento = String.Empty

                                ' Handles payment types 1 to 3. For each type, the first matching
                                ' row of the per-bill view and of the totals view fills
                                ' "<vcto_ColumnN>" tokens, where N is the type. A type with no
                                ' rows leaves its tokens untouched.
                                For intFila = 1 To 3
                                    Select Case intFila
                                        Case 1
                                            strClaseVencimiento = "TipoVencimiento=" & 1
                                        Case 2
                                            strClaseVencimiento = "TipoVencimiento=" & 2
                                        Case 3
                                            strClaseVencimiento = "TipoVencimiento=" & 3
                                    End Select
                                    dvHandle = New DataView(dt1, strClaseVencimiento, Nothing, DataViewRowState.CurrentRows)
                                    If dvHandle.Count > 0 Then SustituirCampos(dvHandle.Item(0).Row, objWrd, ConceptoSustitucion.ClaseVencimiento)

                                    ' The totals view is queried with the same filter on each
                                    ' pass, and only the row matching the current TipoVencimiento
                                    ' is used.
                                    dt2 = eng.Filter("vObraPromoGeneraContratoImportesTotalesVto", f)
                                    If Not IsNothing(dt2) AndAlso dt2.Rows.Count > 0 Then
                                        dvHandle1 = New DataView(dt2, strClaseVencimiento, Nothing, DataViewRowState.CurrentRows)
                                        If dvHandle1.Count > 0 Then
                                            ' Because replace-all removes a token once it is
                                            ' filled, a column present in both dt1 and dt2 keeps
                                            ' the dt1 value; this pass only fills tokens still
                                            ' left.
                                            SustituirCampos(dvHandle1.Item(0).Row, objWrd, ConceptoSustitucion.ClaseVencimiento)
                                            SustituirCampos(dvHandle1.Item(0).Row, objWrd, ConceptoSustitucion.ImporteClaseVencimiento)
                                        End If
                                    End If

                                Next

                            End If

                            'Efectos
                            f.Add(New BooleanFilterItem("ImprimirEnContrato", True))
                            dtLocalVto = oBusiness2.Filter(f, "FechaVencimiento")
                            If Not IsNothing(dtLocalVto) AndAlso dtLocalVto.Rows.Count > 0 Then
                                ' The bill table is found by the text "Efectos" in its first cell.
                                ' If no table matches, IndiceTabla returns 0 and the bills are not
                                ' written.
                                intIndice = IndiceTabla("Efectos", objDoc)
                                If intIndice > 0 Then
                                    AñadirFilas(objDoc, dtLocalVto.Rows.Count, intIndice)
                                    RellenarTabla(objDoc, dtLocalVto, intIndice)
                                End If
                            End If

                            'Cuenta Bancaria
                            If IDClienteBanco > 0 Then
                                Dim fil1 As New Filter
                                fil1.Add(New NumberFilterItem("IDClienteBanco", IDClienteBanco))
                                dt = eng.Filter("vObraPromoGeneraContratoCuentaBanco", fil1)
                                If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                                    SustituirCampos(dt.Rows(0), objWrd, ConceptoSustitucion.CuentaBanco)
                                End If
                            End If

                            objDoc.Save()

                            Catch
                                ' Closes Word without saving and rethrows, so the UpdateLocal call
                                ' and the return below run only after a successful save.
                                objWrd.Quit(0)
                                Throw
                            End Try

                            objWrd.Quit()


                            'Actualizar el Path del Contrato
                            UpdateLocal(IDLocal, DocumentoDestino)

                            Return DocumentoDestino

                        End If


                    End If

                Else
                    blnCancel = True
                    ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return Nothing
                End If

            Else

                ' ValidarPathDocumentoDestino already shows its own message when it cancels.
                ' Testing blnCancel here avoids a second warning, so this message appears only
                ' when the template URL is empty.
                If Not blnCancel Then
                    blnCancel = True
                    ExpertisApp.GenerateMessage("Para poder generar el Contrato de Venta es necesario que rellene el URL Contrato Tipo.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If

            End If

        Else

            blnCancel = True
            ExpertisApp.GenerateMessage("Para poder generar el Contrato de Venta es necesario que el Local esté vendido.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If


    End Function

    ''' <summary>
    ''' Returns the 1-based index of the first Word table whose top-left cell text equals
    ''' strNombreTabla, compared case-insensitively under Option Compare Text, or 0 when none
    ''' matches.
    ''' </summary>
    Public Function IndiceTabla(ByVal strNombreTabla As String, ByVal objDoc As Object) As Integer
        Dim intIndice As Integer
        Dim strTable As String
        Dim blnEncontrado As Boolean

        intIndice = 1
        Do While Not blnEncontrado And intIndice <= objDoc.Tables.Count
            strTable = objDoc.Tables.Item(intIndice).Cell(1, 1).Range.Text
            ' A Word cell's Range.Text ends with the two-character end-of-cell mark (Chr(13) &
            ' Chr(7)), which is stripped before comparing.
            strTable = Mid(strTable, 1, Len(strTable) - 2)
            If strTable = strNombreTabla Then blnEncontrado = True
            intIndice = intIndice + 1
        Loop

        If blnEncontrado Then
            ' The index was advanced once more after the match, so 1 is subtracted to point back
            ' at the matching table.
            IndiceTabla = intIndice - 1
        Else
            IndiceTabla = 0
        End If
    End Function
    ''' <summary>
    ''' Finds the highest buyer number used in the template. It searches for "&lt;cp_*N&gt;" with
    ''' Word wildcards from N = intNumero + 1 upward and stops at the first N not found. For
    ''' example, intNumero 1 with tokens for 2 and 3 present returns 3, and with none present it
    ''' returns 1.
    ''' </summary>
    Public Function UltimoComprador(ByVal intNumero As Integer, ByVal objWrd As Object, ByVal objDoc As Object) As Integer
        Dim objWrdConten As Object
        Dim intLen As Integer

        objWrdConten = objDoc.Content
        objDoc.Select()
        objWrd.Selection.Find.ClearFormatting()
        intLen = intNumero + 1
        ' Wrap:=1 (wdFindContinue) lets each search wrap around the whole document, so the order
        ' of the tokens in the text does not matter.
        Do While objWrd.Selection.Find.Execute(FindText:="<cp_*" & intLen & ">", MatchCase:=True, _
                MatchWildcards:=True, Forward:=True, Wrap:=1) = True
            intLen = intLen + 1
        Loop
        UltimoComprador = intLen - 1
    End Function

    ''' <summary>
    ''' Runs the business task that saves the contract path for the given local.
    ''' </summary>
    Private Sub UpdateLocal(ByVal IDLocal As Integer, ByVal Contrato As String)

        Dim p As New ObraPromoLocal.dataUpdateContrato(IDLocal, Contrato)
        ExpertisApp.ExecuteTask(Of ObraPromoLocal.dataUpdateContrato)(AddressOf ObraPromoLocal.UpdateContrato, p)

    End Sub

    ''' <summary>
    ''' Adds intFilas - 1 rows, on the basis that the table already holds one data row below its
    ''' title row. A count of 0 or 1 adds nothing.
    ''' </summary>
    Private Sub AñadirFilas(ByRef objDoc As Object, ByVal intFilas As Integer, ByVal intTabla As Integer)
        Dim intFila As Integer

        For intFila = 1 To intFilas - 1
            objDoc.Tables.Item(intTabla).Rows.Add()
        Next
    End Sub

    ''' <summary>
    ''' Writes one bill per row into table rows 2 to n+1, across five columns: description, due
    ''' date, amount, VAT and total. It then deletes row 1, the "Efectos" title row, so the finished
    ''' table holds only bill rows.
    ''' </summary>
    Private Sub RellenarTabla(ByRef objDoc As Object, ByRef dtDatos As DataTable, ByVal intTabla As Integer)
        Dim intFila As Integer
        Dim intColumna As Integer
        Dim objRang As Object
        Dim intFilas As Integer

        intFilas = dtDatos.Rows.Count
        intFila = 1
        intColumna = 1
        Do While intFila <= intFilas
            Do While intColumna <= 5
                objRang = objDoc.Tables.Item(intTabla).Cell(intFila + 1, intColumna).Range
                Select Case intColumna
                    Case 1
                        ' InsertAfter appends to whatever text the template cell already has. It
                        ' does not replace that text.
                        objRang.InsertAfter(dtDatos.Rows(intFila - 1).Item("DescVencimiento"))
                    Case 2
                        ' An empty due date leaves the cell untouched instead of writing an empty
                        ' value.
                        If Length(dtDatos.Rows(intFila - 1).Item("FechaVencimiento")) > 0 Then
                            objRang.InsertAfter(dtDatos.Rows(intFila - 1).Item("FechaVencimiento"))
                        End If
                    Case 3
                        ' The "#,0.00" format gives group separators and two decimals in the
                        ' current culture, so 1234.5 is written as 1,234.50 under an English
                        ' culture.
                        objRang.InsertAfter(Format(dtDatos.Rows(intFila - 1).Item("ImpVencimientoA"), "#,0.00"))
                    Case 4
                        objRang.InsertAfter(Format(dtDatos.Rows(intFila - 1).Item("ImpIvaA"), "#,0.00"))
                    Case 5
                        objRang.InsertAfter(Format(dtDatos.Rows(intFila - 1).Item("ImpTotalA"), "#,0.00"))
                End Select
                objRang = Nothing
                intColumna = intColumna + 1
            Loop
            intColumna = 1
            intFila = intFila + 1
        Loop
        objDoc.Tables.Item(intTabla).Rows(1).Delete()
    End Sub

    Private Sub ValidarPathDocumentoDestino(ByVal Tipo As TipoDocumento, ByVal DocumentoOrigen As String, ByRef Path As String, ByRef Cancel As Boolean)

        ' Dir returns the file name when the template exists, and "" when it does not; a zero
        ' length means the process is cancelled with a message.
        If Len(Dir(DocumentoOrigen, FileAttribute.Archive)) Then

            If Len(Path) Then
                ' A folder that is given but does not exist cancels the process. An empty folder
                ' falls through to the default below.
                If Length(Dir(Path, FileAttribute.Directory)) = 0 Then
                    Cancel = True
                    ExpertisApp.GenerateMessage("No existe la carpeta - |.", MessageBoxButtons.OK, MessageBoxIcon.Warning, Path)
                End If
            Else

                ' Path is ByRef, so the caller receives the default folder. Four characters, the
                ' length of "/bin", are cut from the application path, so "C:\App\bin" becomes
                ' "C:\App".
                Path = Mid(ExpertisApp.Path, 1, Len(ExpertisApp.Path) - Len("/bin"))

                Dim Mensaje As String = CType(IIf(Tipo = TipoDocumento.Contrato, "Contrato", "Documento I.R.P.F."), String)

                If ExpertisApp.GenerateMessage("No ha indicado una ruta donde generar el |. Se generára en '|'. ¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Information, Mensaje, UCase(Path)) = DialogResult.No Then
                    ' Cancel is only ever set to True here and never reset, so a flag already
                    ' raised by the caller survives the call.
                    Cancel = True
                End If

            End If

        Else
            Cancel = True
            ExpertisApp.GenerateMessage("No existe '|'. Proceso cancelado. ", MessageBoxButtons.OK, MessageBoxIcon.Warning, DocumentoOrigen)
        End If

    End Sub

    ''' <summary>
    ''' Returns True, meaning cancel, when Word cannot be started, and returns False otherwise. Word
    ''' is created and quit immediately only to test that it is available. The existing destination
    ''' is deleted before the copy because File.Copy without overwrite fails on an existing file.
    ''' </summary>
    Private Function CopiarDocumentoWord(ByVal DocumentoOrigen As String, ByVal DocumentoDestino As String) As Boolean

        Dim objWrd As Object = Nothing

        Try
            objWrd = CreateObject("Word.Application")
            objWrd.Quit()
        Catch ex As Exception
            CopiarDocumentoWord = True
            ExpertisApp.GenerateMessage("Necesita Microsoft Word.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

        ' When creation throws, objWrd is still Nothing, so no copy is attempted.
        If Not objWrd Is Nothing Then
            If System.IO.File.Exists(DocumentoDestino) Then System.IO.File.Delete(DocumentoDestino)
            System.IO.File.Copy(DocumentoOrigen, DocumentoDestino)
        End If

    End Function

    ''' <summary>
    ''' Fills the certificate placeholders from a DataTable. Each column is mapped to a
    ''' "&lt;Column&gt;" token and replaced everywhere (Replace:=2 is wdReplaceAll). Ejercicio and
    ''' Firma come from the parameters, while Dia, Mes and Año come from today's date, not from the
    ''' fiscal year.
    ''' </summary>
    Private Sub SustituirCampos(ByVal dtDatos As DataTable, ByRef objWrd As Object, ByVal TipoSustitucion As ConceptoSustitucionIRPF, Optional ByVal Ejercicio As Integer = -1, Optional ByVal Firma As String = "")
        Dim objWrdFind As Object
        Dim intPosTipoCliente As Integer
        Dim dr As DataRow

        objWrdFind = objWrd.Selection.Find

        For Each dc As DataColumn In dtDatos.Columns

            objWrdFind.ClearFormatting()

            Select Case TipoSustitucion

                Case ConceptoSustitucionIRPF.IRPFDatosCliente

                    Select Case dc.ColumnName
                        ' In client mode only the DatosCompradores column gives a value: one text
                        ' built from all buyer rows by GetDatosCompradores.
                        Case "DatosCompradores"
                            objWrdFind.Text = "<" & dc.ColumnName & ">"
                            Dim strDatosCompradores As String = GetDatosCompradores(dtDatos)

                            ' Word rejects replacement text longer than 255 characters, so long
                            ' text is written in 250-character pieces. Each piece except the last
                            ' is followed by a "<*>" marker, which the next iteration searches for
                            ' and replaces.
                            If Length(strDatosCompradores) > 250 Then

                                Dim intCont As Integer
                                Dim intPos As Integer
                                Dim strTexto As String
                                ' Converting to Integer rounds the ratio. For example, 600
                                ' characters give 600/250 = 2.4, which rounds to 2, so three
                                ' pieces start at 1, 251 and 501 and hold 250, 250 and 100
                                ' characters. When a count rounds up, the extra piece is empty and
                                ' simply removes the last marker.
                                Dim intNoLinea As Integer = CType(Length(strDatosCompradores) / 250, Integer)

                                For intCont = 0 To intNoLinea

                                    If intCont > 0 Then
                                        objWrdFind.Text = "<*>"
                                    End If

                                    intPos = CType(IIf(intCont = 0, 1, intCont * 250 + 1), Integer)

                                    strTexto = Mid(strDatosCompradores, intPos, 250)
                                    objWrdFind.Replacement.Text = strTexto & CType(IIf(intCont = intNoLinea, "", "<*>"), String)
                                    objWrdFind.Execute(Replace:=2)
                                Next

                                strDatosCompradores = strTexto
                            End If

                            objWrdFind.Replacement.Text = strDatosCompradores
                    End Select

                Case ConceptoSustitucionIRPF.IRPFDatosGenerales

                    ' General mode reads every value from the first row only; other rows are
                    ' ignored.
                    dr = dtDatos.Rows(0)

                    objWrdFind.Text = "<" & dc.ColumnName & ">"

                    Select Case dc.ColumnName

                        Case "Ejercicio"
                            ' "<Ejercicio>" gets the year passed in, while "<Año>" below gets the
                            ' current calendar year.
                            objWrdFind.Replacement.Text = Ejercicio
                        Case "Dia"
                            objWrdFind.Replacement.Text = Date.Today.Day
                        Case "Mes"
                            objWrdFind.Replacement.Text = NumberToString.MesTexto(Month(Date.Today))
                        Case "Año"
                            objWrdFind.Replacement.Text = Date.Today.Year
                        Case "Firma"
                            objWrdFind.Replacement.Text = Firma


                        Case "Importe"
                            If IsNumeric(dr(dc.ColumnName)) Then
                                ' Two decimals with a forced leading digit (TriState.True), so 0.5
                                ' is written as 0.50. A non-numeric amount leaves the token blank.
                                objWrdFind.Replacement.Text = FormatNumber(dr(dc.ColumnName), 2, , , TriState.True)
                            Else
                                objWrdFind.Replacement.Text = String.Empty
                            End If

                        Case "DatosPiso"
                            objWrdFind.Replacement.Text = GetDatosPiso(dr)

                        Case Else
                            objWrdFind.Replacement.Text = dr(dc.ColumnName) & String.Empty

                    End Select

            End Select

            objWrdFind.Execute(Replace:=2)

        Next

        objWrdFind = Nothing


    End Sub

    ''' <summary>
    ''' Fills contract placeholders from one DataRow. It builds one token per column in the syntax
    ''' chosen by TipoSustitucion and replaces all occurrences. The bank mode instead fills two
    ''' fixed tokens: the account, built as IDBanco-Sucursal-DigitoControl-NCuenta, and the bank
    ''' name.
    ''' </summary>
    Private Sub SustituirCampos(ByVal drDatos As DataRow, ByRef objWrd As Object, ByVal TipoSustitucion As ConceptoSustitucion)
        Dim strCuentaBanco As String
        Dim objWrdFind As Object
        Dim intPosTipoCliente As Integer


        objWrdFind = objWrd.Selection.Find

        If TipoSustitucion = ConceptoSustitucion.CuentaBanco Then

            objWrdFind.Text = "<%NumeroCuentaCliente%>"

            strCuentaBanco = drDatos("IDBanco") & "-" & drDatos("Sucursal") & "-" & drDatos("DigitoControl") & "-" & drDatos("NCuenta")

            objWrdFind.Replacement.Text = strCuentaBanco
            objWrdFind.Execute(Replace:=2)

            objWrdFind.Text = "<%DescBancoCliente%>"
            objWrdFind.Replacement.Text = drDatos("DescBanco") & String.Empty
            objWrdFind.Execute(Replace:=2)

        Else

            For Each dc As DataColumn In drDatos.Table.Columns

                objWrdFind.ClearFormatting()

                Select Case TipoSustitucion
                    Case ConceptoSustitucion.Comprador
                        ' The buyer's OrdenContrato is appended to the column name, so column
                        ' Nombre for buyer 2 becomes "<cp_Nombre2>". This keeps each buyer's
                        ' values in that buyer's own slots.
                        objWrdFind.Text = "<cp_" & dc.ColumnName & drDatos("OrdenContrato") & ">"
                        ' A null marital status or regime gives an empty string. Otherwise the
                        ' stored code is turned into its display text through ValorEnumerado.
                        If (dc.ColumnName = "EstadoCivil" Or dc.ColumnName = "Regimen") AndAlso IsDBNull(drDatos(dc.ColumnName)) Then
                            objWrdFind.Replacement.Text = String.Empty
                        ElseIf dc.ColumnName = "EstadoCivil" Then
                            objWrdFind.Replacement.Text = ValorEnumerado("opccEstadoCivil", drDatos(dc.ColumnName))
                        ElseIf dc.ColumnName = "Regimen" Then
                            objWrdFind.Replacement.Text = ValorEnumerado("opccRegimen", drDatos(dc.ColumnName))
                        Else
                            objWrdFind.Replacement.Text = drDatos(dc.ColumnName) & String.Empty
                        End If
                    Case ConceptoSustitucion.Importe
                        objWrdFind.Text = "<#" & dc.ColumnName & "#>"
                        If IsNumeric(drDatos(dc.ColumnName)) Then
                            ' NumberToString.ImporteTexto turns the amount into words for
                            ' "<#Column#>" tokens. A non-numeric value gives an empty string.
                            objWrdFind.Replacement.Text = NumberToString.ImporteTexto(Nz(drDatos(dc.ColumnName), 0))
                        Else
                            objWrdFind.Replacement.Text = String.Empty
                        End If
                    Case ConceptoSustitucion.ClaseVencimiento
                        objWrdFind.Text = "<vcto_" & dc.ColumnName & drDatos("TipoVencimiento") & ">"
                        ' A first payment date fills two tokens: the two-digit month, so March
                        ' gives "03", and the month name under "<vcto_FechaPrimerPagoTextoN>". The
                        ' first one is replaced here, and the second by the shared Execute at the
                        ' end of the loop.
                        If dc.ColumnName = "FechaPrimerPago" Then
                            If Length(drDatos(dc.ColumnName)) > 0 Then
                                objWrdFind.Replacement.Text = Format(Month(drDatos(dc.ColumnName)), "0#")
                                objWrdFind.Execute(Replace:=2)
                                objWrdFind.Text = "<vcto_" & dc.ColumnName & "Texto" & drDatos("TipoVencimiento") & ">"
                                objWrdFind.Replacement.Text = NumberToString.MesTexto(Month(drDatos(dc.ColumnName)))
                            Else
                                objWrdFind.Replacement.Text = String.Empty
                            End If

                        ElseIf dc.ColumnName = "NumEfectos" Then
                            objWrdFind.Replacement.Text = drDatos(dc.ColumnName) & String.Empty

                        Else
                            If IsNumeric(drDatos(dc.ColumnName)) Then
                                objWrdFind.Replacement.Text = FormatNumber(drDatos(dc.ColumnName), 2, , , TriState.True)
                            Else
                                objWrdFind.Replacement.Text = String.Empty
                            End If
                        End If

                    Case ConceptoSustitucion.ImporteClaseVencimiento
                        objWrdFind.Text = "<#vcto_" & dc.ColumnName & drDatos("TipoVencimiento") & "#>"
                        If IsNumeric(drDatos(dc.ColumnName)) Then
                            objWrdFind.Replacement.Text = NumberToString.ImporteTexto(Nz(drDatos(dc.ColumnName), 0))
                        Else
                            objWrdFind.Replacement.Text = String.Empty
                        End If

                    Case ConceptoSustitucion.Normal
                        objWrdFind.Text = "<" & dc.ColumnName & ">"
                        ' These identifier-like columns are copied as text. Otherwise a numeric
                        ' Piso of 3 would pass IsNumeric and be written as "3.00".
                        If dc.ColumnName = "Edificio" Or dc.ColumnName = "Piso" Or dc.ColumnName = "Letra" Or _
                           dc.ColumnName = "NumeroTrastero" Or dc.ColumnName = "NumeroTrasteroCubierta" Or _
                           dc.ColumnName = "NumeroGarage" Or dc.ColumnName = "Libro" Or dc.ColumnName = "Folio" Or dc.ColumnName = "Finca" Or _
                           dc.ColumnName = "Inscripcion" Or dc.ColumnName = "IDTipoIva" Or dc.ColumnName = "IDFormaPago" Or dc.ColumnName = "IDClienteBanco" Then
                            objWrdFind.Replacement.Text = drDatos(dc.ColumnName) & String.Empty
                        ElseIf dc.ColumnName = "FechaVenta" Then
                            If Length(drDatos(dc.ColumnName)) > 0 Then
                                ' A sale date is written in the long date format of the current
                                ' culture. An empty date gives an empty string.
                                objWrdFind.Replacement.Text = FormatDateTime(drDatos(dc.ColumnName), DateFormat.LongDate)
                            Else
                                objWrdFind.Replacement.Text = String.Empty
                            End If
                        ElseIf IsNumeric(drDatos(dc.ColumnName)) Then
                            objWrdFind.Replacement.Text = FormatNumber(drDatos(dc.ColumnName), 2, , , TriState.True)
                        Else
                            ' Long free text is split into 250-character pieces with "<*>"
                            ' markers, in the same way as the certificate buyer text, to stay
                            ' under Word's 255-character replacement limit.
                            If Length(drDatos(dc.ColumnName)) > 250 Then

                                Dim intCont As Integer
                                Dim intPos As Integer
                                Dim strTexto As String
                                Dim intNoLinea As Integer = CType(Length(drDatos(dc.ColumnName)) / 250, Integer)

                                strTexto = drDatos(dc.ColumnName)

                                For intCont = 0 To intNoLinea

                                    If intCont > 0 Then
                                        objWrdFind.Text = "<*>"
                                    End If

                                    intPos = CType(IIf(intCont = 0, 1, intCont * 250 + 1), Integer)

                                    strTexto = Mid(drDatos(dc.ColumnName), intPos, 250)
                                    objWrdFind.Replacement.Text = strTexto & CType(IIf(intCont = intNoLinea, "", "<*>"), String)
                                    objWrdFind.Execute(Replace:=2)
                                Next

                                objWrdFind.Replacement.Text = strTexto
                            Else
                                objWrdFind.Replacement.Text = drDatos(dc.ColumnName) & String.Empty
                            End If

                        End If

                    Case ConceptoSustitucion.Empresa
                        objWrdFind.Text = "<" & dc.ColumnName & ">"
                        objWrdFind.Replacement.Text = drDatos(dc.ColumnName) & String.Empty

                End Select

                ' This single replace-all serves every mode, using the Text and Replacement.Text
                ' just set.
                objWrdFind.Execute(Replace:=2)

            Next

        End If

        objWrdFind = Nothing

    End Sub

    ''' <summary>
    ''' Translates a stored enumeration value into its display text. It looks up the EnumData row
    ''' with the given enumeration name and value and returns the first match's Text. An empty
    ''' enumeration name or no match gives "".
    ''' </summary>
    Public Function ValorEnumerado(ByVal strEnum As String, ByVal intValor As String) As String
        Dim drfila() As DataRow
        Dim strValor As String = String.Empty
        Dim flt As Filter

        If Len(strEnum) > 0 Then
            ReDim drfila(-1)

            flt = New Filter
            flt.Add(New StringFilterItem("Name", strEnum))
            flt.Add(New NumberFilterItem("Value", intValor))

            drfila = EnumData.Table.Select(flt.Compose(New AdoFilterComposer))

            If Not IsNothing(drfila) AndAlso drfila.Length > 0 Then
                strValor = drfila(0)("Text") & String.Empty
            End If
        End If

        Return strValor

    End Function

    ''' <summary>
    ''' Builds one sentence listing every buyer row, joined with " y ". Each entry gives the name
    ''' and DNI, the spouse when present, and the address with the province in brackets when
    ''' present. The closing verb is plural ("han satisfecho conjuntamente") when there is more than
    ''' one row or any spouse, and singular ("ha satisfecho") for a single buyer without a spouse.
    ''' </summary>
    Private Function GetDatosCompradores(ByVal dtDatos As DataTable) As String

        Dim strDatosCompradores As String = String.Empty
        Dim dr As DataRow
        Dim compras As Integer
        Dim blnSatisfecho As Boolean

        If dtDatos.Rows.Count > 1 Then blnSatisfecho = True

        For Each dr In dtDatos.Select()

            If Length(strDatosCompradores) > 0 Then strDatosCompradores += " y "

            strDatosCompradores = strDatosCompradores & dr("DescComprador") & String.Empty & " con DNI. nº: " & dr("DniContacto") & String.Empty

            If Length(dr("DescConyuge")) > 0 Then
                blnSatisfecho = True
                strDatosCompradores = strDatosCompradores & " y su cónyuge  " & dr("DescConyuge") & " con DNI. nº: " & dr("DniConyuge") & String.Empty
            End If

            strDatosCompradores = strDatosCompradores & " y domicilio en " & dr("Direccion") & " " & dr("CodPostal") & " " & dr("Poblacion")

            If Length(dr("Provincia")) > 0 Then
                strDatosCompradores = strDatosCompradores & " (" & dr("Provincia") & ")"
            End If

        Next

        strDatosCompradores = strDatosCompradores & " " & IIf(blnSatisfecho, "han satisfecho conjuntamente", "ha satisfecho")

        Return strDatosCompradores

    End Function

    ''' <summary>
    ''' Describes the unit as " piso P, letra L, garaje G sito en la &lt;address&gt; de &lt;town&gt;
    ''' provincia de &lt;province&gt;". Empty floor, letter or garage parts are left out, and a
    ''' Nothing row gives "".
    ''' </summary>
    Private Function GetDatosPiso(ByVal dr As DataRow) As String

        Dim strDatosPiso As String = String.Empty

        If Not dr Is Nothing Then

            If Length(dr("Piso")) > 0 Then strDatosPiso = strDatosPiso & " piso " & dr("Piso")
            If Length(dr("Letra")) > 0 Then strDatosPiso = strDatosPiso & ", letra " & dr("Letra")
            If Length(dr("NumeroGarage")) > 0 Then strDatosPiso = strDatosPiso & ", garaje " & dr("NumeroGarage")

            strDatosPiso = strDatosPiso & " sito en la "
            strDatosPiso = strDatosPiso & dr("DireccionObra") & String.Empty & " de "
            strDatosPiso = strDatosPiso & dr("PoblacionObra") & String.Empty
            strDatosPiso = strDatosPiso & " provincia de " & dr("ProvinciaObra") & String.Empty

        End If

        Return strDatosPiso

    End Function

End Module
