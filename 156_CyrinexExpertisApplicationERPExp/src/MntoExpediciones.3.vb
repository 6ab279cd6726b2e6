' Turns the checked lines of the shipping grid into sales delivery notes, either as new notes or
' by adding them to a note the user picks. It also provides row-level helpers that open related
' forms and record compatible-article substitutions. Both delivery-note actions read
' CheckedRecords, build CrearAlbaranVentaInfo items through PedidosAlbaranar, run a business
' process through DataEngine.RunProcess and pass the returned AlbaranLogProcess to
' CommonMembers.TratarLog. The lot, serial and substitution collections are filled per line
' beforehand and emptied once a process returns a log. Option Compare Text makes every string
' comparison here, such as the IDParametro checks, ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class MntoExpediciones
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

#Region " Generar Albarán "
    ''' <summary>
    ''' Does nothing on an empty grid. Otherwise it checks the date, the selection, lot stock and
    ''' second-unit quantities, asks for a service provider for TIPO_ALB_S and rejects distributor
    ''' lines unless the type is TIPOALB_ED. After a confirmation it runs PrcAlbaranarPedidosVenta.
    ''' The command's Tag must hold an AccionGenerarAlbaranInfo, or the cast on entry throws.
    ''' </summary>
    Protected Overridable Sub AccionGenerarAlbaran(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        Dim objInfo As AccionGenerarAlbaranInfo = CType(e.Command.Tag, AccionGenerarAlbaranInfo)
        If Me.Grid.RowCount > 0 Then
            Dim strProveedorDeServicio As String
            Dim objForm As frmProveedorDeServicio
            Dim rowEnvios() As DataRow

            ' Checking the value here lets the CDate conversion that builds the process parameters
            ' succeed later.
            If IsDate(cbxFechaAlbaran.Value) = False Then
                ExpertisApp.GenerateMessage("La fecha de albarán no es válida.")
                Exit Sub
            End If

            Dim tbCheck As DataTable = CheckedRecords
            If tbCheck Is Nothing OrElse tbCheck.Rows.Count = 0 Then
                ExpertisApp.GenerateMessage("No hay líneas para actualizar.")
                Exit Sub
            End If

            Dim blnPsLote, blnStk2Unidad As Boolean

            blnStk2Unidad = False
            ' A lot-managed line fails when CantidadMarca1 times Factor exceeds StockFisico. For
            ' example, 5 at factor 12 is 60, so a StockFisico of 50 counts the line and blnPsLote
            ' becomes False. The message below only warns, and the action still continues.
            blnPsLote = IIf(tbCheck.Compute("COUNT(IDLineaPedido)", "GestionStockPorLotes = 1 AND ((CantidadMarca1 *Factor) > StockFisico)") > 0, False, True)

            If (mblnStkDobleUnidad) Then
                ' Only with mblnStkDobleUnidad: any stock-managed line with a second internal
                ' unit, not serial-mandatory, not a sales kit and with CantidadMarca2 of 0 sets
                ' blnStk2Unidad, which cancels the whole action.
                blnStk2Unidad = IIf(tbCheck.Compute("COUNT(IDLineaPedido)", "GestionStock = 1 AND NOT IDUDInterna2 IS NULL AND NOT NSerieObligatorio AND NOT KitVenta AND CantidadMarca2 = 0") > 0, True, False)
            End If

            If Not blnPsLote Then
                ExpertisApp.GenerateMessage("Hay pedidos que no tienen suficiente stock Fisico.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

            If blnStk2Unidad Then
                ExpertisApp.GenerateMessage("Se han seleccionado Artículos con Gestión de Stock con Unidad doble, la cuál no se ha especificado. Se cancelará el proceso.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            strProveedorDeServicio = String.Empty
            ' Because of Option Compare Text, "tipo_alb_s" matches as well. Cancelling the dialog
            ' aborts; for other types the provider stays empty.
            If objInfo.IDParametro = "TIPO_ALB_S" Then
                objForm = New frmProveedorDeServicio
                If objForm.ShowDialog = DialogResult.OK Then
                    strProveedorDeServicio = objForm.MStrProveedorDeServicio
                Else
                    ExpertisApp.GenerateMessage("El proveedor de servicios es obligatorio para este tipo de albarán.")
                    Exit Sub
                End If
            End If

            ' A line with an IDClienteDistribuidor is allowed only for TIPOALB_ED. For any other
            ' type, one such checked line stops the whole action.
            If Not objInfo.IDParametro = "TIPOALB_ED" Then
                rowEnvios = Me.CheckedRecords.Select("IDClienteDistribuidor IS NOT NULL")
                If rowEnvios IsNot Nothing AndAlso rowEnvios.Length > 0 Then
                    ExpertisApp.GenerateMessage("Ha seleccionado Pedidos que deben generar un Albarán de Expedición de Distribuidor. Se cancelará el proceso.")
                    Exit Sub
                End If
            End If

            Dim arrAlbarnar() As CrearAlbaranVentaInfo
            ' An empty array from PedidosAlbaranar ends the action and asks the user to check that
            ' the lines are shippable.
            arrAlbarnar = PedidosAlbaranar(tbCheck, strProveedorDeServicio)
            If arrAlbarnar.Length = 0 Then
                ExpertisApp.GenerateMessage("No hay pedidos para actualizar. Compruebe que las líneas seleccionadas son expedibles.")
                Exit Sub
            End If
            If ExpertisApp.GenerateMessage("Se va a proceder a la Generación de Albaranes de las líneas seleccionadas. ¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Me.Cursor = Cursors.WaitCursor
                ' The counter from AdvIDContador, the validated date, the type's IDTipoAlbaran and
                ' enumTipoExpedicion.PedidoVenta travel with the lines to the process.
                Dim objParam As New Business.Negocio.DataPrcAlbaranar(arrAlbarnar, Me.AdvIDContador.Text, CDate(cbxFechaAlbaran.Value), objInfo.IDTipoAlbaran, enumTipoExpedicion.PedidoVenta)
                Dim objBE As New Expertis.Engine.BE.DataEngine
                Dim objLogProcess As AlbaranLogProcess
                objLogProcess = objBE.RunProcess(GetType(Business.Negocio.PrcAlbaranarPedidosVenta), objParam)
                Me.Cursor = Cursors.Default
                ' A Nothing log leaves the selection, the grid and the lot, serial and
                ' substitution collections untouched.
                If Not objLogProcess Is Nothing Then
                    Me.UnCheckAllRecords()
                    Me.RetrieveData(DataProviderActions.Reload)
                    CommonMembers.TratarLog(objLogProcess, enumTipoDocumentoCreado.Albaran, True, True)
                    ' The follow-up transport and DAA dialogs appear only when exactly one note
                    ' was created; with several notes the user sees only the log.
                    If Not IsNothing(objLogProcess.CreateData) AndAlso objLogProcess.CreateData.CreatedElements.Length = 1 Then
                        Dim objAlbaran As New AlbaranVentaCabecera
                        ' The created element's IDElement is the note's primary key; the header is
                        ' re-read so its row can be edited and saved.
                        Dim tbAlbaran As DataTable = objAlbaran.SelOnPrimaryKey(objLogProcess.CreateData.CreatedElements(0).IDElement)
                        If tbAlbaran.Rows.Count <> 0 Then
                            Dim rwAlbaran As DataRow = tbAlbaran.Rows(0)
                            Dim objCliente As New Cliente
                            Dim tbCliente As DataTable = objCliente.SelOnPrimaryKey(rwAlbaran("IDCliente"))

                            'Si está definido el parámetro Generar datos transporte automático, se llama al formulario
                            Dim objParamTpte As New Business.General.Parametro
                            ' frmdatostransporte edits the header row in place, and the note is
                            ' written back only if that row ended up modified.
                            If objParamTpte.DatosTransporteAutomatico Then
                                Dim objForm4 As New Global.Cyrinex.Expertis.Application.ERP.CommonClasses.frmdatostransporte
                                objForm4.SetData(rwAlbaran)
                                objForm4.ShowDialog()
                                'Guarda los datos de transporte
                                If rwAlbaran.RowState = DataRowState.Modified Then
                                    objAlbaran.Update(tbAlbaran)
                                End If
                            End If
                            'Obtengo si hay que generar DAA para el cliente y lanzo el formulario
                            If CBool(tbCliente.Rows(0)("GenerarDaa")) Then
                                Dim objForm3 As New Global.Cyrinex.Expertis.Application.ERP.CommonClasses.frmSelectDaa
                                objForm3.IDCliente = CStr(rwAlbaran("IDCliente"))
                                objForm3.DireccionDefecto(CStr(rwAlbaran("IDCliente")))
                                objForm3.IDAlbaran = CInt(rwAlbaran("IDAlbaran"))
                                objForm3.ShowDialog()
                            End If

                        End If
                    End If
                    ' These selections belong to the lines just processed, so they are reset
                    ' before the next run.
                    mLotes.LoteCollection.Clear()
                    mSeries.SerieCollection.Clear()

                    'Incializacion variables
                    mlstArticulosCompatibles.Clear()
                End If
            End If
        End If
    End Sub
#End Region

#Region " Insertar Albarán Existente "
    ''' <summary>
    ''' Unlike generation, there is no date, stock, second-unit or distributor check here, and
    ''' PedidosAlbaranar receives an empty provider.
    ''' </summary>
    Protected Overridable Sub AccionAlbaranExistente()
        Dim tbCheck As DataTable = CheckedRecords
        If tbCheck Is Nothing OrElse tbCheck.Rows.Count = 0 Then
            ExpertisApp.GenerateMessage("No hay líneas para actualizar.")
            Exit Sub
        End If
        Dim arrAlbarnar() As CrearAlbaranVentaInfo
        arrAlbarnar = PedidosAlbaranar(tbCheck, String.Empty)
        If arrAlbarnar.Length = 0 Then
            ExpertisApp.GenerateMessage("No hay pedidos para actualizar. Compruebe que las líneas seleccionadas son expedibles.")
            Exit Sub
        End If
        ' AgruparPedidos runs through ExecuteTask and builds, from the lines, the Filter that the
        ' selection form applies to the offered notes.
        Dim objFtrGroup As Engine.Filter = ExpertisApp.ExecuteTask(Of CrearAlbaranVentaInfo(), Engine.Filter)(AddressOf AlbaranPedidoEnAlbaranExistente.AgruparPedidos, arrAlbarnar)
        Dim objForm As New frmSeleccionarValorAdv()
        objForm.LoadTexto = "Albarán de Venta"
        objForm.LoadAdvEntidad = GetType(AlbaranVentaCabecera).Name
        objForm.LoadAdvCampoValor = "IDAlbaran"
        objForm.LoadAdvCampoMostrar = "NAlbaran"
        objForm.LoadAdvFiltro = objFtrGroup
        objForm.LoadAdvVista = "vAsignarPedidoAlbaranVenta"
        ' Only the first checked row's AgrupAlbaran decides the view; a value of 1 switches to the
        ' view grouped by order.
        If CInt(tbCheck.Rows(0).Item("AgrupAlbaran")) = 1 Then
            objForm.LoadAdvVista = "vAsignarPedidoAlbaranVentaAgrupPedido"
        End If
        ' Cancelling the selection ends the action with no changes.
        If objForm.ShowDialog = DialogResult.OK Then
            Dim idAlbaran As Integer = CInt(objForm.ReturnAdvValorSelec)
            Dim objParam As New Business.Negocio.DataPedidoAlbaranar(idAlbaran, arrAlbarnar)
            Dim objBE As New Expertis.Engine.BE.DataEngine
            Dim objLogProcess As AlbaranLogProcess
            objLogProcess = objBE.RunProcess(GetType(Business.Negocio.PrcAlbaranPedidoEnAlbaranExistente), objParam)
            ' Here the grid is refreshed by invoking the UncheckAll and ExecuteQuery buttons, and
            ' mlstArticulosCompatibles is left as it is.
            If Not objLogProcess Is Nothing Then
                mLotes.LoteCollection.Clear()
                mSeries.SerieCollection.Clear()
                Me.UncheckAll.InvokeOnClick()
                Me.ExecuteQuery.InvokeOnClick()
                CommonMembers.TratarLog(objLogProcess, enumTipoDocumentoCreado.Albaran, True, True)
            End If
        End If
    End Sub
#End Region

#Region " Prevalidación del Filtro en la Aplicacion "
    ''' <summary>
    ''' Makes the deposit filter agree with the action before it runs: TIPO_ALB_D needs cbxDeposito
    ''' set to Positivo, any other type needs Negativo. When the filter already agrees, the query
    ''' reruns only if mblnFiltroDepositoPendiente is set. Otherwise the user is asked to switch the
    ''' filter, and answering No leaves the filter and the grid unchanged.
    ''' </summary>
    Protected Overridable Sub ValidacionPrevioAccion1(ByVal Accion As AccionGenerarAlbaranInfo)
        If Accion.IDParametro = "TIPO_ALB_D" Then
            If cbxDeposito.Value = enumBoolean.Positivo Then
                If mblnFiltroDepositoPendiente Then Me.Execute()
            Else
                If ExpertisApp.GenerateMessage("Sólo se generarán albaranes para direcciones de envío con un almacén de depósito.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    cbxDeposito.Value = enumBoolean.Positivo
                    Me.Execute()
                End If
            End If
        Else
            If cbxDeposito.Value = enumBoolean.Negativo Then
                If mblnFiltroDepositoPendiente Then Me.Execute()
            Else
                If ExpertisApp.GenerateMessage("Sólo se generarán albaranes de clientes cuya dirección de envío no tenga un almacén de depósito.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    cbxDeposito.Value = enumBoolean.Negativo
                    Me.Execute()
                End If
            End If
        End If
    End Sub
#End Region

#Region " Datos del Artículo "
    Protected Overridable Sub VerArticulo()
        ' Closing an already open article form first means it reopens filtered on the current
        ' row's IDArticulo.
        If ExpertisApp.IsFormOpen("MARTICULO") Then ExpertisApp.CloseForm("MARTICULO")
        Expertis.Engine.UI.ExpertisApp.OpenForm("MARTICULO", New Expertis.Engine.StringFilterItem("IDArticulo", Me.Grid.Value("IDArticulo")))
    End Sub
#End Region

#Region " Datos del Pedido "
    Protected Overridable Sub VerPedido()
        ' The same close-and-reopen is applied to the order form, filtered by the current row's
        ' IdPedido.
        If ExpertisApp.IsFormOpen("MPED") Then ExpertisApp.CloseForm("MPED")
        Expertis.Engine.UI.ExpertisApp.OpenForm("MPED", New Expertis.Engine.NumberFilterItem("IdPedido", FilterOperator.Equal, Me.Grid.Value(Me.Grid.Columns("IdPedido").Index)))
    End Sub
#End Region

#Region " Ver disponibilidad "
    ''' <summary>
    ''' The current row's article, description and warehouse are passed to the DISP form in a
    ''' Hashtable rather than as a filter.
    ''' </summary>
    Protected Overridable Sub VerDisponibilidad()
        Dim ht As New Hashtable
        ht("IDArticulo") = Me.Grid.Value("IdArticulo")
        ht("DescArticulo") = Me.Grid.Value("DescArticulo")
        ht("IDAlmacen") = Me.Grid.Value("IDAlmacen")
        Expertis.Engine.UI.ExpertisApp.OpenForm("DISP", Nothing, ht)
    End Sub
#End Region

#Region " Información de 'Costes de Venta Medios Ponderados'"
    Protected Overridable Sub InformacionCVME()
        Dim objFrm As New InfoCVME
        objFrm.IDLineaPedido = Me.Grid.Value("IDLineaPedido")
        objFrm.ShowDialog()
        ' When it closes, the InfoCVME dialog can ask for the current line to be checked.
        If objFrm.SeleccionarAlCerrar Then
            Me.Grid.CheckRecord()
        End If
    End Sub
#End Region


    Protected Overridable Sub AccionArticulosCompatibles()
        ' With mblnBodega set, a lot-managed line that has no IDUDExpedicion is skipped and no
        ' dialog opens.
        If mblnBodega AndAlso Not Length(Me.Grid.GetValue("IDUDExpedicion")) > 0 AndAlso (CBool(Me.Grid.GetValue("GestionStockPorLotes"))) Then
            Exit Sub
        End If

        Try
            ' The line is checked first so that the substitution takes part in the next
            ' delivery-note run.
            If Not CBool(Me.Grid.GetValue("Expertis.Check")) Then
                Me.CheckRecord()
            End If

            Dim objFrmCdificComp As New frmArtCodifComp

            objFrmCdificComp.IDLineaPedido = CInt(Me.Grid.GetValue("IDLineaPedido"))
            objFrmCdificComp.IDArticulo = CStr(Me.Grid.GetValue("IDArticulo"))
            objFrmCdificComp.DescArticulo = CStr(Me.Grid.GetValue("DescArticulo"))
            objFrmCdificComp.UDMedidaArticulo = CStr(Me.Grid.GetValue("IDUDInterna"))
            objFrmCdificComp.CantidadTotal = CDbl(Me.Grid.GetValue("CantidadMarca1"))
            objFrmCdificComp.UDExpedicion = CStr(Me.Grid.GetValue("IDUDExpedicion"))

            If objFrmCdificComp.ShowDialog() = DialogResult.OK Then
                ' Any earlier lot selection for this line is removed before a new one is built and
                ' added again under the IDLineaPedido value.
                Me.mLotes.LoteCollection.RemoveAt(Me.Grid.GetValue("IDLineaPedido"))

                ' Cargo Datos de Lote de artículo stockable
                Dim objLote As Lote = Me.mLotes.LoadLote(CStr(Me.Grid.GetValue("IDArticulo")), CStr(Me.Grid.GetValue("IDAlmacen")))
                ' The lot's total quantity comes from CantidadMarca3.
                objLote.Cantidad = CDbl(Me.Grid.GetValue("CantidadMarca3"))

                ' Each chosen compatible article either replaces Cantidad on the lot row with the
                ' same IDArticulo or adds a new row. Cantidad is converted by Factor, so 3 at
                ' factor 6 gives 18.
                For Each row As DataRow In objFrmCdificComp.ArticulosCompatibles
                    Dim rows As List(Of DataRow) = (From rag In objLote.DataTable Where rag.Field(Of String)("IDArticulo") = row.Field(Of String)("IDArticulo") Select rag).ToList()

                    If rows IsNot Nothing AndAlso rows.Count > 0 Then
                        rows(0)("Cantidad") = row("Cantidad") * row("Factor")
                    Else
                        Dim rowLote As DataRow

                        rowLote = objLote.DataTable.NewRow()
                        rowLote("IDArticulo") = row("IDArticulo")
                        rowLote("IDAlmacen") = row("IDAlmacen")
                        rowLote("Lote") = row("Lote")
                        rowLote("Ubicacion") = row("Ubicacion")
                        rowLote("StockFisico") = row("StockFisico")
                        rowLote("Cantidad") = row("Cantidad") * row("Factor")

                        objLote.DataTable.Rows.Add(rowLote)
                    End If
                Next

                ' Añado los datos del LoteArticulo al dataset de formulario
                mLotes.LoteCollection.Add(objLote, Me.Grid.GetValue("IDLineaPedido"))

                ' Any exception in this block ends the action with an error message. The
                ' substitution and the lot selection may then be only partly recorded.
                mlstArticulosCompatibles.Add(New DataArtCompatiblesExp(CInt(Me.Grid.GetValue("IDLineaPedido")), objFrmCdificComp.ArticulosCompatibles.CopyToDataTable, _
                                                                       objFrmCdificComp.IDDeposito, objFrmCdificComp.IDTipoOperacion, Now))
            End If
        Catch ex As Exception
            ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#Region " Evento Editing Cell "

    ''' <summary>
    ''' Sets the CantidadMarca3 cell button for each row: image 0 for lot-managed articles, image 1
    ''' for mandatory serial numbers and no button otherwise. Lot management wins when both flags
    ''' are set.
    ''' </summary>
    Protected Overridable Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        If CBool(Me.Grid.GetValue("GestionStockPorLotes")) Then
            Me.Grid.Columns("CantidadMarca3").ButtonDisplayMode = Janus.Windows.GridEX.CellButtonDisplayMode.MouseOver
            Me.Grid.Columns("CantidadMarca3").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Image
            Me.Grid.Columns("CantidadMarca3").ButtonImage = Icons.Images(0)

        ElseIf CBool(Me.Grid.GetValue("NSerieObligatorio")) Then
            Me.Grid.Columns("CantidadMarca3").ButtonDisplayMode = Janus.Windows.GridEX.CellButtonDisplayMode.MouseOver
            Me.Grid.Columns("CantidadMarca3").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Image
            Me.Grid.Columns("CantidadMarca3").ButtonImage = Icons.Images(1)
        Else
            Me.Grid.Columns("CantidadMarca3").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
        End If

        ' Corrección para Modificación de Cantidad a Expedir [CantidadMarca1] para Pedidos con Envío Completo. 18/04/2012
        If CBool(Me.Grid.GetValue("EnvioCompleto")) AndAlso e.Column.Key = "CantidadMarca1" Then
            ' The enclosing test already requires EnvioCompleto, so editing CantidadMarca1 is
            ' always cancelled at this point.
            e.Cancel = CBool(Me.Grid.GetValue("EnvioCompleto"))
        End If
    End Sub

#End Region

#Region " Evento Click de Grid "

    Protected Overridable Sub Grid_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Grid.Click
        With Me.Grid
            ' Only clicks on a data row's cell or column button are handled; header and empty-area
            ' clicks are ignored.
            If .Row <> -1 AndAlso (.HitTest = Janus.Windows.GridEX.GridArea.Cell OrElse .HitTest = Janus.Windows.GridEX.GridArea.ColumnButtonArea) Then

                Dim col As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint()

                If Not IsNothing(col) Then
                    ' Keys are lowered before matching. A click on the btnartcomp column opens the
                    ' substitution dialog for that row.
                    Select Case col.Key.ToLower
                        Case "iddireccionenvio"
                            AbrirFormDireccionEnvio()

                        Case "btnartcomp"
                            AccionArticulosCompatibles()
                    End Select
                End If
            End If
        End With
    End Sub

#End Region

End Class
