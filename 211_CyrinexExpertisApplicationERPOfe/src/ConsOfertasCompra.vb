' Query screen over purchase offer lines: the user filters the grid through the controls read in
' QueryExecuting, ticks rows, and runs toolbar actions that print, update prices, add suppliers,
' confirm, award, notify non-acceptance, create purchase orders or e-mail those lines. Each
' toolbar action reads Grid.CheckedRecords as a DataTable, and the state-changing ones first
' remove rows whose Estado or flags do not allow the step, then pass the remaining IDs to an
' OfertaLinea method or a process through ExpertisApp. After a successful run they uncheck all
' rows and call Execute, so the grid shows the new state. OfertaLista and OfertasPrecios turn the
' remaining rows into the arrays those calls take. With Option Compare Text, the string
' comparisons made here with = and <> ignore case.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Business.Compra
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.General.Correos
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.FactElecCorreo
Imports System.IO
Public Class ConsOfertasCompra

#Region "Declaraciones"

    ''' <summary>
    ''' One recipient of the grouped e-mail. IDEnvio holds the supplier ID when EsProveedor is True
    ''' and the IDEmpresa value otherwise. IDOferta and DescEnvio come from the first sorted row of
    ''' that recipient, and IDOferta with IDEnvio also forms the PDF file name.
    ''' </summary>
    Private Structure DatosEnvio
        Public IDOferta As String
        Public IDEnvio As String
        Public DescEnvio As String
        Public EMail As String
        Public EsProveedor As Boolean
    End Structure

#End Region

#Region "Inicializaciones"

    ''' <summary>
    ''' Fills the enum lists, registers the toolbar and grid actions, then puts the three tri-state
    ''' filters on their neutral value.
    ''' </summary>
    Private Sub ConsOfertasCompra_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadEnums()
        LoadToolbarActions()
        LoadGridActions()
        LoadInitializeFilter()
    End Sub

    Private Sub LoadEnums()
        ' The three boolean filters share enumBoolean. QueryExecuting turns the si and No values
        ' into a condition and treats any other value, NoIndefinido included, as no condition.
        fwiEstado.DataSource = New EnumData("enumOfertaCabecera")
        FwAdjudicado.DataSource = New EnumData("enumBoolean")
        FwConfirmado.DataSource = New EnumData("enumBoolean")
        FwEnviado.DataSource = New EnumData("enumBoolean")
        ' Gives the grid's Estado column a value list from enumOfertaCabecera so the numeric state
        ' shows by name; Grid_EditingCell keeps that column read-only.
        EnumData.PopulateValueList("enumOfertaCabecera", Grid.Columns("Estado"))
    End Sub

    ''' <summary>
    ''' Each entry binds a caption and icon to a handler in this class. The separators group
    ''' printing, confirm/award, notify/orders, e-mail, and price/supplier maintenance.
    ''' ActualizarPrecios is registered without an icon.
    ''' </summary>
    Private Sub LoadToolbarActions()
        Me.FormActions.Add("Impresión de Oferta Unitaria", AddressOf ImpresionOfertasUnitarias, ExpertisApp.GetIcon("printer.ico", Nothing))
        Me.FormActions.Add("Impresión de Oferta Agrupada", AddressOf ImpresionOfertasAgrupadas, ExpertisApp.GetIcon("printer.ico", Nothing))
        Me.AddSeparator()
        Me.FormActions.Add("Confirmación de Ofertas", AddressOf ConfirmarOfertas, ExpertisApp.GetIcon("check2.ico", Nothing))
        Me.FormActions.Add("Adjudicación de Ofertas", AddressOf AdjudicarOfertas, ExpertisApp.GetIcon("checks.ico", Nothing))
        Me.AddSeparator()
        Me.FormActions.Add("Notificaciones de no-Aceptación de Ofertas", AddressOf NotificarNoAceptacion, ExpertisApp.GetIcon("document.ico", Nothing))
        Me.FormActions.Add("Generación de Pedidos de Compra a Proveedores", AddressOf GenerarPedidosCompra, ExpertisApp.GetIcon("xPedidoCompra.ico", Nothing))
        Me.AddSeparator()
        Me.FormActions.Add("Mandar Oferta por e-Mail", AddressOf EnviarMailOferta, ExpertisApp.GetIcon("mail_forward.ico", Nothing))
        Me.FormActions.Add("Mandar Oferta Agrupada por E-Mail", AddressOf EnviarMailOfertaAgrupada, ExpertisApp.GetIcon("mail_forward.ico", Nothing))
        Me.AddSeparator()
        Me.FormActions.Add("Actualizar Precios", AddressOf Me.ActualizarPrecios)
        Me.FormActions.Add("Añadir Proveedores", AddressOf Me.ADDProveedores, ExpertisApp.GetIcon("user1_add.ico", Nothing))
    End Sub

    ''' <summary>
    ''' Both grid actions work on the current row, not on the checked rows.
    ''' </summary>
    Private Sub LoadGridActions()
        Grid.Actions.Add("Abrir Oferta Compra", AddressOf CargarMantenimientoOfertaCompra, ExpertisApp.GetIcon("form_blue.ico", Nothing))
        Grid.Actions.Add("Abrir Articulo", AddressOf CargarMantenimientoArticulo, ExpertisApp.GetIcon("xArticulos.ico", Nothing))
    End Sub

    ''' <summary>
    ''' NoIndefinido makes QueryExecuting skip the Adjudicado, Confirmado and Enviado conditions.
    ''' FilterCleared calls this again to restore that default.
    ''' </summary>
    Private Sub LoadInitializeFilter()
        FwAdjudicado.Value = enumBoolean.NoIndefinido
        FwConfirmado.Value = enumBoolean.NoIndefinido
        FwEnviado.Value = enumBoolean.NoIndefinido
    End Sub

#End Region

#Region "Acciones de Toolbar"

    Private Sub ImpresionOfertasUnitarias()
        Me.ImpresionOfertas(False)
    End Sub

    Private Sub ImpresionOfertasAgrupadas()
        Me.ImpresionOfertas(True)
    End Sub

    ''' <summary>
    ''' Shared by both print actions; blnAgrupadas only picks the report, OFEPED when False and
    ''' CONOFAGRUP when True. The checked rows go to OfertaLinea.EnviarOfertas before the report
    ''' opens with the same table as its data source.
    ''' </summary>
    Private Sub ImpresionOfertas(ByVal blnAgrupadas As Boolean)
        If Grid.CheckedRecordsCount = 0 Then
            ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            Dim ok As Boolean = True
            Me.Cursor = Cursors.WaitCursor
            Dim dtMarcados As DataTable = Grid.CheckedRecords
            Dim dtvEnviados As New DataView(dtMarcados.Copy)
            ' Any already-sent line among the checked ones raises a yes/no prompt. Example: 4
            ' checked lines with 1 Enviado cause the prompt, and answering No leaves ok False, so
            ' neither EnviarOfertas nor the report runs.
            dtvEnviados.RowFilter = "Enviado=1"
            If dtvEnviados.Count > 0 Then
                Dim iRes As DialogResult = ExpertisApp.GenerateMessage("Va a imprimir ofertas ya enviadas. ¿Desea continuar.?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If iRes = DialogResult.No Then ok = False
            End If
            If ok Then
                ExpertisApp.ExecuteTask(Of DataTable)(AddressOf OfertaLinea.EnviarOfertas, dtMarcados)
                Dim rpt As Report
                If Not blnAgrupadas Then
                    rpt = New Report("OFEPED")
                Else
                    rpt = New Report("CONOFAGRUP")
                End If
                rpt.DataSource = dtMarcados
                ExpertisApp.OpenReport(rpt)
                Me.Cursor = Cursors.Default
                ' Unchecks and re-runs the query so the grid reflects the state after
                ' EnviarOfertas.
                Me.UnCheckAllRecords()
                Me.Execute()
            End If
            ' Reached on both paths, so the wait cursor is also reset when the user declines to
            ' print sent offers.
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Builds the array for OfertaLinea.ActualizarPrecios from the rows whose Precio is not 0, and
    ''' returns Nothing for a null or empty table. Example: three rows with Precio 10, 0 and 5.5
    ''' give two DataOferta items, with the 0 row skipped. If every row has Precio 0, an empty array
    ''' is returned.
    ''' </summary>
    Private Function OfertasPrecios(ByVal dtMarcados As DataTable) As OfertaLinea.DataOferta()
        If Not dtMarcados Is Nothing AndAlso dtMarcados.Rows.Count > 0 Then
            Dim aPrecios() As OfertaLinea.DataOferta = {}, nfP As New Filter, i As Integer
            Dim oferta As OfertaLinea.DataOferta
            Dim rowFacLin As DataRow
            nfP.Add(New NumberFilterItem("Precio", FilterOperator.NotEqual, 0))
            Dim rowsFacLin As DataRow() = dtMarcados.Select(nfP.Compose(New AdoFilterComposer))
            For i = 0 To rowsFacLin.Length - 1
                rowFacLin = rowsFacLin(i)
                oferta = New OfertaLinea.DataOferta
                ' Grows the array by one for each item. The array starts as {}, whose UBound is
                ' -1, so the first pass creates a single slot at index 0.
                ReDim Preserve aPrecios(UBound(aPrecios) + 1)
                oferta.IDLineaOferta = CInt(rowFacLin("IDLineaOferta"))
                oferta.Precio = CDbl(rowFacLin("Precio"))
                aPrecios(UBound(aPrecios)) = oferta
            Next
            Return aPrecios
        End If
    End Function

    ''' <summary>
    ''' Returns IDLineaOferta of every row in table order, for the confirm and award calls. It
    ''' returns Nothing on a null or empty table; both callers only reach it after checking that
    ''' rows remain.
    ''' </summary>
    Private Function OfertaLista(ByVal dtMarcados As DataTable) As Integer()
        If Not dtMarcados Is Nothing AndAlso dtMarcados.Rows.Count > 0 Then
            Dim aOfertas() As Integer = {}
            Dim rowFacLin As DataRow
            For Each rowFacLin In dtMarcados.Rows
                ReDim Preserve aOfertas(UBound(aOfertas) + 1)
                aOfertas(UBound(aOfertas)) = CInt(rowFacLin("IDLineaOferta"))
            Next
            Return aOfertas
        End If
    End Function

    ''' <summary>
    ''' Sends the edited Precio of the checked lines. A row is kept only when Precio has a value and
    ''' the offer state is Abierto or Presentada; other rows are removed from dtMarcados. If any row
    ''' was removed the user may cancel; otherwise an information message is shown. Only kept rows
    ''' with a nonzero Precio reach OfertaLinea.ActualizarPrecios, through OfertasPrecios.
    ''' </summary>
    Private Sub ActualizarPrecios()
        If Grid.CheckedRecordsCount = 0 Then
            ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            Dim dtMarcados As DataTable = Grid.CheckedRecords
            Dim oRow As DataRow, error_filtro As Boolean
            ' Loops over the array that Select returns rather than over Rows itself, so removing
            ' rows inside the loop does not alter the collection being enumerated. For Each over
            ' Rows would fail once a row is removed. The same pattern is used in the other
            ' filtering loops.
            For Each oRow In dtMarcados.Select
                If Length(oRow("Precio")) = 0 OrElse _
                (oRow("Estado") <> enumOfertaCabecera.Abierto And oRow("Estado") <> enumOfertaCabecera.Presentada) Then
                    dtMarcados.Rows.Remove(oRow)
                    error_filtro = True
                End If
            Next

            Dim bCancel As Boolean

            If error_filtro Then
                Dim iRes As DialogResult = ExpertisApp.GenerateMessage("No se actualizarán aquellas Ofertas que estén Adjudicadas o Cerradas o que no tengan valor en 'Actualizar Precio'. ¿Desea continuar.?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If iRes = DialogResult.No Then bCancel = True
            Else
                ExpertisApp.GenerateMessage("Se actualizarán los precios marcados.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            If Not bCancel Then
                ' Reached after either message. When every checked row was filtered out, the
                ' exclamation message below is shown instead of calling the server.
                If Not dtMarcados Is Nothing AndAlso dtMarcados.Rows.Count > 0 Then
                    Me.Cursor = Cursors.WaitCursor
                    Dim oOfertaLinea As New OfertaLinea
                    Dim adoFacLin() As OfertaLinea.DataOferta = OfertasPrecios(dtMarcados)
                    ExpertisApp.ExecuteTask(Of OfertaLinea.DataOferta())(AddressOf OfertaLinea.ActualizarPrecios, adoFacLin)
                    Me.Cursor = Cursors.Default
                    Me.UnCheckAllRecords()
                    Me.Execute()
                Else
                    ExpertisApp.GenerateMessage("No hay líneas que cumplan las condiciones para Confirmar.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds suppliers to the checked offers. Only lines whose offer is Abierto are kept.
    ''' CIProv.AbrirProveedores returns the suppliers the user picked. The call goes ahead only when
    ''' that dialog ends with OK, at least one supplier came back, and the user accepts the
    ''' OK/Cancel prompt.
    ''' </summary>
    Private Sub ADDProveedores()
        If Grid.CheckedRecordsCount = 0 Then
            ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            Me.Cursor = Cursors.WaitCursor
            Dim dtMarcados As DataTable = Grid.CheckedRecords
            Dim oRow As DataRow
            Dim filtro_aplicado As Boolean = False
            For Each oRow In dtMarcados.Select
                If oRow("Estado") <> enumOfertaCabecera.Abierto Then
                    dtMarcados.Rows.Remove(oRow)
                    filtro_aplicado = True
                End If
            Next

            If filtro_aplicado Then
                ExpertisApp.GenerateMessage("Algunas de las ofertas ya están completadas, cerradas o adjudicadas y no se actulizarán.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            If Not IsNothing(dtMarcados) AndAlso dtMarcados.Rows.Count > 0 Then
                Dim ofertascrm As New CIProv
                Dim dtProv As DataTable = ofertascrm.AbrirProveedores()
                If ofertascrm.DialogResult = DialogResult.OK Then
                    If Not dtProv Is Nothing AndAlso dtProv.Rows.Count > 0 Then
                        Dim res As Boolean = ExpertisApp.GenerateMessage("Se van a añadir los proveedores seleccionados a las ofertas.", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK
                        If res Then
                            Dim oferta As New OfertaLinea.DataOfertaProveedor
                            Dim Row, RowP As DataRow
                            ' Rows are sorted by IDOferta and each ID is appended only if
                            ' Array.IndexOf does not find it, so several lines of one offer yield
                            ' a single entry. Example: lines of offers "7", "7" and "9" give
                            ' IDOferta {"7", "9"}.
                            For Each Row In dtMarcados.Select(Nothing, "IDOferta")
                                If Array.IndexOf(oferta.IDOferta, Row("IDOferta")) < 0 Then
                                    ' ReDim takes an upper bound, so passing the old Length grows
                                    ' the array by exactly one slot, which the next line fills.
                                    ReDim Preserve oferta.IDOferta(oferta.IDOferta.Length)
                                    oferta.IDOferta(oferta.IDOferta.Length - 1) = Row("IDOferta")
                                End If
                            Next
                            ' Every supplier row from the dialog is appended without a duplicate
                            ' check. One DataOfertaProveedor carries all the offers and all the
                            ' suppliers in a single ExecuteTask call.
                            For Each RowP In dtProv.Select
                                ReDim Preserve oferta.IDProveedor(oferta.IDProveedor.Length)
                                oferta.IDProveedor(oferta.IDProveedor.Length - 1) = RowP("IDProveedor")
                            Next
                            ExpertisApp.ExecuteTask(Of OfertaLinea.DataOfertaProveedor)(AddressOf OfertaLinea.ADDProveedores, oferta)
                        End If
                    End If
                    ' The requery runs whenever the supplier dialog ended with OK, even when no
                    ' supplier came back or the user cancelled the last prompt.
                    Me.UnCheckAllRecords()
                    Me.Execute()
                End If
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Confirms offer lines. A row is removed when it is not Enviado, is already Confirmado, or its
    ''' offer is Adjudicada or Cerrada. If any row was removed, answering No to the prompt cancels
    ''' the whole action.
    ''' </summary>
    Private Sub ConfirmarOfertas()
        If Grid.CheckedRecordsCount = 0 Then
            ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            Me.Cursor = Cursors.WaitCursor
            Dim dtMarcados As DataTable = Grid.CheckedRecords
            Dim ok As Boolean, error_filtro As Boolean
            For Each oRow As DataRow In dtMarcados.Select
                If Not oRow("Enviado") OrElse oRow("Confirmado") OrElse (oRow("Estado") = enumOfertaCabecera.Adjudicada OrElse oRow("Estado") = enumOfertaCabecera.Cerrada) Then
                    dtMarcados.Rows.Remove(oRow)
                    error_filtro = True
                End If
            Next

            Dim bCancel As Boolean

            If error_filtro Then
                Dim iRes As DialogResult = ExpertisApp.GenerateMessage("Sólo se pueden Confirmar líneas Enviadas o no Confirmadas y cuya Oferta no esté Adjudicada o Cerrada. ¿Desea continuar.?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If iRes = DialogResult.No Then bCancel = True
            End If

            If Not bCancel Then
                If dtMarcados.Rows.Count > 0 Then
                    ' Zero prices are checked on a copy of the table. Here ok means "stop": it
                    ' becomes True only when the user answers No to the zero-price question.
                    ' Example: 5 remaining lines, one with PrecioOfertado 0, and answering No
                    ' confirms none of them.
                    Dim dvPrecioOf0 As New DataView(dtMarcados.Copy)
                    dvPrecioOf0.RowFilter = "PrecioOfertado=0"
                    If dvPrecioOf0.Count > 0 Then
                        Dim resultado As Integer = ExpertisApp.GenerateMessage("Hay líneas cuyo Precio Ofertado tiene valor cero. ¿Es correcto.?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        If resultado = DialogResult.No Then
                            ok = True
                        End If
                    End If
                    ' ok is still False when no line has a zero price or the user accepted the
                    ' zero-price lines.
                    If Not ok Then
                        Dim aOfertas() As Integer = OfertaLista(dtMarcados)
                        ExpertisApp.ExecuteTask(Of Integer())(AddressOf OfertaLinea.ConfirmarOfertas, aOfertas)
                        Me.Cursor = Cursors.Default
                        ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.UnCheckAllRecords()
                        Me.Execute()
                    End If
                Else
                    ExpertisApp.GenerateMessage("No hay líneas que cumplan las condiciones para Confirmar.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Awards offers, allowing only one checked line per offer. fil collects the IDOferta values
    ''' already seen, as a comma-separated string. A repeated offer stops the loop at once.
    ''' </summary>
    Private Sub AdjudicarOfertas()
        If Grid.CheckedRecordsCount = 0 Then
            ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            Me.Cursor = Cursors.WaitCursor
            Dim dtMarcados As DataTable = Grid.CheckedRecords
            Dim bCancel As Boolean, fil As String, error_filtro As Boolean, salir As Boolean
            For Each oRow As DataRow In dtMarcados.Select
                ' Wrapping both sides in commas matches whole IDs only. With fil "5,12", the
                ' string ",5,12," contains ",12," but not ",1,", so offer 1 is not taken for a
                ' repeat. On the first row fil is Nothing and the check runs against ",,". InStr
                ' returns 0 when no match is found.
                If InStr("," & fil & ",", "," & oRow("IDOferta") & ",", CompareMethod.Text) = 0 Then
                    If Len(fil) > 0 Then fil &= ","
                    fil &= oRow("IDOferta")
                    ' The first line of each offer must still be Confirmado, have an IDProveedor,
                    ' and belong to an offer that is not Adjudicada or Cerrada. Otherwise the row
                    ' is removed, but its offer ID stays in fil, so a second line of the same
                    ' offer still triggers the repeat message.
                    If Length(oRow("IDProveedor")) = 0 OrElse Not oRow("Confirmado") OrElse (oRow("Estado") = enumOfertaCabecera.Adjudicada OrElse oRow("Estado") = enumOfertaCabecera.Cerrada) Then
                        dtMarcados.Rows.Remove(oRow)
                        error_filtro = True
                    End If
                Else
                    ' A second checked line of any offer sets bCancel and exits the loop. bCancel
                    ' then holds even if the yes/no prompt below is answered Yes.
                    ExpertisApp.GenerateMessage("Únicamente se puede seleccionar una línea por Oferta.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    bCancel = True
                    salir = True
                End If
                If salir Then Exit For
            Next

            If error_filtro Then
                Dim iRes As DialogResult = ExpertisApp.GenerateMessage("Sólo se pueden Adjudicar líneas Confirmadas, que tengan un Proveedor asignado y cuya Oferta no esté Adjudicada o Cerrada. ¿Desea continuar.?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If iRes = DialogResult.No Then bCancel = True
            End If

            If Not bCancel Then
                If dtMarcados.Rows.Count > 0 Then
                    ' Each remaining row is the single line chosen for its offer.
                    Dim aOfertas() As Integer = OfertaLista(dtMarcados)
                    ExpertisApp.ExecuteTask(Of Integer())(AddressOf OfertaLinea.AdjudicarOfertas, aOfertas)
                    Me.Cursor = Cursors.Default
                    ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.UnCheckAllRecords()
                    Me.Execute()
                Else
                    ExpertisApp.GenerateMessage("No hay líneas que cumplan las condiciones para Adjudicar la Oferta.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Prints the NOACOFE non-acceptance report. Here ok means "stop": it is True when the user
    ''' declines to continue with offers that are neither Adjudicada nor Cerrada, and then nothing
    ''' is printed.
    ''' </summary>
    Private Sub NotificarNoAceptacion()
        If Grid.CheckedRecordsCount = 0 Then
            ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            Me.Cursor = Cursors.WaitCursor
            Dim dtMarcados As DataTable = Grid.CheckedRecords
            Dim ok As Boolean
            Dim dv As New DataView(dtMarcados.Copy)
            ' The enum values are concatenated as numbers, giving a RowFilter of the form
            ' Estado<>a AND Estado<>b. The filter runs on a DataView over a copy of the checked
            ' rows.
            dv.RowFilter = "Estado<>" & enumOfertaCabecera.Adjudicada & " AND Estado<>" & enumOfertaCabecera.Cerrada
            If dv.Count > 0 Then
                Dim iRes As DialogResult = ExpertisApp.GenerateMessage("Ha seleccionado Ofertas que no se encuentran Adjudicadas, ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If iRes = DialogResult.No Then ok = True
            End If

            If Not ok Then
                ' The same view is reused with a new filter. A single checked line with Adjudicado
                ' = 1 blocks the whole print.
                dv.RowFilter = "Adjudicado=1"
                If dv.Count > 0 Then
                    ExpertisApp.GenerateMessage("Ha seleccionado líneas que se encuentran Adjudicadas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    Dim rfOferta As DataRow
                    Dim rpt As Report
                    ' Opens one report per checked row. Each report filters on IDOferta, and also
                    ' on IDProveedor when the row has one, composed into a Crystal record
                    ' selection formula under the report alias. Example: two lines of offer A with
                    ' suppliers P1 and P2 open two reports.
                    For Each rfOferta In dtMarcados.Rows
                        Dim oFilter As New Filter
                        oFilter.Add(New StringFilterItem("IDOferta", rfOferta("IDOferta")))
                        If Length(rfOferta("IDProveedor")) > 0 Then oFilter.Add(New StringFilterItem("IDProveedor", rfOferta("IDProveedor")))
                        rpt = New Report("NOACOFE")
                        rpt.RecordSelectionFormula = oFilter.Compose(New CrystalFilterComposer(rpt.Alias, ReportProviderType.Crystal))
                        ExpertisApp.OpenReport(rpt)
                    Next
                End If
                Me.Cursor = Cursors.Default
            End If
        End If
    End Sub

    ''' <summary>
    ''' Creates purchase orders from the checked lines once the user confirms. Rows are kept only
    ''' when the offer is Adjudicada and FechaEntrega has a value. Each kept row becomes a
    ''' DataOfertaCompra(IDLineaOferta, QCompra). The array runs through
    ''' PrcCrearPedidoCompraOfertaCompra on a DataEngine, and the returned LogProcess goes to
    ''' CommonMembers.TratarLog as Pedido documents.
    ''' </summary>
    Private Sub GenerarPedidosCompra()
        If Grid.CheckedRecordsCount > 0 Then
            Dim dtSeleccion As DataTable = Grid.CheckedRecords
            If Not IsNothing(dtSeleccion) AndAlso dtSeleccion.Rows.Count > 0 Then
                Dim Res As Boolean = ExpertisApp.GenerateMessage("Se generarán los Pedidos de Compra de la líneas seleccionadas. No se tendrán en cuenta las Ofertas que ya hayan generado un pedido previamente, ni aquellas cuyo estado no sea Adjudicada o sin Fecha de Entrega. ¿Desea continuar.?", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes
                If Res Then
                    Me.Cursor = Cursors.WaitCursor
                    For Each Rw As DataRow In dtSeleccion.Select
                        ' Or evaluates both sides, and both only read the row. Example: an
                        ' Adjudicada line with no FechaEntrega is removed.
                        If Rw("Estado") <> enumOfertaCabecera.Adjudicada Or Length(Rw("FechaEntrega")) = 0 Then
                            dtSeleccion.Rows.Remove(Rw)
                        End If
                    Next
                    If Not IsNothing(dtSeleccion) AndAlso dtSeleccion.Rows.Count > 0 Then
                        Dim aOfertas As DataOfertaCompra() = New DataOfertaCompra() {}
                        For Each rw As DataRow In dtSeleccion.Rows
                            Dim Dtoc As New DataOfertaCompra(rw("IDLineaOferta"), rw("QCompra"))
                            ' ReDim to the old Length adds one slot, because the bound given is
                            ' the new upper index.
                            ReDim Preserve aOfertas(aOfertas.Length)
                            aOfertas(aOfertas.Length - 1) = Dtoc
                        Next
                        Dim pARG As New DataPrcCrearPedidoCompraOfertaCompra(aOfertas)
                        Dim oEngine As New BE.DataEngine
                        Dim log As LogProcess = CType(oEngine.RunProcess(GetType(PrcCrearPedidoCompraOfertaCompra), pARG), LogProcess)
                        Me.Cursor = Cursors.Default
                        CommonMembers.TratarLog(log, enumTipoDocumentoCreado.Pedido, True, True, Nothing)
                        Me.UnCheckAllRecords()
                        Me.Execute()
                        Me.Cursor = Cursors.Default
                    Else
                        Me.Cursor = Cursors.Default
                        ExpertisApp.GenerateMessage("No hay líneas para generar procesos.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                Else
                    ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        Else
            ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Delegates sending entirely to OfertaCompraGeneral.EnviarMail with all checked rows, without
    ''' filtering them here. The cursor is set before the check and reset on both paths.
    ''' </summary>
    Private Sub EnviarMailOferta()
        Me.Cursor = Cursors.WaitCursor
        Dim dtMarcados As DataTable = Grid.CheckedRecords
        If IsNothing(dtMarcados) OrElse dtMarcados.Rows.Count = 0 Then
            ExpertisApp.GenerateMessage("Debe seleccionar alguna fila.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            OfertaCompraGeneral.EnviarMail(dtMarcados)
            Grid.UnCheckAllRecords()
            Me.Execute()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sends one e-mail per recipient covering all of its checked lines. Every checked row must
    ''' pass the Email check. Rows are then grouped into DatosEnvio entries, and a PDF of each
    ''' recipient's rows is exported. After the frmSendMail and FrmPassword dialogs are accepted,
    ''' the mails go out, the generated PDFs are deleted, and Enviado is saved through
    ''' OfertaLinea.Update.
    ''' </summary>
    Private Sub EnviarMailOfertaAgrupada()
        Me.Cursor = Cursors.WaitCursor
        Dim dtMarcados As DataTable = Me.Grid.CheckedRecords
        If IsNothing(dtMarcados) OrElse dtMarcados.Rows.Count = 0 Then
            ExpertisApp.GenerateMessage("Debe seleccionar alguna fila.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim res As Boolean = ExpertisApp.GenerateMessage("Se procederá al envío masivo de mails de las líneas seleccionadas y que tengan un correo configurado en su dirección de envío. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes
            If res Then
                Dim dv As New DataView(dtMarcados)
                Dim f As New Filter
                f.Add(New IsNullFilterItem("Email", False))
                dv.RowFilter = f.Compose(New AdoFilterComposer)
                ' dv keeps the rows that pass the Email null-check item. The process continues
                ' only when every checked row passes; otherwise the else branch reports lines
                ' without a mail.
                If dv.Count = dtMarcados.Rows.Count Then
                    ' aDatosEnvio starts with one slot (index 0), which the first row fills.
                    ' iDatosEnvio counts the filled slots and is also the upper bound for the next
                    ' ReDim, so each new recipient adds exactly one slot.
                    Dim aDatosEnvio(0) As DatosEnvio
                    Dim iDatosEnvio As Integer
                    ' Sorting brings all rows of one recipient together, so comparing with the
                    ' last entry alone is enough to decide whether a row starts a new recipient.
                    ' Example: supplier P1 with offers 10 and 11 and supplier P2 with offer 12
                    ' give two entries. P1 keeps the IDOferta of whichever of its rows sorts
                    ' first.
                    For Each Row As DataRow In dtMarcados.Select(Nothing, "IDProveedor ASC, IDEmpresa ASC, AgrupadorOferta ASC")
                        If iDatosEnvio = 0 Then
                            aDatosEnvio(iDatosEnvio).IDOferta = CStr(Row("IDOferta"))
                            aDatosEnvio(iDatosEnvio).IDEnvio = IIf(Length(Row("IDProveedor")) > 0, Row("IDProveedor"), Row("IDEmpresa"))
                            aDatosEnvio(iDatosEnvio).EsProveedor = IIf(Length(Row("IDProveedor")) > 0, True, False)
                            aDatosEnvio(iDatosEnvio).DescEnvio = Row("DescContacto") & String.Empty
                            aDatosEnvio(iDatosEnvio).EMail = Row("EMail") & String.Empty
                            iDatosEnvio = iDatosEnvio + 1
                        Else
                            ' A row with a supplier groups by IDProveedor; a row without one
                            ' groups by IDEmpresa. A row with neither starts no recipient.
                            If Length(Row("IDProveedor")) > 0 Then
                                ' Under Option Compare Text this <> ignores case, so a supplier ID
                                ' that differs from the last entry only in case joins that entry.
                                If aDatosEnvio(aDatosEnvio.Length - 1).IDEnvio <> Row("IDProveedor") Then
                                    ReDim Preserve aDatosEnvio(iDatosEnvio)
                                    aDatosEnvio(aDatosEnvio.Length - 1).IDOferta = CStr(Row("IDOferta"))
                                    aDatosEnvio(aDatosEnvio.Length - 1).IDEnvio = Row("IDProveedor")
                                    aDatosEnvio(aDatosEnvio.Length - 1).DescEnvio = Row("DescContacto") & String.Empty
                                    aDatosEnvio(aDatosEnvio.Length - 1).EMail = Row("EMail") & String.Empty
                                    aDatosEnvio(aDatosEnvio.Length - 1).EsProveedor = True
                                    iDatosEnvio = iDatosEnvio + 1
                                End If
                            ElseIf Length(Row("IDEmpresa")) > 0 Then
                                If aDatosEnvio(aDatosEnvio.Length - 1).IDEnvio <> Row("IDEmpresa") Then
                                    ReDim Preserve aDatosEnvio(iDatosEnvio)
                                    aDatosEnvio(aDatosEnvio.Length - 1).IDOferta = CStr(Row("IDOferta"))
                                    aDatosEnvio(aDatosEnvio.Length - 1).IDEnvio = Row("IDEmpresa")
                                    aDatosEnvio(aDatosEnvio.Length - 1).DescEnvio = Row("DescContacto") & String.Empty
                                    aDatosEnvio(aDatosEnvio.Length - 1).EMail = Row("EMail") & String.Empty
                                    aDatosEnvio(aDatosEnvio.Length - 1).EsProveedor = False
                                    iDatosEnvio = iDatosEnvio + 1
                                End If
                            End If
                        End If
                        ' Marks every checked row as sent, in the local table only. The flag is
                        ' saved by oOfertaLinea.Update further down, which runs only after the
                        ' credentials dialog returns OK.
                        Row("Enviado") = True
                    Next
                    Dim blnAbortar As Boolean = False
                    ' dtInfo has the same columns and no rows. It is filled with one recipient's
                    ' rows and cleared again after that recipient's PDF is produced.
                    Dim dtInfo As DataTable = dtMarcados.Clone
                    Dim oMailOptions As New MailOptionsInfo
                    Dim iMailsInfo As Integer = 0
                    ' iMailsInfo is separate from i because entries with an empty EMail are
                    ' skipped. Example: with three recipients where the second has no address,
                    ' Mails gets two items, at indexes 0 and 1, built from i = 0 and i = 2.
                    For i As Integer = 0 To aDatosEnvio.Length - 1
                        If Length(aDatosEnvio(i).EMail) > 0 Then
                            ' Selects all rows of this recipient by IDProveedor or IDEmpresa, with
                            ' IDEnvio placed between quotes in the filter string. The PDF
                            ' therefore covers every line of that recipient, not only the IDOferta
                            ' in its file name.
                            Dim Rows() As DataRow = dtMarcados.Select(IIf(aDatosEnvio(i).EsProveedor, "IDProveedor = '", "IDEmpresa = '") & aDatosEnvio(i).IDEnvio & "'")
                            For Each Row As DataRow In Rows
                                dtInfo.Rows.Add(Row.ItemArray)
                            Next
                            ReDim Preserve oMailOptions.Mails(iMailsInfo)
                            ' A PDF left from an earlier run under the same name is deleted first.
                            ' DiskFileName is given without an extension, while the deleted and
                            ' attached paths add ".pdf".
                            If File.Exists(ExpertisApp.Path & "\RptOferta-" & aDatosEnvio(i).IDOferta & "-" & aDatosEnvio(i).IDEnvio & ".pdf") Then
                                File.Delete(ExpertisApp.Path & "\RptOferta-" & aDatosEnvio(i).IDOferta & "-" & aDatosEnvio(i).IDEnvio & ".pdf")
                            End If
                            Dim rpt As New Report("LMOFERTAAGRUP")
                            rpt.DataSource = dtInfo
                            rpt.ExportOptions.ExportType = ReportExportDestinationType.Disk
                            rpt.ExportOptions.FormatType = ReportExportFormatType.PortableDocFormat
                            rpt.ExportOptions.ExportToDiskFile.DiskFileName = ExpertisApp.Path & "\RptOferta-" & aDatosEnvio(i).IDOferta & "-" & aDatosEnvio(i).IDEnvio
                            ExpertisApp.OpenReport(rpt)
                            ' The Asunto and Mensaje set here per recipient are replaced by the
                            ' common subject and body in the loop after the dialog is set up.
                            oMailOptions.Mails(iMailsInfo) = New EmailInfo
                            oMailOptions.Mails(iMailsInfo).Email = aDatosEnvio(i).EMail
                            oMailOptions.Mails(iMailsInfo).FicheroAdjunto = ExpertisApp.Path & "\RptOferta-" & aDatosEnvio(i).IDOferta & "-" & aDatosEnvio(i).IDEnvio & ".pdf"
                            oMailOptions.Mails(iMailsInfo).Asunto = "Petición de Ofertas para : " & aDatosEnvio(i).DescEnvio
                            oMailOptions.Mails(iMailsInfo).Mensaje = "Estimados Sres:" & vbNewLine & vbNewLine & "Solicitamos su mejor oferta para las ofertas marcadas en el informe."
                            iMailsInfo = iMailsInfo + 1
                            dtInfo.Rows.Clear()
                        End If
                    Next
                    Dim Dialog As New frmSendMail
                    ' The signature uses the first row of the company data from
                    ' DatosEmpresa.FilterSinLogos.
                    Dim dtEmpresa As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosEmpresa.FilterSinLogos, Nothing)
                    Dialog.EditarPara = False
                    Dialog.Asunto = "Petición de Oferta"
                    Dialog.VerAdjunto = True
                    Dim sMens As String = "Estimados Sres," & vbNewLine & vbNewLine
                    sMens &= "Solicitamos mejor oferta para lo descrito en el fichero adjunto." & vbNewLine & vbNewLine
                    sMens &= "Saludos Cordiales." & vbNewLine
                    sMens &= dtEmpresa.Rows(0).Item("DescEmpresa") & vbNewLine & vbNewLine
                    sMens &= dtEmpresa.Rows(0).Item("Direccion") & vbNewLine
                    sMens &= dtEmpresa.Rows(0).Item("CodPostal") & " " & dtEmpresa.Rows(0).Item("Poblacion") & " (" & dtEmpresa.Rows(0).Item("Provincia") & ")" & vbNewLine
                    sMens &= "Teléfono: " & dtEmpresa.Rows(0).Item("Telefono") & vbNewLine
                    sMens &= "Fax: " & dtEmpresa.Rows(0).Item("Fax") & vbNewLine
                    sMens &= "Mail: " & dtEmpresa.Rows(0).Item("EMail")
                    Dialog.Mensaje = sMens
                    ' Copies the dialog subject and the signed body to every mail, and joins all
                    ' addresses with ";" into Para, which the user cannot edit. This runs before
                    ' ShowDialog; afterwards only Dialog.Adjunto is read back.
                    For Each Info As EmailInfo In oMailOptions.Mails
                        Info.Asunto = Dialog.Asunto
                        Info.Mensaje = sMens
                        Dialog.Para &= Info.Email & ";"
                    Next
                    If Dialog.ShowDialog() = DialogResult.OK Then
                        Dim DialogCuenta As New FrmPassword
                        ' SMTP settings are loaded for "OfertaCabecera" and the current user, then
                        ' handed to FrmPassword so the user can enter the account name and
                        ' password. Sending happens only if that dialog returns OK.
                        Dim DCorreos As New DataCorreos("OfertaCabecera", ExpertisApp.Token.UserID)
                        oMailOptions.SmtpServerConfig = ExpertisApp.ExecuteTask(Of DataCorreos, SmtpServerInfo)(AddressOf LoadSmtpServerInfo, DCorreos)
                        DialogCuenta.DatosInfo = oMailOptions.SmtpServerConfig
                        DialogCuenta.Text = "Introduzca Usuario y Contraseña de la cuenta de correo"
                        ' The user's extra attachment is appended after the generated PDF,
                        ' separated by ";". That order is why the cleanup below deletes only
                        ' files(0).
                        If Length(Dialog.Adjunto) > 0 Then
                            For Each Info As EmailInfo In oMailOptions.Mails
                                Info.FicheroAdjunto &= ";" & Dialog.Adjunto
                            Next
                        End If
                        If DialogCuenta.ShowDialog() = DialogResult.OK Then
                            Dim Log As LogProcess = FactElecCorreo.Correos.SendMail(oMailOptions)
                            FactElecCorreo.Correos.TratarMailLog(Log)
                            For Each Info As EmailInfo In oMailOptions.Mails
                                ' files(0) is the generated PDF; the user's own attachment is left
                                ' on disk.
                                Dim files() As String = Split(Info.FicheroAdjunto.Trim, ";")
                                If files.Length > 0 Then
                                    If File.Exists(files(0)) Then File.Delete(files(0))
                                End If
                            Next
                            ' A non-empty CreatedElements list gives the success message; an empty
                            ' one gives the no-address message.
                            If Log.CreatedElements.Length > 0 Then
                                ExpertisApp.GenerateMessage("Proceso finalizado. Sólo se han enviado a Proveedores que tienen definido el e-mail.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Else
                                ExpertisApp.GenerateMessage("No se han encontrado direcciones de correo de envio para las ofertas comerciales.|Proceso Cancelado", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, vbNewLine)
                            End If
                            Dim oOfertaLinea As New OfertaLinea
                            ' Saves Enviado True for every checked row, whether or not any mail
                            ' was created.
                            oOfertaLinea.Update(dtMarcados)
                        Else
                            ExpertisApp.GenerateMessage("Se canceló el proceso.", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                        End If
                        ' Cancelling FrmPassword still unchecks and requeries. Cancelling
                        ' frmSendMail skips both and only disposes the dialog.
                        DialogCuenta.Dispose()
                        Grid.UnCheckAllRecords()
                        Me.Execute()
                    End If
                    Dialog.Dispose()
                Else
                    ExpertisApp.GenerateMessage("Algunas líneas seleccionadas no tienen un mail asociado. Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Acciones Grid"

    ''' <summary>
    ''' Opens the MNTOOFCOMP form filtered on the current row's IdOferta. Does nothing when that
    ''' value is empty.
    ''' </summary>
    Private Sub CargarMantenimientoOfertaCompra()
        If Length(Grid.GetValue("IDOferta")) > 0 Then
            ExpertisApp.OpenForm("MNTOOFCOMP", New StringFilterItem("IdOferta", Grid.Value("IdOferta")), Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Opens MARTICULO filtered on the current row's IDArticulo. Does nothing when that value is
    ''' empty.
    ''' </summary>
    Private Sub CargarMantenimientoArticulo()
        If Length(Grid.GetValue("IDArticulo")) > 0 Then
            ExpertisApp.OpenForm("MARTICULO", New StringFilterItem("IDArticulo", Grid.Value("IDArticulo")), Nothing, Nothing)
        End If
    End Sub

#End Region
#Region "Eventos del Form"

    ''' <summary>
    ''' Each filter control adds one item. FechaConf must be strictly after its value, FechaOferta
    ''' lies in the inclusive range from fwiFechaAltaInf to fwiFechaAltaSup, and FechaTopeResp must
    ''' be strictly before its value. The three tri-state controls add an item only for si or No.
    ''' </summary>
    Private Sub ConsOfertasCompra_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        e.Filter.Add("IdOferta", FilterOperator.Equal, Me.fwiIdOferta.Text, FilterType.String)
        e.Filter.Add("SuNumOferta", FilterOperator.Equal, Me.fwiSuIdOferta.Text, FilterType.String)
        e.Filter.Add("IdArticulo", FilterOperator.Equal, Me.fwiIdArticulo.Text, FilterType.String)
        e.Filter.Add("Estado", FilterOperator.Equal, Me.fwiEstado.Value, FilterType.Numeric)
        If FwAdjudicado.Value = enumBoolean.si Then
            e.Filter.Add(New BooleanFilterItem("Adjudicado", FilterOperator.Equal, True))
        ElseIf FwAdjudicado.Value = enumBoolean.No Then
            e.Filter.Add(New BooleanFilterItem("Adjudicado", FilterOperator.Equal, False))
        End If
        e.Filter.Add("IdCentroGestion", FilterOperator.Equal, Me.fwiIdCentroGestion.Text, FilterType.String)
        e.Filter.Add("IdProveedor", FilterOperator.Equal, Me.fwiProveedor.Text, FilterType.String)
        e.Filter.Add("FechaConf", FilterOperator.BiggerThan, Me.fwiFechaConfirmacion.Value, FilterType.DateTime)
        If FwConfirmado.Value = enumBoolean.si Then
            e.Filter.Add(New BooleanFilterItem("Confirmado", FilterOperator.Equal, True))
        ElseIf FwConfirmado.Value = enumBoolean.No Then
            e.Filter.Add(New BooleanFilterItem("Confirmado", FilterOperator.Equal, False))
        End If
        If FwEnviado.Value = enumBoolean.si Then
            e.Filter.Add(New BooleanFilterItem("Enviado", FilterOperator.Equal, True))
        ElseIf FwEnviado.Value = enumBoolean.No Then
            e.Filter.Add(New BooleanFilterItem("Enviado", FilterOperator.Equal, False))
        End If
        e.Filter.Add("FechaOferta", FilterOperator.BiggerThanEqual, Me.fwiFechaAltaInf.Value, FilterType.DateTime)
        e.Filter.Add("FechaOferta", FilterOperator.LessThanEqual, Me.fwiFechaAltaSup.Value, FilterType.DateTime)
        e.Filter.Add("FechaTopeResp", FilterOperator.LessThan, Me.fwiFechaTopeResp.Value, FilterType.DateTime)
        e.Filter.Add("AgrupadorOferta", FilterOperator.Equal, Me.AdvAgrupOferta.Value, FilterType.String)
        e.Filter.Add("IdOperarioOf", FilterOperator.Equal, Me.fwiIdOperario.Text, FilterType.String)
    End Sub

    ''' <summary>
    ''' Resets the tri-state filters to NoIndefinido. Each date control is cleared in both its
    ''' TextBox and its Value, and AdvAgrupOferta is set to Nothing.
    ''' </summary>
    Private Sub ConsOfertasCompra_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        Me.LoadInitializeFilter()
        Me.AdvAgrupOferta.Value = Nothing
        Me.fwiFechaAltaInf.TextBox.Clear()
        Me.fwiFechaAltaInf.Value = Nothing
        Me.fwiFechaAltaSup.TextBox.Clear()
        Me.fwiFechaAltaSup.Value = Nothing
        Me.fwiFechaConfirmacion.TextBox.Clear()
        Me.fwiFechaConfirmacion.Value = Nothing
        Me.fwiFechaTopeResp.TextBox.Clear()
        Me.fwiFechaTopeResp.Value = Nothing
    End Sub

    ''' <summary>
    ''' Only Estado is blocked here; states change through the toolbar actions.
    ''' </summary>
    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "Estado"
                e.Cancel = True
        End Select
    End Sub

    Private Sub ConsOfertasCompra_SetReportSelectionCriteria(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportSelectionCriteriaEventArgs) Handles Me.SetReportSelectionCriteria
        Dim dtMarcados As DataTable = Grid.CheckedRecords
        If Not dtMarcados Is Nothing AndAlso dtMarcados.Rows.Count > 0 Then
            Dim nfp As New Filter(FilterUnionOperator.Or)
            Dim rowPres As DataRow
            For Each rowPres In dtMarcados.Select
                nfp.Add("IDLineaOferta", FilterOperator.Equal, rowPres("IDLineaOferta"))
            Next
            e.Filter.Add(nfp)
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar alguna oferta para sacar los impresos.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            e.Cancel = True
        End If
    End Sub

#End Region

#Region "Construtor"

    Public Sub New()

        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

End Class
