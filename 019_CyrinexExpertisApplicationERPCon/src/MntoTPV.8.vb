' Runs the point-of-sale form's sale-line batch assignment, the sale-limit and
' client-identification checks, the switch between connected and disconnected executables when
' server connectivity changes, keyboard shortcuts, and the rules for closing the form. Most
' members read or write the current header row, the GrdTPV line grid and the shared MyDataTPV
' object. The form-level flags mLoading, ToggleConnected and mCerrarVentana change how later
' events behave. Batch assignment needs the sale saved first, so MostrarLotes saves and requeries
' before opening any batch dialog. Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text

Imports System.ComponentModel

Imports Microsoft.PointOfService

Imports Cyrinex.Expertis.Business.TPV
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Partial Public Class MntoTPV
    Inherits Engine.UI.SimpleMnto

#Region " Controles "

#End Region

#Region " Campos "

#End Region

#Region " Métodos protegidos "

    ''' <summary>
    ''' Opens the batch dialog for the selected grid line. Unsaved header and line changes are saved
    ''' first, because batches are stored against IDLineaAlbaran, which a line only has once it is
    ''' saved.
    ''' </summary>
    Protected Overridable Sub MostrarLotes()
        ' An empty grid has no line whose batches could be shown.
        If GrdTPV.RowCount = 0 Then
            Exit Sub
        End If

        'Si el artículo no tiene gestión por lotes
        If Not Nz(GrdTPV.Value("GestionStockPorLotes"), False) = True Then
            ExpertisApp.GenerateMessage("El Artículo {0} no lleva Gestión por Lotes.", MessageBoxButtons.OK, MessageBoxIcon.Information, Quoted(CStr(GrdTPV.Value("IDArticulo"))))
            Exit Sub
        End If

        ' Requery reloads the grid and can move the current row, so the index is kept here and
        ' restored after the save.
        Dim mrw As Integer = GrdTPV.Row


        If RecordsState = RecordsState.Modified Or RecordsState = RecordsState.AddNew Then
            'Guardamos Cabecera y Línea
            Dim mdl As New DataEngine
            ' The header and its lines are sent as a single UpdateData: the header named "AlbCab"
            ' with the lines attached as a child "AlbLin" entry.
            Dim CabUpdData As New UpdateData
            CabUpdData.Data = CurrentData()
            CabUpdData.EntityName = Me.EntityName
            CabUpdData.Name = "AlbCab"
            ' Commits any pending cell edit into the grid's DataTable before it is copied, so the
            ' saved lines match what is on screen.
            GrdTPV.UpdateData()
            Dim tbAlbLin As DataTable = CType(GrdTPV.DataSource, DataTable).Copy
            Dim LinDatosActualizados As New UpdatedData

            'Si hay líneas de componentes se añaden a las de la cabecera
            If Not MyDataTPV.MLineasPedidoComp Is Nothing AndAlso MyDataTPV.MLineasPedidoComp.Rows.Count > 0 Then
                ' Component lines from MyDataTPV are saved together with the visible lines.
                ' ItemArray copies them by column position, so the two tables must share column
                ' order.
                For Each rwPedComp As DataRow In MyDataTPV.MLineasPedidoComp.Select()
                    tbAlbLin.Rows.Add(rwPedComp.ItemArray)
                Next rwPedComp
                ' Cleared after being copied, so a later save does not add the same component
                ' lines again.
                MyDataTPV.MLineasPedidoComp.Rows.Clear()
            End If

            LinDatosActualizados.Data = tbAlbLin
            LinDatosActualizados.EntityName = GrdTPV.EntityName
            LinDatosActualizados.Name = "AlbLin"

            CabUpdData.UpdateDataInfo.Add(LinDatosActualizados)
            mdl.Update(CabUpdData, Nothing)
            ' After the save the form is in Edit state, and the requery reloads the lines with
            ' their new IDs.
            Me.RecordsState = UI.RecordsState.Edit
            mBlnDesgloseLotes = True
            Requery.InvokeOnClick()
        End If

        ' Puts the user back on the line that was selected before the save and requery.
        GrdTPV.Row = mrw

        ' A line without IDLineaAlbaran is still unsaved, which leads to the "save first" message
        ' at the end.
        If Length(GrdTPV.Value("IDLineaAlbaran")) > 0 Then
            If Length(GrdTPV.GetValue("IDArticulo")) > 0 AndAlso Length(GrdTPV.GetValue("IDAlmacen")) > 0 AndAlso Nz(GrdTPV.GetValue("GestionStockPorLotes"), False) Then
                Dim oBop As New AlbaranVentaLote
                ' Reads any batches already stored for this sale line; what it finds decides which
                ' of the two dialogs opens.
                Dim tblLotes As DataTable = oBop.Filter(New NumberFilterItem("IDLineaAlbaran", GrdTPV.GetValue("IDLineaAlbaran")), Nothing, Nothing)
                ' If batches exist, a viewer or editor over those rows opens instead of the
                ' assignment dialog.
                If Not tblLotes Is Nothing AndAlso tblLotes.Rows.Count > 0 Then
                    Dim oDlg As New AlbaranVentaLoteUserDialog
                    With oDlg
                        .mArticulo = CStr(Nz(GrdTPV.GetValue("IDArticulo"), String.Empty))
                        .mAlmacen = CStr(Nz(GrdTPV.GetValue("IDAlmacen"), String.Empty))
                        .mDocumento = CStr(Me.CurrentRow("NAlbaran"))
                        .mTextoDocumento = "Albarán Nº. "
                        .Grid.DataSource = tblLotes
                        .ShowAllButtonVisible = False
                    End With
                    If oDlg.ShowDialog() = DialogResult.OK Then
                        ' Existing batches are only viewed or edited here; NumLotesAsignados is
                        ' set from the batches stored for the line after OK.
                        GrdTPV.SetValue("NumLotesAsignados", oBop.Filter(New NumberFilterItem("IDLineaAlbaran", GrdTPV.GetValue("IDLineaAlbaran")), Nothing, Nothing).Rows.Count)
                    End If
                Else
                    ' If no batches exist, the assignment dialog opens, limited to the line's
                    ' article and warehouse, with QServida as the quantity to spread across
                    ' batches.
                    Dim oDlgTPV As New frmLote()
                    With oDlgTPV
                        .IDArticulo = CStr(Nz(GrdTPV.GetValue("IDArticulo"), String.Empty))
                        .DescArticulo = CStr(Nz(GrdTPV.GetValue("DescArticulo"), String.Empty))
                        .IDAlmacen = CStr(Nz(GrdTPV.GetValue("IDAlmacen"), String.Empty))
                        .DescAlmacen = CStr(Nz(GrdTPV.GetValue("DescAlmacen"), String.Empty))
                        .CantidadAAsignar = CDbl(Nz(GrdTPV.GetValue("QServida"), 0))
                    End With
                    If oDlgTPV.ShowDialog = DialogResult.OK Then
                        If Not oDlgTPV.LotesAsignados Is Nothing AndAlso oDlgTPV.LotesAsignados.Count > 0 Then
                            ' The stored batches are read again and any found are deleted, so the
                            ' new assignment replaces them rather than adding to them. The same
                            ' table then serves as the schema for the new rows.
                            Dim tblLotesAbandonados As DataTable = oBop.Filter(New NumberFilterItem("IDLineaAlbaran", GrdTPV.GetValue("IDLineaAlbaran")), Nothing, Nothing)
                            If tblLotesAbandonados.Rows.Count > 0 Then
                                oBop.Delete(tblLotesAbandonados)
                            End If


                            For Each rwAsig As DataRow In oDlgTPV.LotesAsignados
                                ' AddNewForm is called once per batch to get a new IDLineaLote.
                                ' Only that ID is taken from the returned row.
                                Dim rwPl As DataRow = oBop.AddNewForm.Rows(0)
                                Dim rwNewL As DataRow = tblLotesAbandonados.NewRow
                                rwNewL("IDLineaLote") = rwPl("IDLineaLote")
                                rwNewL("IDLineaAlbaran") = GrdTPV.GetValue("IDLineaAlbaran")
                                rwNewL("Lote") = rwAsig("Lote")
                                rwNewL("Ubicacion") = rwAsig("Ubicacion")
                                ' The dialog's Cantidad is stored as QInterna. For example, two
                                ' batches of 3 and 2 for a QServida of 5 give two rows with
                                ' QInterna 3 and 2.
                                rwNewL("QInterna") = rwAsig("Cantidad")
                                tblLotesAbandonados.Rows.Add(rwNewL)
                            Next rwAsig
                            oBop.Update(tblLotesAbandonados)
                            ' The count shown on the line equals the number of batch rows just
                            ' saved, 2 in the example above.
                            GrdTPV.SetValue("NumLotesAsignados", tblLotesAbandonados.Rows.Count)
                        End If
                    End If
                End If
            End If
        Else
            ' Reached only when the current line has no IDLineaAlbaran.
            ExpertisApp.GenerateMessage("Debe guardar los cambios antes de asignar los Lotes.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Returns True when the sale must be blocked, which is the inverse of the local blnPermitido
    ''' flag. A LimiteVentaTPV of zero or less means no limit is applied.
    ''' </summary>
    Protected Overridable Function LimiteVentaSuperado() As Boolean
        Dim blnPermitido As Boolean = True

        If MyDataTPV.LimiteVentaTPV > 0 Then
            ' The displayed quantity is compared with the limit. With a limit of 1000 and a
            ' display of 1200, an unidentified client sets blnPermitido to False, shows the
            ' message and makes the function return True.
            If LblMainQuantity.Text > MyDataTPV.LimiteVentaTPV Then
                If Me.ClienteIdentificado Then
                    blnPermitido = True
                Else
                    blnPermitido = False
                End If
            Else
                blnPermitido = True
            End If
        End If

        If Not blnPermitido Then
            ' The limit is passed as the message argument.
            ExpertisApp.GenerateMessage("Ha superado el Límite de Venta permitido: |, debe identificar al Cliente.", MessageBoxButtons.OK, MessageBoxIcon.Information, MyDataTPV.LimiteVentaTPV)
        End If

        Return Not blnPermitido

    End Function

    ''' <summary>
    ''' Treats the client as identified if the sale has a loyalty card, or if its client or delivery
    ''' address differs from the default header row in MyDataTPV. If none of these holds, the
    ''' function returns False, the Boolean default.
    ''' </summary>
    Protected Overridable Function ClienteIdentificado() As Boolean
        If Length(CurrentRow("IDTarjetaFidelizacion")) > 0 Then
            Return True
        Else
            If Length(MyDataTPV.HeaderNewRow.Rows(0)("IDCliente")) > 0 Then
                ' If the client is still the default one, a non-zero address that differs from the
                ' default header's address still counts as identified.
                If MyDataTPV.HeaderNewRow.Rows(0)("IDCliente") = CurrentRow("IDCliente") AndAlso Nz(CurrentRow("IDDireccion"), 0) <> 0 AndAlso Nz(CurrentRow("IDDireccion"), 0) <> MyDataTPV.HeaderNewRow.Rows(0)("IDDireccion") Then
                    Return True
                Else
                    If MyDataTPV.HeaderNewRow.Rows(0)("IDCliente") <> CurrentRow("IDCliente") Then
                        Return True
                    End If
                End If
            End If
        End If

    End Function

#End Region

#Region " Eventos "

    ''' <summary>
    ''' Connection events are ignored while blnObviarConexion is True.
    ''' </summary>
    Private Sub connectionChecker_ConnectEvent(ByVal sender As Object, ByVal e As ConnectEventArgs) Handles mConex.ConnectEvent
        Dim c As ConnectionChecker = CType(sender, ConnectionChecker)
        If blnObviarConexion = False Then
            InvokeMethodConnectionState(e.IsConnected)
        End If

    End Sub

    ''' <summary>
    ''' Updates the connection icon. On a real change of state it can offer to restart the till in
    ''' the other mode by starting the shell executable from the configured folder and killing the
    ''' current process.
    ''' </summary>
    Private Sub InvokeMethodConnectionState(ByVal isConnected As Boolean)
        Dim shellPath As String = "Expertis.Engine.UI.Shell.exe"
        Dim blnOffline As Boolean
        ' ToggleConnected is set when the connection state actually changes. It is not reset in
        ' this method.
        If Not Connected = isConnected Then
            Connected = isConnected
            ToggleConnected = True
        End If

        If isConnected Then
            ' The image index selects the icon, and Tag keeps the state so the hover tooltip can
            ' read it.
            pcbConexion.Image = ImageListModos.Images(1)
            pcbConexion.Tag = ConectionImageIndex.Conectado
            ' Runs only when the connection comes back while this is the disconnected build and no
            ' earlier answer has set mLoading.
            If Not mLoading AndAlso ToggleConnected AndAlso MyDataTPV.TPVDESCONECTADO Then
                blnOffline = MessageBox.Show("Se ha recuperado la conexión con el Servidor. ¿Desea trabajar en modo Conectado?", _
                                             "Conexión recuperada", _
                                             MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes
                If blnOffline Then
                    Dim strExe As String
                    If Not PathsTPV Is Nothing AndAlso Length(PathsTPV.RemotePath) > 0 Then
                        Dim dir As String = PathsTPV.RemotePath
                        ' Adds a trailing backslash if needed, so "D:\Apps" becomes
                        ' "D:\Apps\Expertis.Engine.UI.Shell.exe".
                        If Not Strings.Right(dir, 1) = "\" Then
                            dir = dir & "\"
                        End If
                        strExe = dir & shellPath
                        Try

                            ' The current process is killed right after the new one starts. If
                            ' starting fails, it is still killed once the error has been shown.
                            Shell(strExe, AppWinStyle.MinimizedFocus)
                            Process.GetCurrentProcess.Kill()
                        Catch ex As Exception
                            MessageBox.Show("Se ha producido un error al Iniciar la aplicación en Modo Conectado. Revise la configuración.", _
                                            "Error de Configuración", _
                                            MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                            Process.GetCurrentProcess.Kill()
                        End Try
                    Else
                        MessageBox.Show("Revise el archivo de configuración del TPV desconectado.", "Error de Configuración", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        Process.GetCurrentProcess.Kill()
                    End If
                Else
                    ' Answering No sets mLoading, which stops any further prompt in either
                    ' direction, because both prompts require Not mLoading.
                    mLoading = True
                End If
            End If
        Else
            ' The image is set only if the image list has images, but the tag is always updated.
            If ImageListModos.Images.Count > 0 Then pcbConexion.Image = ImageListModos.Images(2)
            pcbConexion.Tag = ConectionImageIndex.Desconectado
            ' Runs when the connection is lost while this is the connected build. Every answer
            ' here ends the process: Yes starts the local shell and No closes the program after a
            ' message.
            If Not mLoading AndAlso ToggleConnected AndAlso Not MyDataTPV.TPVDESCONECTADO Then
                blnOffline = MessageBox.Show("Se ha perdido la conexión con el Servidor. ¿Desea trabajar en modo Desconectado?", _
                                             "Fallo en la Conexión", _
                                             MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes
                If blnOffline Then
                    Dim strExe As String
                    If Not PathsTPV Is Nothing AndAlso Length(PathsTPV.LocalPath) > 0 Then
                        Dim dir As String = PathsTPV.LocalPath
                        If Not Strings.Right(dir, 1) = "\" Then
                            dir = dir & "\"
                        End If
                        strExe = dir & shellPath
                        Try

                            Shell(strExe, AppWinStyle.MinimizedFocus)
                            Process.GetCurrentProcess.Kill()
                        Catch ex As Exception
                            MessageBox.Show("Se ha producido un error al Iniciar la aplicación en Modo Desconectado. Revise la configuración.", _
                                            "Error de Configuración", _
                                            MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                            Process.GetCurrentProcess.Kill()
                        End Try
                    Else
                        MessageBox.Show("Revise el archivo de configuración del TPV desconectado.", "Error de Configuración", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        Process.GetCurrentProcess.Kill()
                    End If
                Else
                    MessageBox.Show("Se cerrará Expertis.", "Fallo en la Conexión", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Process.GetCurrentProcess.Kill()
                End If
            End If
        End If
    End Sub

    Private Sub pcbConexion_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pcbConexion.MouseLeave
        Me.ttpConexion.Hide(CType(sender, IWin32Window))
    End Sub

    ''' <summary>
    ''' Chooses the tooltip from the integer in the icon's Tag. An empty Tag or a value other than
    ''' 0, 1 or 2 shows no tooltip.
    ''' </summary>
    Private Sub pcbConexion_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles pcbConexion.MouseHover

        If Length(pcbConexion.Tag) = 0 Then
            Exit Sub
        End If


        If CInt(pcbConexion.Tag) = 0 Then
            Me.ttpConexion.Show("Conexión", CType(sender, IWin32Window))
        ElseIf CInt(pcbConexion.Tag) = 1 Then
            Me.ttpConexion.Show("Conexión Establecida", CType(sender, IWin32Window))
        ElseIf CInt(pcbConexion.Tag) = 2 Then
            Me.ttpConexion.Show("No existe Conexión", CType(sender, IWin32Window))
        End If

    End Sub

    ''' <summary>
    ''' Skipped in the designer, where ActiveForm and the font setup are not run.
    ''' </summary>
    Protected Overridable Sub MntoTPV_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If Not Me.DesignMode Then
            ActiveForm()
            Me.ConfigureFonts()
        End If
    End Sub

    ''' <summary>
    ''' A key whose value equals a main button's Tag clicks that button. The BtnCliente shortcut is
    ''' checked afterwards. Every path returns False, the Boolean default, so the key is reported as
    ''' not handled here.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        For Each c As System.Windows.Forms.Control In FlowMainButtons.Controls
            ' Every control in FlowMainButtons is cast to UI.Button, so the panel is expected to
            ' hold only those buttons.
            If CType(c, UI.Button).Tag = keyData Then
                CType(c, UI.Button).PerformClick()
                Return False
            End If
        Next

        If keyData = BtnCliente.Tag Then
            BtnCliente.PerformClick()
        End If

    End Function

    ''' <summary>
    ''' Line business calls get the header row as context, with FechaAlbaran passed as Fecha.
    ''' </summary>
    Protected Overridable Sub MntoTPV_BusinessCalling(ByVal sender As Object, ByVal e As BusinessCallingEventArgs) Handles Me.BusinessCalling
        Select Case e.EntityName
            Case Me.GrdTPV.EntityName
                e.Data.Context = New BusinessData(Me.CurrentRow)
                e.Data.Context("Fecha") = Me.CurrentRow("FechaAlbaran")
                ' When a price is being entered, the PVP fields and their amounts are set to 0 in
                ' the data passed to the business call.
                If e.Data.NewData.ContainsKey("Precio") Then
                    e.Data.CurrentData("PVP") = 0
                    e.Data.CurrentData("PVPA") = 0
                    e.Data.CurrentData("PVPB") = 0
                    e.Data.CurrentData("ImportePVP") = 0
                    e.Data.CurrentData("ImportePVPA") = 0
                    e.Data.CurrentData("ImportePVPB") = 0
                End If
        End Select
    End Sub

    Protected Overridable Sub MntoTPV_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' mCerrarVentana lets the form close without any of the checks below.
        If mCerrarVentana Then Exit Sub

        ' The checks apply only to an editable sale opened without Params.
        If Not (Me.RecordsState = RecordsState.ReadOnly OrElse Me.Params IsNot Nothing) Then
            If GrdTPV.RowCount > 0 Then
                ' Payments for the current sale are read from vFrmTPVFormaPago. A sale that has
                ' lines but no payment rows cannot be closed.
                Dim tbVenta As DataTable = New DataEngine().Filter("vFrmTPVFormaPago", New FilterItem("IDAlbaran", FilterOperator.Equal, CurrentRow("IDAlbaran")), Nothing, Nothing, False, False)
                Dim tbLineas As DataTable = CType(GrdTPV.DataSource, DataTable)
                If tbVenta Is Nothing OrElse tbVenta.Rows.Count = 0 Then
                    ExpertisApp.GenerateMessage("Debe cobrar la venta actual para poder cerrar la ventana.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    e.Cancel = True
                Else
                    ' An unsaved new sale is cancelled and deleted before the final cash balance
                    ' dialog opens.
                    If Me.RecordsState = UI.RecordsState.AddNew Then
                        Me.Cancel.InvokeOnClick()
                        Me.Delete.InvokeOnClick()
                    End If

                    Dim oSaldoFinal As New frmSaldoFinalCajaTPV
                    oSaldoFinal.SelDataTPV = MyDataTPV
                    oSaldoFinal.ShowDialog()
                End If
            Else
                If Me.RecordsState = UI.RecordsState.AddNew Then
                    Me.Cancel.InvokeOnClick()
                    Me.Delete.InvokeOnClick()
                End If
                Dim oSaldoFinal As New frmSaldoFinalCajaTPV
                oSaldoFinal.SelDataTPV = MyDataTPV
                oSaldoFinal.ShowDialog()
            End If
        End If

        ' The connection handler is removed only when the close goes ahead, so a cancelled close
        ' keeps receiving connection events.
        If mConex IsNot Nothing AndAlso Not e.Cancel Then RemoveHandler mConex.ConnectEvent, AddressOf connectionChecker_ConnectEvent


    End Sub

    ''' <summary>
    ''' Holding Control shows the shortcut labels. The shortcuts themselves are run on KeyUp.
    ''' </summary>
    Protected Overridable Sub MntoTPV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Modifiers = System.Windows.Forms.Keys.Control Then
            AddHelpLabels()
        End If
    End Sub

    ''' <summary>
    ''' Runs on key release while Control is still held. The key is matched against the Tag of each
    ''' header button, BtnCliente, TxtCodigo, cboTarifa and GrdTPV, and each match runs its action.
    ''' </summary>
    Protected Overridable Sub MntoTPV_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.Modifiers = System.Windows.Forms.Keys.Control Then
            ClearHelpLabels()

            For Each c As System.Windows.Forms.Control In PnlInfoCab.Controls
                If TypeOf c Is UI.Button Then
                    If CType(c, UI.Button).Tag = e.KeyCode Then
                        CType(c, UI.Button).PerformClick()
                        Exit For
                    End If
                End If
            Next

            If CType(e.KeyCode, System.Windows.Forms.Keys) = BtnCliente.Tag Then
                BtnCliente.PerformClick()
            End If

            If CType(e.KeyCode, System.Windows.Forms.Keys) = TxtCodigo.Tag Then
                PosicionarArticuloIntro()
            End If

            If CType(e.KeyCode, System.Windows.Forms.Keys) = cboTarifa.Tag Then
                cboTarifa.Focus()
                cboTarifa.DroppedDown = True
            End If

            If CType(e.KeyCode, System.Windows.Forms.Keys) = GrdTPV.Tag Then
                PosicionarGrid()
            End If

        ElseIf e.KeyCode = System.Windows.Forms.Keys.ControlKey Then
            ClearHelpLabels()
        End If
    End Sub

    ''' <summary>
    ''' The form's load logic is run by a direct call to MntoTPV_Load instead of through
    ''' MyBase.OnLoad.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)

        MntoTPV_Load(Me, New System.EventArgs)

    End Sub

    ''' <summary>
    ''' Limits searches to today's sales in the till's management centre that have a seller
    ''' assigned.
    ''' </summary>
    Private Sub MntoTPV_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles Me.SetPredefinedFilter
        e.Filter.Add(New IsNullFilterItem("IDVendedor", False))
        e.Filter.Add("IDCentroGestion", FilterOperator.Equal, MyDataTPV.IDCentroGestion)
        e.Filter.Add("FechaAlbaran", FilterOperator.Equal, Today.Date)
    End Sub

#End Region

End Class
