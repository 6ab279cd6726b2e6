' Handles lot assignment for sales grid lines, the server-connection indicator and switching
' between connected and disconnected modes, and several grid and article-search events of the
' point-of-sale form. Lot assignment saves pending edits first, then either shows the lots already
' stored for the current delivery-note line or opens a picker whose choices replace them.
' Connection events from mConex pass to InvokeMethodConnectionState, which sets the indicator
' image and the Tag that the hover tooltip reads, and may start the shell from another path and
' end this process. Business-rule callbacks copy promotion values into fields before the promotion
' routines run. Option Compare Text makes string comparisons here, such as the trailing backslash
' check, case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.Constants

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.DatosAplicacion

Imports Cyrinex.Expertis.Business.TPV
Imports Janus.Windows
Imports Cyrinex.Expertis.Application.ERP.ControlCajaTickets
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Partial Public Class ControlVentas
    Inherits SimpleMnto

#Region " Atributos "

#Region "Relacionado con Códigos de Barra"
#End Region

#End Region

#Region " Promociones "

#End Region

    ''' <summary>
    ''' MostrarLotes is public, so the same flow can be reached without this button.
    ''' </summary>
    Private Sub btnLotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLotes.Click
        MostrarLotes()
    End Sub

    Public Sub MostrarLotes()
        ' An empty grid has no line to attach lots to.
        If GrdTPV.RowCount = 0 Then Exit Sub

        ' Edited or added rows are saved first, so that a new line receives its IDLineaAlbaran
        ' before any lot is linked to it.
        If RecordsState = RecordsState.Edited OrElse RecordsState = RecordsState.Added Then
            UpdateData(True)
        End If

        ' Even after the save, no current row or an empty IDLineaAlbaran means the line is not
        ' stored yet; Length of zero converts to False, so the user is told to save and nothing
        ' else happens.
        If CType(GrdTPV.Row, Integer) = -1 OrElse CType(Length(GrdTPV.Value("IDLineaAlbaran")), Boolean) = False Then
            ExpertisApp.GenerateMessage("Debe guardar los cambios antes de asignar los Lotes.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' A null GestionStockPorLotes is treated as not lot-managed.
        Dim GestionarPorLotes As Boolean = Nz(GrdTPV.Value("GestionStockPorLotes"), False)
        If Not GestionarPorLotes Then
            ExpertisApp.GenerateMessage("El Artículo {0} no lleva Gestión por Lotes.", MessageBoxButtons.OK, MessageBoxIcon.Information, Quoted(GrdTPV.Value("IDArticulo")))
            Exit Sub

        ElseIf Length(GrdTPV.Value("IDArticulo")) > 0 AndAlso Length(GrdTPV.Value("IDAlmacen")) > 0 AndAlso GestionarPorLotes Then
            Dim Bizz As New Business.Negocio.AlbaranVentaLote
            ' Lots already stored for this line are read first; whether any exist decides which
            ' dialog is shown.
            Dim dtLote As DataTable = Bizz.Filter(New NumberFilterItem("IDLineaAlbaran", GrdTPV.GetValue("IDLineaAlbaran")))

            If Not dtLote Is Nothing AndAlso dtLote.Rows.Count > 0 Then
                ' With stored lots, a review dialog shows them in its grid, tagged with the
                ' delivery-note number.
                Dim ff As AlbaranVentaLoteUserDialog = New AlbaranVentaLoteUserDialog
                ff.mArticulo = CType(GrdTPV.Value("IDArticulo") & String.Empty, String)
                ff.mAlmacen = CType(GrdTPV.Value("IDAlmacen") & String.Empty, String)
                ff.mDocumento = CurrentRow("NAlbaran")
                ff.mTextoDocumento = "Albarán Nº. "
                ff.Grid.DataSource = dtLote
                ff.ShowAllButtonVisible = False
                If ff.ShowDialog = DialogResult.OK Then
                    ' On OK the line's lot counter is set to the number of current rows in the
                    ' table shown by the dialog.
                    GrdTPV.Value("NumLotesAsignados") = dtLote.Select().Length
                End If
            Else
                ' Without stored lots, the picker receives article, warehouse and QServida as the
                ' quantity to spread; a null QServida becomes 0.
                Dim frmLote As New frmLote
                frmLote.IDArticulo = CType(GrdTPV.Value("IDArticulo") & String.Empty, String)
                frmLote.DescArticulo = CType(GrdTPV.Value("DescArticulo") & String.Empty, String)
                frmLote.IDAlmacen = CType(GrdTPV.Value("IDAlmacen") & String.Empty, String)
                frmLote.DescAlmacen = CType(GrdTPV.Value("DescAlmacen") & String.Empty, String)
                frmLote.CantidadAAsignar = CType(Nz(GrdTPV.Value("QServida"), 0), Double)

                If frmLote.ShowDialog = DialogResult.OK Then
                    If frmLote.LotesAsignados.Count > 0 Then
                        ' Any rows stored for the line are read again and deleted, so the chosen
                        ' lots replace rather than add to them.
                        Dim daLotes As DataTable = Bizz.Filter(New NumberFilterItem("IDLineaAlbaran", GrdTPV.GetValue("IDLineaAlbaran")))
                        If daLotes.Rows.Count > 0 Then Bizz.Delete(daLotes)

                        For Each drProx As DataRow In frmLote.LotesAsignados
                            ' Each picked lot takes a fresh row from AddNewForm, with Cantidad
                            ' mapped to QInterna, and is copied into daLotes with ImportRow so
                            ' that one Update writes them all.
                            Dim dr As DataRow = Bizz.AddNewForm.Rows(0)
                            dr("IDLineaAlbaran") = GrdTPV.GetValue("IDLineaAlbaran")
                            dr("Lote") = drProx.Item("Lote")
                            dr("Ubicacion") = drProx.Item("Ubicacion")
                            dr("QInterna") = drProx.Item("Cantidad")
                            daLotes.ImportRow(dr)
                        Next

                        Bizz.Update(daLotes)
                        ' The grid's lot counter is taken from the row count of the table just
                        ' saved.
                        Me.GrdTPV.SetValue("NumLotesAsignados", daLotes.Rows.Count)
                    End If
                End If
            End If
        Else
            ' A missing article or warehouse ends the method without any message.
            Exit Sub

        End If

    End Sub

#Region "TPV"

    Private Sub connectionChecker_ConnectEvent(ByVal sender As Object, ByVal e As ConnectEventArgs) Handles mConex.ConnectEvent
        Dim Watcher As ConnectionChecker = CType(sender, ConnectionChecker)
        ' Setting blnObviarConexion to True suppresses all handling of connection events.
        If blnObviarConexion = False Then
            InvokeMethodConnectionState(e.IsConnected)
        End If

    End Sub

    Private Sub InvokeMethodConnectionState(ByVal isConnected As Boolean)
        ' This name is appended to RemotePath or LocalPath to build the program launched on a mode
        ' switch.
        Dim mExeName As String = "Expertis.Engine.UI.Shell.exe"

        '-------------------------
        'Asigna el estado de conexión
        If Connected <> isConnected Then
            Connected = isConnected
            ToggleConnected = True
        End If

        '-----------------------------------
        'Se ha establecido conexión
        If isConnected Then
            'Muestra el semáforo en verde
            pcbConexion.Image = Me.ImageListModos.Images(1)
            ' The Tag keeps a ConectionImageIndex value that pcbConexion_MouseHover reads to
            ' choose its tooltip.
            pcbConexion.Tag = ConectionImageIndex.Conectado

            'Pregunta si quiere conectarse
            If Not mLoading AndAlso ToggleConnected AndAlso mblnTPVDESCONECTADO Then
                If MessageBox.Show("Se ha recuperado la conexión con el Servidor. ¿Desea trabajar en modo Conectado?", _
                    "Conexión recuperada", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                    '----------------------------------
                    'Lanza el programa de Ventas en Modo Conectado
                    If Not (PathsTPV Is Nothing) AndAlso Length(PathsTPV.RemotePath) > 0 Then
                        Dim mCadena As String = PathsTPV.RemotePath
                        ' A path without a trailing backslash gets one, so the result is always
                        ' the folder followed by a backslash and the program name.
                        If Strings.Right(mCadena, 1) <> "\" Then mCadena &= "\"
                        mCadena = mCadena & mExeName

                        Try
                            ' Shell with Wait set to False starts the new instance without
                            ' waiting; this process is then killed, so every outcome of answering
                            ' Yes ends this instance, whether the launch succeeds, fails, or the
                            ' path is missing.
                            Call Shell(mCadena, AppWinStyle.MinimizedFocus, False)
                            System.Diagnostics.Process.GetCurrentProcess().Kill()
                        Catch ex As Exception
                            MessageBox.Show("Se ha producido un error al Iniciar la aplicación en Modo Conectado. Revise la configuración.", "Error de Configuración", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            System.Diagnostics.Process.GetCurrentProcess().Kill()
                        End Try
                    Else
                        MessageBox.Show("Revise el archivo de configuración del TPV desconectado.", "Error de Configuración", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        System.Diagnostics.Process.GetCurrentProcess().Kill()
                    End If
                Else
                    ' Declining sets mLoading, which blocks further prompts in both branches.
                    mLoading = True

                End If
            End If

            '-----------------------------------
            'NO se ha establecido conexión
        Else
            ' The image is only assigned when the list holds images; the Tag is set regardless.
            If ImageListModos.Images.Count > 0 Then pcbConexion.Image = Me.ImageListModos.Images(2)
            pcbConexion.Tag = ConectionImageIndex.Desconectado

            'Pregunta si quiere desconectarse
            If Not mLoading AndAlso ToggleConnected AndAlso Not mblnTPVDESCONECTADO Then
                If MessageBox.Show("Se ha perdido la conexión con el Servidor. ¿Desea trabajar en modo Desconectado?", _
                    "Fallo en la Conexión", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    '----------------------------------
                    'Lanza el programa de Ventas en Modo Desconectado
                    If Not (PathsTPV Is Nothing) AndAlso Length(PathsTPV.LocalPath) > 0 Then
                        Dim mCadena As String = PathsTPV.LocalPath
                        If Strings.Right(mCadena, 1) <> "\" Then mCadena &= "\"
                        mCadena = mCadena & mExeName

                        Try
                            Call Shell(mCadena, AppWinStyle.MinimizedFocus, False)
                            System.Diagnostics.Process.GetCurrentProcess().Kill()
                        Catch ex As Exception
                            MessageBox.Show("Se ha producido un error al Iniciar la aplicación en Modo Desconectado. Revise la configuración.", "Error de Configuración", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            System.Diagnostics.Process.GetCurrentProcess().Kill()
                        End Try
                    Else
                        MessageBox.Show("Revise el archivo de configuración del TPV desconectado.", "Error de Configuración", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        System.Diagnostics.Process.GetCurrentProcess().Kill()
                    End If
                Else
                    ' Unlike the connected branch, declining here also closes the application.
                    MessageBox.Show("Se cerrará Expertis.", "Fallo en la Conexión", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    System.Diagnostics.Process.GetCurrentProcess().Kill()

                End If
            End If
        End If

    End Sub

    Private Sub pcbConexion_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles pcbConexion.MouseLeave

        Me.ttpConexion.Hide(sender)

    End Sub

    Private Sub pcbConexion_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles pcbConexion.MouseHover

        ' An empty Tag means no state has been recorded yet, so CInt is not attempted.
        If Length(pcbConexion.Tag) = 0 Then Exit Sub

        ' Each ConectionImageIndex value in the Tag maps to its own tooltip text; any other value
        ' shows nothing.
        If CInt(pcbConexion.Tag) = ConectionImageIndex.Desconectado Then
            ttpConexion.Show("Conexión", CType(sender, IWin32Window))
        ElseIf CInt(pcbConexion.Tag) = ConectionImageIndex.Conectado Then
            ttpConexion.Show("Conexión Establecida", CType(sender, IWin32Window))
        ElseIf CInt(pcbConexion.Tag) = ConectionImageIndex.SinConexion Then
            ttpConexion.Show("No existe Conexión", CType(sender, IWin32Window))
        End If
    End Sub

#End Region

    Private Sub GrdTPV_TabIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdTPV.TabIndexChanged
        ' Acts only on the PVP or PrecioA column when the current row is -1; the row moves to 0
        ' and back, so the grid goes through a row change yet ends at -1.
        If Me.GrdTPV.Col = Me.GrdTPV.Columns("PVP").Index OrElse Me.GrdTPV.Col = Me.GrdTPV.Columns("PrecioA").Index Then
            If Me.GrdTPV.Row = -1 Then
                Me.GrdTPV.Row += 1
                Me.GrdTPV.Row = -1
            End If
        End If
    End Sub

    Private Sub MyAdvArt_NotInList(ByVal sender As System.Object, ByVal e As NotInListEventArgs) Handles MyAdvArt.NotInList
        ' An unknown code clears the pending barcode, and the event is marked handled without
        ' being cancelled.
        Me.CodeBar = String.Empty
        e.Handled = True
        e.Cancel = False
    End Sub

    Private Sub MyAdvArt_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles MyAdvArt.SelectionChanged
        If Not e.Selected Is Nothing AndAlso e.Selected.Rows.Count > 0 Then
            ' The first selected row's IDArticulo goes through the grid's business rules with the
            ' cell's current value as the previous one; an empty selection passes an empty string
            ' instead.
            GrdTPV.InvokeBusinessRules("IDArticulo", e.Selected.Rows(0)("IDArticulo"), CType(GrdTPV.Value("IDArticulo"), String))
        Else
            GrdTPV.InvokeBusinessRules("IDArticulo", String.Empty, CType(GrdTPV.Value("IDArticulo"), String))
        End If

    End Sub

    Private Sub MyAdvArt_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles MyAdvArt.SetPredefinedFilter
        ' The search only offers articles that are both active and enabled for sale.
        e.Filter.Add("Activo", FilterOperator.Equal, True)
        e.Filter.Add("Venta", FilterOperator.Equal, True)
    End Sub

    Private Sub GrdTPV_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GrdTPV.ColumnButtonClick
        Select Case e.Column.Key
            Case "IDArticulo"
                ' The button on the IDArticulo column opens the article search.
                MyAdvArt.Open()
        End Select
    End Sub

    Private Sub ControlVentas_BusinessCalled(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCalledEventArgs) Handles Me.BusinessCalled
        If e.EntityName = GrdTPV.EntityName Then
            ' Each promotion field is updated only when the rules' output has its key; a null
            ' value becomes -1, and a missing key leaves the field unchanged.
            If e.Data.ContainsKey("IDPromocionLinea") Then
                mIDPromocionLinea = Nz(e.Data.Item("IDPromocionLinea"), -1)
            End If
            If e.Data.ContainsKey("QRegaloPromocion") Then
                mQRegaloPromocion = Nz(e.Data.Item("QRegaloPromocion"), -1)
            End If
            If e.Data.ContainsKey("IDArticuloPromocion") Then
                mIDArticuloPromocion = Nz(e.Data.Item("IDArticuloPromocion"), -1)
            End If

            ' Promotions are evaluated again only for a real row whose current column is QServida,
            ' with Promociones running before ComprobarEstadosPromocion.
            If GrdTPV.Row <> -1 AndAlso GrdTPV.Col = Me.GrdTPV.Columns("QServida").Index Then
                Promociones()
                ComprobarEstadosPromocion()
            End If
        End If

    End Sub

End Class
