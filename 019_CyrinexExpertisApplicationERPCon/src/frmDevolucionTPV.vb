' Runs a modal point-of-sale return dialog: the caller sets the client, optional current albarán,
' DataTPV and the sales-lines flag, then the user types or searches a ticket number.
' CargarDevolucion loads that ticket's lines into the grid with an added CantidadDevol quantity
' and a Check flag. The user ticks lines and adjusts quantities through the grid or the on-screen
' number pad. FocusedControl decides whether pad keys go to the ticket box or the quantity box.
' CheckSaveData validates any full return through CheckDevolCompleta, copies the ticked rows plus
' related comment lines into DtDevolucion, and closes with OK. Option Compare Text makes the
' string comparisons below (button tags, column keys, client codes) case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Public Class frmDevolucionTPV

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Result table, written only by CheckSaveData just before the OK close and read back through
    ''' Devoluciones; it stays Nothing when the dialog is cancelled.
    ''' </summary>
    Public DtDevolucion As DataTable
    ''' <summary>
    ''' When non-zero, AbrirBusquedaTicket excludes this albarán from the search results; Nothing
    ''' and 0 both mean no exclusion, because Nz maps Nothing to 0.
    ''' </summary>
    Public mIDAlbaran As Nullable(Of Integer)
    ''' <summary>
    ''' Client code used as a filter by both the direct load and the search, and shown in the
    ''' not-found label.
    ''' </summary>
    Public MIDCliente As String
    Public Property IDAlbaran() As Nullable(Of Integer)
        Get
            Return mIDAlbaran
        End Get
        Set(ByVal Value As Nullable(Of Integer))
            mIDAlbaran = Value
        End Set
    End Property
    Public WriteOnly Property IDCliente() As String
        Set(ByVal Value As String)
            MIDCliente = Value
        End Set
    End Property
    ''' <summary>
    ''' CheckDevolCompleta reads HeaderNewRow(0)("IDCliente") from this object and writes
    ''' IDContadorFacturaVentaTPV to it, and CheckSaveData writes MFormasPagoDevolTPV, so it must be
    ''' assigned before the user can accept.
    ''' </summary>
    Public mSelDataTPV As DataTPV
    Public Property SelDataTPV() As DataTPV
        Get
            Return mSelDataTPV
        End Get
        Set(ByVal Value As DataTPV)
            mSelDataTPV = Value
        End Set
    End Property
    ''' <summary>
    ''' When True, a full return is refused in ChkDevolCompleta_CheckedChanged and the checkbox is
    ''' forced back off.
    ''' </summary>
    Protected MBlnHayLineas As Boolean = False
    Public WriteOnly Property HayLineasVenta() As Boolean
        Set(ByVal Value As Boolean)
            MBlnHayLineas = Value
        End Set
    End Property
    ''' <summary>
    ''' Filled only by the search dialog, so a ticket typed by hand leaves this empty or holding an
    ''' earlier search; CheckDevolCompleta compares its first row's client.
    ''' </summary>
    Protected MDtBusqueda As New DataTable
    ''' <summary>
    ''' True sends number-pad input to TxtTicket, False sends it to TxtInputData; it is set True
    ''' when TxtTicket gains focus and False when a CantidadDevol cell starts editing.
    ''' </summary>
    Protected FocusedControl As Boolean = True
    Public ReadOnly Property DevolucionCompleta() As Boolean
        Get
            Return Me.ChkDevolCompleta.Checked
        End Get
    End Property
    Public ReadOnly Property Observaciones() As String
        Get
            Return Me.TxtObservaciones.Text
        End Get
    End Property
    Public ReadOnly Property Devoluciones() As DataTable
        Get
            Return DtDevolucion
        End Get
    End Property
    Protected Overridable Sub CargarDevolucion()
        ' Query keeps lines of the typed ticket number for the current client that are not gifts,
        ' and filters on the null state of IDLineaAlbaranDevolucion and IDTPV.
        Dim f As New Filter
        f.Add("NAlbaran", Me.TxtTicket.Text)
        f.Add(New BooleanFilterItem("Regalo", False))
        f.Add(New IsNullFilterItem("IDLineaAlbaranDevolucion", True))
        f.Add(New IsNullFilterItem("IDTPV", False))
        f.Add("IDCliente", MIDCliente)
        Dim dt As DataTable = New DataEngine().Filter("vFrmMntoTPVAlbaranVentaDevolucion", f)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            ' A successful load removes the label left by an earlier failed lookup.
            If Me.FrmArticulos.Controls.ContainsKey("Error") Then
                QuitarEtiqueta(Me.FrmArticulos.Controls("Error"))
            End If
            ' Extra columns are added client-side; each row starts with the full served quantity
            ' (QServida 3 gives CantidadDevol 3) but unticked.
            dt.Columns.Add("CantidadDevol", GetType(Double))
            dt.Columns.Add("Check", GetType(Boolean))
            For Each r As DataRow In dt.Select
                r("CantidadDevol") = r("QServida")
                r("Check") = False
            Next
            ' Committing here keeps the initial CantidadDevol and Check values from appearing as
            ' pending edits.
            dt.AcceptChanges()
            Me.GrdArticulos.AddCheckColumnToDataSource(dt)
            Me.GrdArticulos.DataSource = dt
            ' If the box was ticked, this fires CheckedChanged, which zeroes every CantidadDevol;
            ' if it was already unticked, no event fires and the prefilled quantities stay.
            Me.ChkDevolCompleta.Checked = False
        Else
            Me.GrdArticulos.DataSource = Nothing
            ' The label is created only once and found again by its Name "Error", so repeated
            ' failed lookups do not stack labels.
            If Not Me.FrmArticulos.Controls.ContainsKey("Error") Then
                Dim lb = New Label
                Dim f1 = New Font("Verdana", 12, FontStyle.Bold)
                lb.Font = f1
                lb.ForeColor = Color.LightBlue
                lb.TextAlign = ContentAlignment.MiddleCenter
                lb.Name = "Error"
                lb.Text = "No tiene artículos el Ticket Seleccionado," & vbCrLf & "o bien, el ticket introducido no existe," & vbCrLf & "o bien, el ticket introducido no es del cliente actual: " & Me.MIDCliente & "."
                lb.Dock = DockStyle.Fill
                lb.AutoSize = False
                Me.FrmArticulos.Controls.Add(lb)
                Me.FrmArticulos.Controls("Error").BringToFront()
                Me.ChkDevolCompleta.Checked = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens the ticket search limited to the current client's albaranes with the TPV filter, and
    ''' then loads the chosen ticket through the same path as a typed entry.
    ''' </summary>
    Protected Overridable Sub AbrirBusquedaTicket()
        Dim oInfoBuscador As New BuscadorTPV
        oInfoBuscador.EntityName = "AlbaranVentaCabecera"
        oInfoBuscador.ViewName = "frmMntoAlbaranVenta"
        Dim colGridCols As New Generic.List(Of DataGrdColInfo)
        colGridCols.Add(New DataGrdColInfo("IDAlbaran", "Albaran", 150, False))
        colGridCols.Add(New DataGrdColInfo("NAlbaran", "Ticket", 150))
        colGridCols.Add(New DataGrdColInfo("IDCliente", "Cliente", 150))
        colGridCols.Add(New DataGrdColInfo("DescCliente", "Desc. Cliente", 300))
        oInfoBuscador.GridCols = colGridCols
        Dim lstFindCols As New Generic.List(Of String)
        lstFindCols.Add("IDAlbaran")
        lstFindCols.Add("NAlbaran")
        lstFindCols.Add("IDCliente")
        lstFindCols.Add("DescCliente")
        oInfoBuscador.FindCols = lstFindCols
        oInfoBuscador.CampoReferencia = "IDAlbaran"
        Dim f As New Filter
        ' For example, with mIDAlbaran 42 the search hides albarán 42; with Nothing or 0 no
        ' exclusion is added.
        If Nz(mIDAlbaran, 0) <> 0 Then
            f.Add(New NumberFilterItem("IDAlbaran", FilterOperator.NotEqual, mIDAlbaran))
        End If
        f.Add("IDCliente", FilterOperator.Equal, MIDCliente)
        f.Add(New IsNullFilterItem("IDTPV", False))
        oInfoBuscador.FilterResult = f
        If oInfoBuscador.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Dim dt As DataTable = oInfoBuscador.Resultado
            ' Only the first result row is used: its NAlbaran goes into TxtTicket and the whole
            ' result is kept for the client check.
            Me.TxtTicket.Text = dt.Rows(0)("NAlbaran")
            MDtBusqueda = dt
            ' CargarDevolucion filters again by ticket number and MIDCliente, so the grid shows
            ' only what that filter accepts.
            CargarDevolucion()
        End If
    End Sub
    ''' <summary>
    ''' Returns True at once when no full return is requested. A full return needs observations, and
    ''' then picks the credit-note counter into SelDataTPV. When the searched ticket's client
    ''' differs from the sale header's client, that client's IDContadorAbono is used if set,
    ''' otherwise the header client's. If a client lookup returns no row, the function ends without
    ''' a Return and yields False with no message.
    ''' </summary>
    Protected Overridable Function CheckDevolCompleta() As Boolean
        If ChkDevolCompleta.Checked Then
            If Length(Me.TxtObservaciones.Text) > 0 Then
                Dim dtCliNuevo As DataTable
                Dim oCliNuevo As New Cliente
                Dim dtCliCab As DataTable
                ' The client codes are compared under Option Compare Text, so codes that differ
                ' only in case count as the same client.
                If MDtBusqueda.Rows.Count > 0 AndAlso MDtBusqueda.Rows(0)("IDCliente") <> Me.SelDataTPV.HeaderNewRow(0)("IDCliente") Then
                    dtCliCab = oCliNuevo.SelOnPrimaryKey(MDtBusqueda.Rows(0)("IDCliente"))
                    If Not dtCliCab Is Nothing AndAlso dtCliCab.Rows.Count > 0 Then
                        If Length(dtCliCab.Rows(0)("IDContadorAbono")) > 0 Then
                            Me.mSelDataTPV.IDContadorFacturaVentaTPV = dtCliCab.Rows(0)("IDContadorAbono")
                            Return True
                        Else
                            dtCliNuevo = oCliNuevo.SelOnPrimaryKey(mSelDataTPV.HeaderNewRow(0)("IDCliente"))
                            If Not dtCliNuevo Is Nothing AndAlso dtCliNuevo.Rows.Count > 0 Then
                                If Length(dtCliNuevo.Rows(0)("IDContadorAbono")) > 0 Then
                                    Me.mSelDataTPV.IDContadorFacturaVentaTPV = dtCliNuevo.Rows(0)("IDContadorAbono")
                                    Return True
                                Else
                                    ExpertisApp.GenerateMessage("No se ha definido un contador de abonos para el cliente: |", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, mSelDataTPV.HeaderNewRow(0)("IDCliente"))
                                    Return False
                                End If
                            End If
                        End If
                    End If
                Else
                    dtCliNuevo = oCliNuevo.SelOnPrimaryKey(mSelDataTPV.HeaderNewRow(0)("IDCliente"))
                    If Not dtCliNuevo Is Nothing AndAlso dtCliNuevo.Rows.Count > 0 Then
                        If Length(dtCliNuevo.Rows(0)("IDContadorAbono")) > 0 Then
                            Me.mSelDataTPV.IDContadorFacturaVentaTPV = dtCliNuevo.Rows(0)("IDContadorAbono")
                            Return True
                        Else
                            ExpertisApp.GenerateMessage("No se ha definido un contador de abonos para el cliente: |", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, mSelDataTPV.HeaderNewRow(0)("IDCliente"))
                            Return False
                        End If
                    End If
                End If
            Else
                ExpertisApp.GenerateMessage("No se han insertado obvservaciones para la devolución completa.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Saves only when CheckDevolCompleta passes and at least one row is ticked; otherwise the
    ''' dialog stays open.
    ''' </summary>
    Protected Overridable Sub CheckSaveData()
        If CheckDevolCompleta() Then
            Dim dtFT As DataTable = Me.GrdArticulos.DataSource
            Dim r() As DataRow = dtFT.Select("Check = 1")
            If r.Length > 0 Then
                Dim _Fil As New Filter
                ' Payment forms are loaded for the first grid row's IDAlbaran, whichever rows are
                ' ticked.
                _Fil.Add("IDAlbaran", FilterOperator.Equal, dtFT.Rows(0).Item("IDAlbaran"))
                Dim dtF As DataTable = (New DataEngine).Filter("vFrmTPVAlbaranFormaPago", _Fil)
                mSelDataTPV.MFormasPagoDevolTPV = dtF
                ' Clone copies only the schema, and ItemArray then carries each ticked row's
                ' edited CantidadDevol into the result.
                Dim dt As DataTable = dtFT.Clone
                Dim clavesComentario As New Generic.List(Of String)
                For Each d As DataRow In r
                    dt.Rows.Add(d.ItemArray)
                    ' For each checked line, comment-type lines of the same ticket, order and
                    ' tax type with no parent line are added as gift rows. Lines for an order
                    ' and tax type already handled are added only once.
                    Dim clave As String = Nz(d("IDPedido"), "") & "|" & Nz(d("IDTipoIVA"), "")
                    Dim f As New Filter
                    f.Add("IDAlbaran", FilterOperator.Equal, d("IDAlbaran"))
                    f.Add("IDPedido", FilterOperator.Equal, d("IDPedido"))
                    f.Add("TipoLineaAlbaran", FilterOperator.Equal, enumavlTipoLineaAlbaran.Comentario)
                    f.Add("IDTipoIVA", FilterOperator.Equal, d("IDTipoIVA"))
                    f.Add(New IsNullFilterItem("IDLineaPadre"))
                    Dim dtl = (New AlbaranVentaLinea).Filter(f)
                    If Not dtl Is Nothing AndAlso dtl.Rows.Count > 0 AndAlso Not clavesComentario.Contains(clave) Then
                        clavesComentario.Add(clave)
                        For Each rr As DataRow In dtl.Select
                            Dim ra As DataRow = dt.NewRow
                            ' Only columns present in both tables are copied, so grid-only columns
                            ' such as Check stay empty on these added rows.
                            For Each col As DataColumn In d.Table.Columns
                                If dtl.Columns.Contains(col.ColumnName) Then
                                    ra(col.ColumnName) = rr(col.ColumnName)
                                End If
                            Next
                            ' A comment line with QServida 1 is added with CantidadDevol 1 and
                            ' Regalo True.
                            ra("CantidadDevol") = ra("QServida")
                            ra("Regalo") = True
                            dt.Rows.Add(ra)
                        Next
                    End If
                Next
                Me.DtDevolucion = dt
                ' Setting DialogResult on the modal form closes it, and the caller then reads
                ' Devoluciones.
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                ExpertisApp.GenerateMessage("No se ha seleccionado ningún registro.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If

    End Sub

    Private Sub BtnTicket_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnTicket.Click
        AbrirBusquedaTicket()
    End Sub

    ''' <summary>
    ''' A double-click saves the whole ticked selection, not just the clicked row.
    ''' </summary>
    Private Sub GrdArticulos_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdArticulos.DoubleClick
        If Me.GrdArticulos.RecordCount > 0 AndAlso Me.GrdArticulos.Row <> -1 Then
            CheckSaveData()
        End If
    End Sub

    Private Sub GrdArticulos_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles GrdArticulos.UpdatingCell
        Select Case e.Column.Key
            Case "CantidadDevol"
                ' For example, with QServida 5, entering 6, 0 or -1 is cancelled and the old value
                ' kept, while 2.5 is accepted.
                If e.Value > Me.GrdArticulos.GetValue("QServida") Then
                    ExpertisApp.GenerateMessage("No se puede devolver más cantidad en esta línea.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    e.Cancel = True
                ElseIf e.Value <= 0 Then
                    ExpertisApp.GenerateMessage("No se puede devolver cantidad 0 o menor que 0.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    e.Cancel = True
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Editing a quantity ticks its row. Ticking a row sets its full quantity and does the same to
    ''' every other row with the same non-empty IDPedido; unticking zeroes them. With rows A, B and
    ''' C on orders 7, 7 and 9, ticking A also ticks B and leaves C alone.
    ''' </summary>
    Private Sub GrdArticulos_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GrdArticulos.CellUpdated
        Select Case e.Column.Key
            Case "CantidadDevol"
                Me.GrdArticulos.SetValue("Check", True)
            Case "Check"
                If Me.GrdArticulos.GetValue("Check") = True Then
                    Me.GrdArticulos.SetValue("CantidadDevol", Me.GrdArticulos.GetValue("QServida"))
                    ' Rows with no IDPedido neither spread their tick to other rows nor receive
                    ' one.
                    If Length(Me.GrdArticulos.GetValue("IDPedido")) > 0 Then
                        For Each row As Janus.Windows.GridEX.GridEXRow In Me.GrdArticulos.GetRows
                            If Length(row.Cells("IDPedido").Value) > 0 Then
                                If row.Cells("IDLineaAlbaran").Value <> Me.GrdArticulos.GetValue("IDLineaAlbaran") AndAlso row.Cells("IDPedido").Value = Nz(Me.GrdArticulos.GetValue("IDPedido"), 0) Then
                                    ' Each cell change is made inside an edit so the row's Check
                                    ' and CantidadDevol are committed together.
                                    row.BeginEdit()
                                    row.Cells("Check").Value = True
                                    row.Cells("CantidadDevol").Value = row.Cells("QServida").Value
                                    row.EndEdit()
                                End If
                            End If
                        Next
                    End If
                Else
                    Me.GrdArticulos.SetValue("CantidadDevol", 0)
                    If Length(Me.GrdArticulos.GetValue("IDPedido")) > 0 Then
                        For Each row As Janus.Windows.GridEX.GridEXRow In Me.GrdArticulos.GetRows
                            If Length(row.Cells("IDPedido").Value) > 0 Then
                                If row.Cells("IDLineaAlbaran").Value <> Me.GrdArticulos.GetValue("IDLineaAlbaran") AndAlso row.Cells("IDPedido").Value = Nz(Me.GrdArticulos.GetValue("IDPedido"), 0) Then
                                    row.BeginEdit()
                                    row.Cells("Check").Value = False
                                    row.Cells("CantidadDevol").Value = 0
                                    row.EndEdit()
                                End If
                            End If
                        Next
                    End If
                End If
        End Select
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Releasing Ctrl removes the help labels that KeyDown overlaid on the buttons, the ticket box
    ''' and the grid.
    ''' </summary>
    Protected Overridable Sub frmDevolucionTPV_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.ControlKey Then
            For Each ct As Windows.Forms.Control In FrmTicket.Controls
                If TypeOf ct Is Button Then
                    If ct.Controls.Count > 0 Then QuitarEtiquetas(ct)
                End If
            Next
            If TxtTicket.Controls.Count > 0 Then QuitarEtiquetas(TxtTicket)
            If GrdArticulos.Controls.Count > 0 Then
                For Each ct As Windows.Forms.Control In GrdArticulos.Controls
                    ' At most one label is removed from the grid, matching the single one KeyDown
                    ' adds; leaving the loop right after Remove avoids going on through a
                    ' collection that has just changed.
                    If TypeOf ct Is Label Then
                        GrdArticulos.Controls.Remove(ct)
                        QuitarEtiqueta(ct)
                        Exit For
                    End If
                Next
            End If
        End If
    End Sub

    Private Sub TxtTicket_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTicket.GotFocus
        FocusedControl = True
    End Sub

    ''' <summary>
    ''' Enter or Tab loads the ticket only when some text was typed.
    ''' </summary>
    Private Sub TxtTicket_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTicket.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Tab
                If Length(Me.TxtTicket.Text) > 0 Then
                    CargarDevolucion()
                End If
        End Select
    End Sub
    ''' <summary>
    ''' While Ctrl is the only modifier held, help labels showing each button's ToolTipText and the
    ''' AccessibleDescription of the ticket box and grid are overlaid. Each one is added only if
    ''' none is present, so key repeat does not stack them. The function keys are handled with or
    ''' without Ctrl.
    ''' </summary>
    Protected Overridable Sub frmDevolucionTPV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Modifiers = Keys.Control Then
            For Each ct As Windows.Forms.Control In Me.FrmTicket.Controls
                If TypeOf ct Is Button Then
                    If ct.Controls.Count = 0 Then
                        Dim lb As New Label
                        ct.Controls.Add(lb)
                        lb.Text = CType(ct, Button).ToolTipText
                        lb.Font = New Font("Verdana", 14, FontStyle.Bold)
                        lb.BackColor = Color.White
                        lb.BorderStyle = BorderStyle.FixedSingle
                        ' Centres the label: a button 120 wide with a label 100 wide gives x =
                        ' Math.Round(60 - 50) = 10.
                        lb.Location = New System.Drawing.Point(CType(Math.Round(ct.Width / 2 - lb.Width / 2), Integer), CType(Math.Round(ct.Height / 2 - lb.Height / 2), Integer))
                        lb.BringToFront()
                    End If
                End If
            Next
            If Me.TxtTicket.Controls.Count = 0 Then
                Dim lb As New Label
                Me.TxtTicket.Controls.Add(lb)
                lb.Text = Me.TxtTicket.AccessibleDescription
                lb.Font = New Font("Verdana", 14, FontStyle.Bold)
                lb.BackColor = Color.White
                lb.BorderStyle = BorderStyle.FixedSingle
                lb.Location = New System.Drawing.Point(CType(Math.Round(Me.TxtTicket.Width / 2 - lb.Width / 2), Integer), CType(Math.Round(Me.TxtTicket.Height / 2 - lb.Height / 2), Integer))
                lb.BringToFront()
            End If

            Dim bln As Boolean = False
            For Each ct As Windows.Forms.Control In Me.GrdArticulos.Controls
                If TypeOf ct Is Label Then
                    bln = True
                    Exit For
                End If
            Next
            If Not bln Then
                Dim lb As New Label
                Me.GrdArticulos.Controls.Add(lb)
                lb.Text = Me.GrdArticulos.AccessibleDescription
                lb.Font = New Font("Verdana", 30, FontStyle.Bold)
                lb.BackColor = Color.White
                lb.BorderStyle = BorderStyle.FixedSingle
                lb.Location = New System.Drawing.Point(CType(Math.Round(Me.GrdArticulos.Width / 2 - lb.Width / 2), Integer), CType(Math.Round(Me.GrdArticulos.Height / 2 - lb.Height / 2), Integer))
                lb.BringToFront()
            End If
        End If
        Select Case e.KeyCode
            ' F1 returns to ticket entry and clears the quantity box, F2 opens the search, F3
            ' moves to the first grid row, Escape and F12 cancel, and F11 acts as the pad's
            ' accept-data key.
            Case Keys.F1
                Me.TxtTicket.Focus()
                Me.TxtInputData.Text = String.Empty
            Case Keys.F2
                AbrirBusquedaTicket()
            Case Keys.F3
                If Me.GrdArticulos.RowCount > 0 Then
                    Me.GrdArticulos.Focus()
                    Me.GrdArticulos.Row = 0
                    Me.GrdArticulos.Col = 1
                    Me.TxtInputData.Text = String.Empty
                End If
            Case Keys.Escape
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Case Keys.F11
                Me.BtnAceptarDatos.PerformClick()
            Case Keys.F12
                Me.BtnSalir.PerformClick()
        End Select
    End Sub

    ''' <summary>
    ''' One handler serves every pad button, told apart by Tag: digits append, "C" deletes the last
    ''' character, "CE" clears, "ACEPTARDATOS" loads a ticket or applies a quantity, and "ACEPTAR"
    ''' saves.
    ''' </summary>
    Private Sub BtnNumPad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNum0.Click, BtnAceptarDatos.Click, _
BtnNum1.Click, BtnNum2.Click, BtnAceptar.Click, BtnNum3.Click, BtnClearE.Click, BtnNum4.Click, BtnClear.Click, BtnNum5.Click, BtnNum6.Click, _
BtnNum7.Click, BtnNum8.Click, BtnNum9.Click
        Dim s As Object = CType(sender, Button).Tag
        ' This double negation is True exactly when the tag is one of the digits "0" to "9".
        If Not (Not s = "1" AndAlso Not s = "2" AndAlso Not s = "3" AndAlso Not s = "4" AndAlso Not s = "5" AndAlso Not s = "6" AndAlso Not s = "7" AndAlso Not s = "8" AndAlso Not s = "9" AndAlso Not s = "0") Then
            If FocusedControl Then
                ' Se modifica el texto del TxtTicket.
                Me.TxtTicket.Text &= CType(sender, Button).Tag
                Me.TxtTicket.Focus()
            Else
                ' Se modifica el texto del TxtInputData.
                Me.TxtInputData.Focus()
                Me.TxtInputData.Text &= CType(sender, Button).Tag
            End If
        Else
            If s = "C" Then
                If FocusedControl Then ' Se modifica el texto del TxtTicket.
                    ' Deletes one character, so "123" becomes "12"; an empty box is left as it is.
                    If Me.TxtTicket.Text.Length > 0 Then Me.TxtTicket.Text = Strings.Left(Me.TxtTicket.Text, Me.TxtTicket.Text.Length - 1)
                    Me.TxtTicket.Focus()
                Else
                    Me.TxtInputData.Focus()
                    If Me.TxtInputData.Text.Length > 0 Then Me.TxtInputData.Text = Strings.Left(Me.TxtInputData.Text, Me.TxtInputData.Text.Length - 1)
                End If
            ElseIf s = "CE" Then
                If FocusedControl Then ' Se modifica el texto del TxtTicket.
                    Me.TxtTicket.Text = String.Empty
                    Me.TxtTicket.Focus()
                Else
                    ' Unlike the ticket branch, clearing the quantity box does not move focus to
                    ' it.
                    Me.TxtInputData.Text = String.Empty
                End If
            ElseIf s = "ACEPTARDATOS" Then
                If FocusedControl Then
                    CargarDevolucion()
                Else
                    ' Applies the same bounds as UpdatingCell to the current grid row: with
                    ' QServida 4, "5" is rejected and "3" sets CantidadDevol to 3 and clears the
                    ' box.
                    If CDbl(Nz(Me.TxtInputData.Text, 0)) > Me.GrdArticulos.GetValue("QServida") Then
                        ExpertisApp.GenerateMessage("No se puede devolver más cantidad en esta línea.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ElseIf CDbl(Nz(Me.TxtInputData.Text, 0)) <= 0 Then
                        ExpertisApp.GenerateMessage("No se puede devolver cantidad 0 o menor que 0.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Else
                        Me.GrdArticulos.SetValue("CantidadDevol", Me.TxtInputData.Text)
                        Me.TxtInputData.Text = String.Empty
                    End If
                End If
            ElseIf s = "ACEPTAR" Then
                ' Saving is attempted only when the grid has ticked rows, so pressing accept with
                ' nothing ticked does nothing and shows no message.
                Dim dt As DataTable = Me.GrdArticulos.DataSource
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    Dim r() As DataRow = dt.Select("Check = 1")
                    If r.Length > 0 Then
                        CheckSaveData()
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub BtnSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSalir.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Starting to edit a quantity cell switches the pad to TxtInputData and preloads it with the
    ''' cell's current value.
    ''' </summary>
    Private Sub GrdArticulos_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GrdArticulos.EditingCell
        Select Case e.Column.Key
            Case "CantidadDevol"
                FocusedControl = False
                Me.TxtInputData.Text = Me.GrdArticulos.GetValue("CantidadDevol")
        End Select
    End Sub

    ''' <summary>
    ''' Ticking the box marks every row at its full quantity, shows the observations box and locks
    ''' the grid; unticking clears every row and unlocks the grid. Observations are cleared in both
    ''' cases, so they must be typed after ticking for CheckDevolCompleta to pass.
    ''' </summary>
    Protected Overridable Sub ChkDevolCompleta_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkDevolCompleta.CheckedChanged
        Select Case Me.ChkDevolCompleta.Checked
            Case False
                If Not MBlnHayLineas Then
                    Dim dtFT As DataTable = Me.GrdArticulos.DataSource
                    If Not dtFT Is Nothing AndAlso dtFT.Rows.Count > 0 Then
                        Me.TxtObservaciones.Visible = False
                        Me.TxtObservaciones.Text = String.Empty
                        For Each r As DataRow In dtFT.Select
                            r.Item("Check") = False
                            r.Item("CantidadDevol") = 0
                        Next
                        Me.GrdArticulos.DataSource = dtFT
                        Me.GrdArticulos.Enabled = True
                    End If
                End If
            Case True
                If Not MBlnHayLineas Then
                    Dim dtFT As DataTable = Me.GrdArticulos.DataSource
                    If Not dtFT Is Nothing AndAlso dtFT.Rows.Count > 0 Then
                        Me.TxtObservaciones.Visible = True
                        Me.TxtObservaciones.Text = String.Empty
                        For Each r As DataRow In dtFT.Select
                            r.Item("Check") = True
                            r.Item("CantidadDevol") = r.Item("QServida")
                        Next
                        Me.GrdArticulos.DataSource = dtFT
                        Me.GrdArticulos.Enabled = False
                    Else
                        ' Unticking here re-enters this handler in the False branch, which does
                        ' nothing because the grid is empty.
                        Me.ChkDevolCompleta.Checked = False 'Se desmarca el checkbox.
                    End If
                Else
                    ExpertisApp.GenerateMessage("No se puede hacer una devolución completa si hay líneas de venta.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ' The re-entered False branch is skipped because MBlnHayLineas is True, so the
                    ' rows keep their state.
                    Me.ChkDevolCompleta.Checked = False 'Se desmarca el checkbox.
                End If
        End Select
    End Sub

End Class
