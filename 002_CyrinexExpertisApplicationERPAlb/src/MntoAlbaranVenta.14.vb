' Checks a change of a sales delivery note's date against the inventory receipt history. It also
' starts posting or unposting for all eligible lines or for the grid's current line, creates and
' opens the distributor credit note, fills carrier details from a combo, and resolves an unmatched
' article search in the line grid. The posting actions gather rows from the line grid's DataTable,
' either with inline state tests or with the Comprobar helpers. They refresh the screen through
' Requery once the simulation form closes or the unposting dialog returns OK. Option Compare Text
' makes every String comparison here case-insensitive, including the article and warehouse test in
' the date check.
Option Compare Text
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Financiero
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Business.Bodega

Partial Public Class MntoAlbaranVenta
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region "Otros Eventos"

    ''' <summary>
    ''' Runs only while an existing note is being edited and has lines. Each Preparado line's
    ''' article and warehouse pair is checked against tbHistoricoMovimiento. The first pair that
    ''' fails shows a message, puts the original FechaAlbaran back into the control and ends the
    ''' check, so later pairs are not examined.
    ''' </summary>
    Private Sub ClbFechaAlbaran_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles ClbFechaAlbaran.Validated
        If Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.Update Then

            If GridLineaAlbaran.RecordCount > 0 Then

                Dim filt As New Filter
                Dim strArt As String = String.Empty
                Dim strAlm As String = String.Empty

                ' Sorting by IDArticulo and then IDAlmacen puts equal pairs next to each other, so
                ' comparing with the last checked pair in strArt and strAlm skips repeats. A pair
                ' is recorded only after a Preparado row is checked, so a non-Preparado row never
                ' marks its pair as done.
                For Each row As DataRow In CType(Me.GridLineaAlbaran.DataSource, DataTable).Select("", "IDArticulo, IDAlmacen")
                    ' Or evaluates both comparisons every time. Because of Option Compare Text,
                    ' IDs that differ only in letter case count as the same pair.
                    If strArt <> row("IDArticulo") Or strAlm <> row("IDAlmacen") Then
                        If row("EstadoStock") = enumavlEstadoStock.Preparado Then
                            'Comprobamos que si ha cambiado la fecha, no existe un movimiento de stock posterior a la fecha actual que se ha modificado, en ese caso no permitimos modificar la fecha.
                            If Me.CurrentRow("FechaAlbaran") < Me.CurrentRow("FechaAlbaran", DataRowVersion.Original) Then
                                'Cambiamos la Fecha a una menor
                                If New Parametro().TipoInventario = enumTipoInventario.Permanente Then
                                    ' Moving the date earlier with permanent inventory, the window
                                    ' includes the new date and excludes the original. For
                                    ' example, with original day 10 and new day 5, it matches
                                    ' Entrada movements with 5 <= FechaDocumento < 10. Other
                                    ' inventory types use 5 < FechaDocumento <= 10.
                                    filt.Add("FechaDocumento", FilterOperator.GreaterThanOrEqual, Me.CurrentRow("FechaAlbaran"))
                                    filt.Add("FechaDocumento", FilterOperator.LessThan, Me.CurrentRow("FechaAlbaran", DataRowVersion.Original))
                                    filt.Add("IDTipoMovimiento", FilterOperator.Equal, enumTipoMovimiento.Entrada)
                                    filt.Add("IDArticulo", FilterOperator.Equal, row("IDArticulo"))
                                    filt.Add("IDAlmacen", FilterOperator.Equal, row("IDAlmacen"))
                                Else
                                    filt.Add("FechaDocumento", FilterOperator.GreaterThan, Me.CurrentRow("FechaAlbaran"))
                                    filt.Add("FechaDocumento", FilterOperator.LessThanOrEqual, Me.CurrentRow("FechaAlbaran", DataRowVersion.Original))
                                    filt.Add("IDTipoMovimiento", FilterOperator.Equal, enumTipoMovimiento.Entrada)
                                    filt.Add("IDArticulo", FilterOperator.Equal, row("IDArticulo"))
                                    filt.Add("IDAlmacen", FilterOperator.Equal, row("IDAlmacen"))
                                End If
                            Else
                                'Cambiamos la Fecha a una mayor	
                                If New Parametro().TipoInventario = enumTipoInventario.Permanente Then
                                    ' Moving the date later, for example from day 10 to day 15,
                                    ' the permanent window is 10 <= FechaDocumento < 15 and the
                                    ' other types use 10 < FechaDocumento <= 15. An unchanged date
                                    ' also lands here and gives an empty window, such as < 10
                                    ' together with >= 10, so nothing can be blocked.
                                    filt.Add("FechaDocumento", FilterOperator.LessThan, Me.CurrentRow("FechaAlbaran"))
                                    filt.Add("FechaDocumento", FilterOperator.GreaterThanOrEqual, Me.CurrentRow("FechaAlbaran", DataRowVersion.Original))
                                    filt.Add("IDTipoMovimiento", FilterOperator.Equal, enumTipoMovimiento.Entrada)
                                    filt.Add("IDArticulo", FilterOperator.Equal, row("IDArticulo"))
                                    filt.Add("IDAlmacen", FilterOperator.Equal, row("IDAlmacen"))
                                Else
                                    filt.Add("FechaDocumento", FilterOperator.LessThanOrEqual, Me.CurrentRow("FechaAlbaran"))
                                    filt.Add("FechaDocumento", FilterOperator.GreaterThan, Me.CurrentRow("FechaAlbaran", DataRowVersion.Original))
                                    filt.Add("IDTipoMovimiento", FilterOperator.Equal, enumTipoMovimiento.Entrada)
                                    filt.Add("IDArticulo", FilterOperator.Equal, row("IDArticulo"))
                                    filt.Add("IDAlmacen", FilterOperator.Equal, row("IDAlmacen"))
                                End If
                            End If
                            ' Only Entrada movements of this article and warehouse inside the
                            ' window are fetched. A Nothing or empty result lets the pair pass
                            ' without the second query.
                            Dim DtMoviInventarioPermanente As DataTable = (New DataEngine).Filter("tbHistoricoMovimiento", filt)
                            If DtMoviInventarioPermanente IsNot Nothing AndAlso DtMoviInventarioPermanente.Rows.Count > 0 Then
                                ' The second query looks for Entrada movements at or after the
                                ' later of the two dates, or strictly after it for non-permanent
                                ' inventory. With original day 10 and new day 5 under permanent
                                ' inventory, it asks for FechaDocumento >= 10.
                                Dim filt2 As New Filter
                                If Me.CurrentRow("FechaAlbaran") < Me.CurrentRow("FechaAlbaran", DataRowVersion.Original) Then
                                    'Cambiamos la Fecha a una menor
                                    If New Parametro().TipoInventario = enumTipoInventario.Permanente Then
                                        filt2.Add("FechaDocumento", FilterOperator.GreaterThanOrEqual, Me.CurrentRow("FechaAlbaran", DataRowVersion.Original))
                                        filt2.Add("IDTipoMovimiento", FilterOperator.Equal, enumTipoMovimiento.Entrada)
                                        filt2.Add("IDArticulo", FilterOperator.Equal, row("IDArticulo"))
                                        filt2.Add("IDAlmacen", FilterOperator.Equal, row("IDAlmacen"))
                                    Else
                                        filt2.Add("FechaDocumento", FilterOperator.GreaterThan, Me.CurrentRow("FechaAlbaran", DataRowVersion.Original))
                                        filt2.Add("IDTipoMovimiento", FilterOperator.Equal, enumTipoMovimiento.Entrada)
                                        filt2.Add("IDArticulo", FilterOperator.Equal, row("IDArticulo"))
                                        filt2.Add("IDAlmacen", FilterOperator.Equal, row("IDAlmacen"))
                                    End If
                                Else
                                    'Cambiamos la Fecha a una mayor
                                    If New Parametro().TipoInventario = enumTipoInventario.Permanente Then
                                        filt2.Add("FechaDocumento", FilterOperator.GreaterThanOrEqual, Me.CurrentRow("FechaAlbaran"))
                                        filt2.Add("IDTipoMovimiento", FilterOperator.Equal, enumTipoMovimiento.Entrada)
                                        filt2.Add("IDArticulo", FilterOperator.Equal, row("IDArticulo"))
                                        filt2.Add("IDAlmacen", FilterOperator.Equal, row("IDAlmacen"))
                                    Else
                                        filt2.Add("FechaDocumento", FilterOperator.GreaterThan, Me.CurrentRow("FechaAlbaran"))
                                        filt2.Add("IDTipoMovimiento", FilterOperator.Equal, enumTipoMovimiento.Entrada)
                                        filt2.Add("IDArticulo", FilterOperator.Equal, row("IDArticulo"))
                                        filt2.Add("IDAlmacen", FilterOperator.Equal, row("IDAlmacen"))
                                    End If
                                End If
                                Dim DtMoviInventarioPermanente2 As DataTable = (New DataEngine).Filter("tbHistoricoMovimiento", filt2)
                                ' The change is refused when the window holds receipts but no
                                ' receipt exists from the later date on. The Value is reset from
                                ' the row's Original version, not from the proposed one.
                                If DtMoviInventarioPermanente2 Is Nothing OrElse DtMoviInventarioPermanente2.Rows.Count = 0 Then
                                    ExpertisApp.GenerateMessage("No se puede modificar la fecha del Albarán, existe un movimiento de Inventario posterior a esa fecha.")
                                    Me.ClbFechaAlbaran.Value = Me.CurrentRow("FechaAlbaran", DataRowVersion.Original)
                                    Exit Sub
                                End If
                                filt2.Clear()
                            End If
                            ' filt is created once before the loop, so it must be cleared after
                            ' each pair or the next pair's conditions would stack on this pair's
                            ' conditions.
                            strArt = row("IDArticulo")
                            strAlm = row("IDAlmacen")
                            filt.Clear()
                        End If
                    End If
                Next
            End If
        End If
    End Sub

#End Region

#Region "Funcionalidad del botón contabilizar y descontabilizar"

    ''' <summary>
    ''' Collects every line that is not invoiced, has stock Preparado and is not ssSi. A null in any
    ''' of the three states excludes the line here, unlike the Comprobar helpers used for a single
    ''' line.
    ''' </summary>
    Private Sub AccionContabilizarLineasAlbaran()
        Dim rL2C As List(Of DataRow) = _
            (From aa As DataRow In CType(Me.GridLineaAlbaran.DataSource, DataTable) _
                            Where Not aa.IsNull("EstadoFactura") AndAlso aa("EstadoFactura") = enumavlEstadoFactura.NO _
                            AndAlso Not aa.IsNull("EstadoStock") AndAlso aa("EstadoStock") = enumavlEstadoStock.Preparado _
                            AndAlso Not aa.IsNull("Contabilizado") AndAlso aa("Contabilizado") <> enumContabilizado.ssSi).ToList()

        ' The array starts empty. Each pass of the loop grows it by one, so three eligible rows
        ' give a length of 3 with the IDs in rL2C order.
        Dim iIDLineasCount As Integer() = New Integer() {}


        If rL2C.Count = 0 Then
            ExpertisApp.GenerateMessage("No hay lineas para contabilizar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else

            For Each RL As DataRow In rL2C

                ' Redimensioning to an upper bound equal to the current Length adds exactly one
                ' slot and keeps the existing values.
                ReDim Preserve iIDLineasCount(iIDLineasCount.Length)

                iIDLineasCount(iIDLineasCount.Length - 1) = CInt(RL("IDLineaAlbaran"))
            Next

            ' The simulation info carries VentaAlbaran and the collected IDs to the CISIMUCONT
            ' form. The Closed handler refreshes the note however that form was closed.
            Dim oDPCVentaInfo As New DataSimulacionContableInfoAV(enumTipoContabilizacion.VentaAlbaran, iIDLineasCount)
            oDPCVentaInfo.Caption = "Simulación Contable - ALBARAN VENTA -"
            Dim frm As Form
            frm = ExpertisApp.OpenForm("CISIMUCONT", Nothing, oDPCVentaInfo, Me)
            AddHandler frm.Closed, AddressOf FrmActionClosedConta
        End If
    End Sub

    ''' <summary>
    ''' Detaches itself from the closing form before refreshing, so each opened simulation form
    ''' triggers a single Requery.
    ''' </summary>
    Private Sub FrmActionClosedConta(ByVal sender As Object, ByVal e As EventArgs)
        Dim frm As Form = DirectCast(sender, Form)
        RemoveHandler frm.Closed, AddressOf Me.FrmActionClosedConta
        Me.Requery.InvokeOnClick()
    End Sub

    ''' <summary>
    ''' Takes the distinct IDLineaAlbaran values of every line that ComprobarContabilizado2 reports
    ''' as posted and hands them to frmDescontabilizar. Only a DialogResult.OK refreshes the note.
    ''' </summary>
    Private Sub AccionDescontabilizarLineasAlbaran()
        Dim StrIDLineasAlbaran As List(Of Object) = (From aa As DataRow In CType(Me.GridLineaAlbaran.DataSource, DataTable) _
                                            Where ComprobarContabilizado2(aa) = True _
                                            Select aa("IDLineaAlbaran")).Distinct.ToList
        If StrIDLineasAlbaran.Count = 0 Then
            ExpertisApp.GenerateMessage("No hay lineas para Descontabilizar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim frm As New frmDescontabilizar
            frm.LineasAlbaran = StrIDLineasAlbaran
            If frm.ShowDialog() = DialogResult.OK Then
                Me.Requery.InvokeOnClick()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The four helpers test every row of the table, so the simulation opens when at least one row
    ''' passes. The ID sent is always the grid's current IDLineaAlbaran, in a one-element array.
    ''' </summary>
    Private Sub AccionContabilizarLineaAlbaran()
        Dim rL2C As List(Of DataRow) = _
            (From aa As DataRow In CType(Me.GridLineaAlbaran.DataSource, DataTable) _
                            Where ComprobarEstadoFactura(aa) = True _
                            AndAlso ComprobarEstadoStock(aa) = True _
                            AndAlso ComprobarContabilizado(aa) = True AndAlso
                             ComprobarLineaConExpedicion(aa) = True).ToList()

        If rL2C.Count = 0 Then
            ExpertisApp.GenerateMessage("No es posible Contabilizar la linea.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' The {0} initializer only gives the array a length of 1. Its single slot is
            ' overwritten on the next line.
            Dim iIDLineasCount As Integer() = New Integer() {0}

            iIDLineasCount(0) = CInt(Me.GridLineaAlbaran.GetValue("IDLineaAlbaran"))

            Dim oDPCVentaInfo As New DataSimulacionContableInfoAV(enumTipoContabilizacion.VentaAlbaran, iIDLineasCount)
            oDPCVentaInfo.Caption = "Simulación Contable - ALBARAN VENTA -"
            Dim frm As Form
            frm = ExpertisApp.OpenForm("CISIMUCONT", Nothing, oDPCVentaInfo, Me)
            AddHandler frm.Closed, AddressOf FrmActionClosedConta
        End If
    End Sub

    ''' <summary>
    ''' Shows the message only when no row in the table is posted. Otherwise it passes just the
    ''' grid's current IDLineaAlbaran to the dialog, wrapped in a one-item list.
    ''' </summary>
    Private Sub AccionDescontabilizarLineaAlbaran()
        Dim rL2C As List(Of DataRow) = _
            (From aa As DataRow In CType(Me.GridLineaAlbaran.DataSource, DataTable) _
                            Where ComprobarContabilizado2(aa) = True).ToList()

        If rL2C.Count = 0 Then
            ExpertisApp.GenerateMessage("La linea no está Contabilizada.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim StrIDLineasAlbaran As New List(Of Object)

            StrIDLineasAlbaran.Add(Me.GridLineaAlbaran.GetValue("IDLineaAlbaran"))

            Dim frm As New frmDescontabilizar
            frm.LineasAlbaran = StrIDLineasAlbaran
            If frm.ShowDialog() = DialogResult.OK Then
                Me.Requery.InvokeOnClick()
            End If
        End If
    End Sub

#End Region

#Region " Funciones para comprobar el estado "

    Private Function ComprobarContabilizado(ByVal linea As DataRow) As Boolean
        ' Returns True when Contabilizado is null or equals ssNo: the line is still to post.
        Return Not ((Not linea.IsNull("Contabilizado") AndAlso linea("Contabilizado") <> enumContabilizado.ssNo))

    End Function

    Private Function ComprobarEstadoFactura(ByVal linea As DataRow) As Boolean
        ' Returns True when EstadoFactura is null or NO: the line is not invoiced.
        Return Not ((Not linea.IsNull("EstadoFactura") AndAlso linea("EstadoFactura") <> enumavlEstadoFactura.NO))
    End Function

    Private Function ComprobarEstadoStock(ByVal linea As DataRow) As Boolean
        ' Returns True when EstadoStock is null or Preparado: the line's stock has moved.
        Return Not ((Not linea.IsNull("EstadoStock") AndAlso linea("EstadoStock") <> enumavlEstadoStock.Preparado))
    End Function

    ''' <summary>
    ''' Returns False only for a row whose IDLineaPadre equals the grid's current IDLineaAlbaran,
    ''' whose TipoLineaAlbaran is Expediciones and whose Contabilizado is set to something other
    ''' than ssNo. A null in any of these columns lets the row pass.
    ''' </summary>
    Private Function ComprobarLineaConExpedicion(ByVal linea As DataRow) As Boolean
        Return Not ((Not linea.IsNull("IDLineaPadre")) AndAlso Not linea.IsNull("IDLineaPadre") AndAlso linea("IDLineaPadre") = Me.GridLineaAlbaran.GetValue("IDLineaAlbaran") AndAlso Not linea.IsNull("TipoLineaAlbaran") AndAlso linea("TipoLineaAlbaran") = enumavlTipoLineaAlbaran.Expediciones _
            AndAlso Not linea.IsNull("Contabilizado") AndAlso linea("Contabilizado") <> enumContabilizado.ssNo)
    End Function

    ''' <summary>
    ''' Both unposting actions use this. A null Contabilizado counts as not posted, the opposite of
    ''' how ComprobarContabilizado treats it.
    ''' </summary>
    Private Function ComprobarContabilizado2(ByVal linea As DataRow) As Boolean
        ' Returns True when Contabilizado is set and not ssNo: the line is posted.
        Return (Not linea.IsNull("Contabilizado") AndAlso Not linea("Contabilizado") = enumContabilizado.ssNo)
    End Function

#End Region

#Region " Programa la lógica del negocio al generarAbonoDistribuidor "

    ''' <summary>
    ''' Runs PrcAlbaranarEntregasDistrib under a wait cursor, with an argument built from the
    ''' current note's IDAlbaran. A Nothing result leaves the screen unchanged. Otherwise the note
    ''' is requeried before TratarLog reports the created documents as AlbaranVenta.
    ''' </summary>
    Public Sub AccionGenerarAbonoDistribuidor()
        Cursor = Cursors.WaitCursor
        Dim processArg As New DataPrcCrearAlbaranVentaAbono(CurrentRow("IDAlbaran"))
        Dim engine As DataEngine = New DataEngine
        Dim objResult As AlbaranLogProcess
        objResult = engine.RunProcess(GetType(PrcAlbaranarEntregasDistrib), processArg)
        Cursor = Cursors.Default
        If (Not (objResult Is Nothing)) Then
            Requery.InvokeOnClick()
            CommonMembers.TratarLog(objResult, enumTipoDocumentoCreado.AlbaranVenta, True, True)
        End If
    End Sub

    Public Sub AccionAbrirAbonoDistribuidor()
        Dim strForm As String
        ' Nz turns a null IDAlbaranAbono into 0, so a note without a credit note does nothing.
        If Nz(CurrentRow("IDAlbaranAbono"), 0) <> 0 Then
            strForm = "MALB"
            ' An already open MALB form is closed first, so the form reopens filtered on the
            ' credit note's IDAlbaran.
            If ExpertisApp.IsFormOpen(strForm) Then ExpertisApp.CloseForm(strForm)
            ExpertisApp.OpenForm(strForm, New NumberFilterItem("IDAlbaran", CurrentRow("IDAlbaranAbono")), Nothing, Nothing)
        End If
    End Sub


#End Region

    Private Sub cmbDetalles_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbDetalles.ValueChanged
        ' Each detail field is taken from the selected combo row. Null values become empty
        ' text. With no row selected, the fields keep the note's own values.
        Dim row As DataRowView = CType(cmbDetalles.SelectedItem, DataRowView)
        ' With no selected combo row, the detail fields are left untouched.
        If row Is Nothing Then Return
        Me.txtConductor.Text = CStr(Nz(row("Conductor"), String.Empty))
        Me.txtDniConductor.Text = CStr(Nz(row("DNIConductor"), String.Empty))
        Me.txtMatricula.Text = CStr(Nz(row("Matricula"), String.Empty))
        Me.TxtRemolque.Text = CStr(Nz(row("Remolque"), String.Empty))
        ' Focus moves on to txtEmpresa once the carrier fields are filled.
        Me.txtEmpresa.Focus()
    End Sub

    ''' <summary>
    ''' Handles only the IDArticulo key; any other key falls through unchanged. Cancel and Handled
    ''' stay False. The typed value goes as a String to BuscarArticulo through ExecuteTask, the
    ''' result is kept in MDatArt, and its IDArticulo is written into the grid's current row.
    ''' </summary>
    Private Sub GridLineaAlbaran_AdvSearchNotInList(ByVal sender As Object, ByVal e As AdvSearchNotInListEventArgs) Handles GridLineaAlbaran.AdvSearchNotInList
        Select Case e.Key
            Case "IDArticulo"
                e.Cancel = False
                e.Handled = False
                MDatArt = ExpertisApp.ExecuteTask(Of String, AlbaranVentaLinea.DataBuscarArt)(AddressOf AlbaranVentaLinea.BuscarArticulo, CStr(e.Value))
                GridLineaAlbaran.SetValue("IDArticulo", MDatArt.IDArticulo)
        End Select
    End Sub

End Class
