' Drives the point-of-sale screen's customer display, its help overlays, its button layout and its
' checks on promotions, lots and full returns. Display text goes either to a background thread
' that writes to the OPOS device, passing through the shared MyDataTPV.Ticket buffer under a lock,
' or to a local command builder when OPOS is off. InitObjects must run before any other member,
' since all of them read MyDataTPV. AddHelpLabels and ClearHelpLabels are a pair: one overlays
' labels on controls that have none, the other disposes and removes them. Option Compare Text
' makes string comparisons here case-insensitive, including the button-name match in
' CheckDevolucionCompleta.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.Enumeraciones
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.TPV
Imports Cyrinex.Expertis.Engine.UI.IconMembers

Partial Public Class MntoTPV
    Inherits Expertis.Engine.UI.SimpleMnto

#Region "Partial Del TPV"

    ''' <summary>
    ''' Re-reads the parameters on every call to choose the device path. In OPOS mode the buffer is
    ''' replaced under the same lock MostrarDisplay reads with, so the thread never sees a
    ''' half-written text; any failure to create or start the thread is swallowed and nothing is
    ''' shown.
    ''' </summary>
    Protected Overridable Sub MostrarTextoDisplay(ByVal Texto As String)
        Dim Parameter As New Parametro
        If Parameter.TPVVisorCajonOPOS Then
            Try
                Dim MyThread As New Threading.Thread(AddressOf MostrarDisplay)
                SyncLock MyDataTPV.Ticket
                    MyDataTPV.Ticket.Remove(0, MyDataTPV.Ticket.Length)
                    MyDataTPV.Ticket.AppendLine(Texto)
                End SyncLock
                ' Each call starts its own thread and nothing orders them, so a thread shows
                ' whatever text is in the buffer when it takes the lock, which may be a later
                ' call's text.
                MyThread.Start()
            Catch ex As Exception

            End Try
        Else
            TextoAVisor(Texto)
        End If
    End Sub

    ''' <summary>
    ''' In OPOS mode this uses its own thread and does not touch the shared Ticket buffer, so a
    ''' pending MostrarDisplay thread can still write text after the clear.
    ''' </summary>
    Protected Overridable Sub LimpiarTextoDisplay()
        Dim Parameter As New Parametro
        If Parameter.TPVVisorCajonOPOS Then
            Try
                Dim MyThread As New Threading.Thread(AddressOf LimpiarDisplay)
                MyThread.Start()
            Catch ex As Exception

            End Try
        Else
            TextoAVisor(String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Runs on a worker thread and touches no form controls. It copies the buffer inside the lock
    ''' and writes outside it, so callers are not blocked while the device is busy. The Finally
    ''' closes the device even if writing fails, and the outer Catch swallows open and write errors
    ''' so the thread never ends on an exception.
    ''' </summary>
    Protected Overridable Sub MostrarDisplay()
        Try
            Dim Display As New Display
            Display.Open(1000)
            Try
                Dim TextoTicket As String
                SyncLock MyDataTPV.Ticket
                    TextoTicket = MyDataTPV.Ticket.ToString
                End SyncLock
                Display.MostrarDisplay(TextoTicket)
            Finally
                Display.close()
            End Try
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same open, write, close sequence as MostrarDisplay, but it writes an empty string and does
    ''' not read the shared buffer.
    ''' </summary>
    Protected Overridable Sub LimpiarDisplay()
        Try
            Dim Display As New Display
            Display.Open(1000)
            Try
                Display.MostrarDisplay(String.Empty)
            Finally
                Display.close()
            End Try
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Non-OPOS path: composes the text framed by escape sequences, plus a descriptive trace text
    ''' that embeds that command.
    ''' </summary>
    Private Sub TextoAVisor(ByVal Texto As String)
        Dim Comando As String
        Dim StrEnvioTraza As String

        'Implementación del código particular para el hardware en uso
        Comando = Chr(27) & "=" & Chr(3) & Texto & Chr(27) & "#"

        StrEnvioTraza = "-Implementación del código particular para el hardware en uso."
        StrEnvioTraza &= vbCrLf & "-Objeto:Envío del comando de texto "
        StrEnvioTraza &= vbCrLf & "'" & Comando & "'"
        StrEnvioTraza &= vbCrLf & " a dispositivo 'Visor'"

    End Sub

    ''' <summary>
    ''' Leaves the column's visibility unchanged when the grid has no rows. Otherwise the column is
    ''' shown only if at least one row has a pending promotion quantity; null counts as 0. Example:
    ''' rows with 0, null and 2 show the column, while rows with 0 and null hide it.
    ''' </summary>
    Protected Overridable Sub ComprobarEstadosPromocion()
        'hay promocionables - Mostrar QPendientePromocion
        Dim bHayPaseProximaFase As Boolean
        If GrdTPV.RecordCount > 0 Then
            bHayPaseProximaFase = (From oRow As DataRow In CType(GrdTPV.DataSource, DataTable).AsEnumerable
                                   Where Nz(oRow!QPendientePromocion, 0) > 0).ToList.Count > 0
            GrdTPV.Columns("QPendientePromocion").Visible = bHayPaseProximaFase
        End If
    End Sub

    ''' <summary>
    ''' Returns True only if some grid row for this item has at least one assigned lot and
    ''' GestionStockPorLotes equal to 1. Single quotes are doubled for the DataTable filter syntax,
    ''' so an ID such as A'1 becomes 'A''1' and cannot end the literal early.
    ''' </summary>
    Protected Overridable Function ComprobarLoteArticulo(ByVal IDArticulo As String) As Boolean
        Dim bEsNecesarioComprobar As Boolean = False
        Dim DT As DataTable = DirectCast(GrdTPV.DataSource, DataTable)
        'Hay que comprobar si el artículo es gestionado por lotes y, si lo es, si tiene lotes asociados
        Dim oRowsTiene() As DataRow = DT.Select("IDArticulo = '" & Replace(IDArticulo, "'", "''") & "' AND NumLotesAsignados > 0 AND GestionStockPorLotes = 1")
        If oRowsTiene.Length > 0 Then
            bEsNecesarioComprobar = True
        End If
        Return bEsNecesarioComprobar
    End Function

    ''' <summary>
    ''' Replaces any previous MyDataTPV, so every setting held there is reset. Graphic mode follows
    ''' the TPVBotones parameter, and the OPOS, timing and sales-limit settings are copied from the
    ''' parameters once, here.
    ''' </summary>
    Protected Overridable Sub InitObjects()
        MyDataTPV = New DataTPV
        Dim Parameter As New Parametro
        If Parameter.TPVBotones Then
            MyDataTPV.StatusForm = DataTPV.EnumStatusForm.Graphic
        Else
            MyDataTPV.StatusForm = DataTPV.EnumStatusForm.NoGraphic
        End If
        MyDataTPV.TicketTPVOPOS = Parameter.TPVTicketsOPOS
        MyDataTPV.TiempoCambioTPV = Parameter.TPVTiempoCambio
        MyDataTPV.VisorCajonTPVOPOS = Parameter.TPVVisorCajonOPOS
        MyDataTPV.LimiteVentaTPV = Parameter.LimiteVentaTPV
        ' Sets the maintenance's filter to a single null-check item on IDTPV with its flag False,
        ' replacing any earlier criteria.
        Dim oFil As New Filter
        oFil.Add(New IsNullFilterItem("IDTPV", False))
        Me.FilterCriteria = oFil
    End Sub

    ''' <summary>
    ''' Makes every category button square, with a side 6 less than the panel height. Example: a
    ''' panel 86 high gives 80 by 80 buttons. For ctrlButton items with an image, the picture is
    ''' rescaled using the TxtButton child's Tag, and the image size is set to 10 less than BtnImage
    ''' in each dimension.
    ''' </summary>
    Protected Overridable Sub ResizeCategoriesButtons()
        If Not Me.DesignMode Then
            If FlowCategoriesButtons.Controls.Count > 0 Then
                For Each oCtrl As Control In FlowCategoriesButtons.Controls
                    If TypeOf oCtrl Is ctrlButton Then
                        CType(oCtrl, ctrlButton).Height = FlowCategoriesButtons.Height - 6
                        CType(oCtrl, ctrlButton).Width = CType(oCtrl, ctrlButton).Height
                        Dim oBtnImagen As Expertis.Engine.UI.Button = CType(CType(oCtrl, ctrlButton).Controls("BtnImage"), Expertis.Engine.UI.Button)
                        If Not oBtnImagen.Image Is Nothing Then
                            oBtnImagen.Image = ResizePicture(oBtnImagen, CType(oCtrl, ctrlButton).Controls("TxtButton").Tag)
                            oBtnImagen.ImageSize = New System.Drawing.Size(oBtnImagen.Width - 10, oBtnImagen.Height - 10)
                        End If
                    ElseIf TypeOf oCtrl Is System.Windows.Forms.Button Then
                        CType(oCtrl, System.Windows.Forms.Button).Height = FlowCategoriesButtons.Height - 6
                        CType(oCtrl, System.Windows.Forms.Button).Width = CType(oCtrl, System.Windows.Forms.Button).Height
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every child must be an Expertis.Engine.UI.Button, or the cast throws, and TotalMainButtons
    ''' must be above 0 whenever buttons exist. Height = Floor(panel height / TotalMainButtons - 6);
    ''' for example, 400 / 5 - 6 = 74. Width is the panel width minus 5.
    ''' </summary>
    Protected Overridable Sub ResizeMainButtons()
        If Not Me.DesignMode Then
            If FlowMainButtons.Controls.Count > 0 Then
                For Each oCtrl As Control In FlowMainButtons.Controls
                    Dim Temp As Expertis.Engine.UI.Button = CType(oCtrl, Expertis.Engine.UI.Button)
                    Temp.Height = Math.Floor(FlowMainButtons.Height / MyDataTPV.TotalMainButtons - 6) 'Distribucion de botones según el resize
                    Temp.Width = FlowMainButtons.Width - 5
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Detaches itself first so the handler runs once per form, then unmarks the record identified
    ''' by MyDataTPV.MIDInfo.
    ''' </summary>
    Protected Overridable Sub FrmActionClosed(ByVal sender As Object, ByVal e As System.EventArgs)
        RemoveHandler CType(sender, Form).Closed, AddressOf FrmActionClosed
        CommonMembers.DesmarcarRegistro(MyDataTPV.MIDInfo, FilterType.All)
    End Sub

    ''' <summary>
    ''' Adds a white, bordered label showing each control's tooltip or AccessibleDescription, only
    ''' where no label exists yet, so repeated calls add no duplicates. Buttons, the client button
    ''' and the code box count any child control as existing. The rate combo and the grid look for a
    ''' Label child specifically, since they may have other children. Each label gets its own new
    ''' Font, which ClearHelpLabels disposes.
    ''' </summary>
    Protected Overridable Sub AddHelpLabels()
        If Not Me.DesignMode Then
            'Botones Principales
            For Each oButton As Button In Me.FlowMainButtons.Controls
                If oButton.Controls.Count = 0 Then
                    Dim Temp As New Expertis.Engine.UI.Label
                    oButton.Controls.Add(Temp)
                    Temp.Text = oButton.ToolTipText
                    Temp.Font = New System.Drawing.Font("Verdana", 14, System.Drawing.FontStyle.Bold)
                    Temp.BackColor = Color.White
                    Temp.BorderStyle = BorderStyle.FixedSingle
                    ' Centres the label; the Double result is rounded to Integer with banker's
                    ' rounding. Example: button width 101 and label width 40 give 50.5 - 20 =
                    ' 30.5, which rounds to 30.
                    Temp.Location = New System.Drawing.Point(oButton.Width / 2 - Temp.Width / 2, oButton.Height / 2 - Temp.Height / 2)
                    Temp.BringToFront()
                End If
            Next
            'Botones de Gestion del TPV (SELECCIONAR DOCUMENTO, COBRAR, AÑADIR ARTICULO, OBSERVACIONES, /...)
            For Each oButton As Control In PnlInfoCab.Controls
                If TypeOf oButton Is Expertis.Engine.UI.Button Then
                    If CType(oButton, Expertis.Engine.UI.Button).Controls.Count = 0 Then
                        Dim Temp As New Expertis.Engine.UI.Label
                        CType(oButton, Expertis.Engine.UI.Button).Controls.Add(Temp)
                        Temp.Text = CType(oButton, Expertis.Engine.UI.Button).ToolTipText
                        Temp.Font = New System.Drawing.Font("Verdana", 6, System.Drawing.FontStyle.Bold)
                        Temp.BackColor = Color.White
                        Temp.BorderStyle = BorderStyle.FixedSingle
                        Temp.Location = New System.Drawing.Point(CType(oButton, Expertis.Engine.UI.Button).Width / 2 - Temp.Width / 2, CType(oButton, Expertis.Engine.UI.Button).Height / 2 - Temp.Height / 2)
                        Temp.BringToFront()
                    End If
                End If
            Next
            'Botón Cliente
            If Me.BtnCliente.Controls.Count = 0 Then
                Dim Temp As New Expertis.Engine.UI.Label
                Me.BtnCliente.Controls.Add(Temp)
                Temp.Text = Me.BtnCliente.ToolTipText
                Temp.Font = New System.Drawing.Font("Verdana", 6, System.Drawing.FontStyle.Bold)
                Temp.BackColor = Color.White
                Temp.BorderStyle = BorderStyle.FixedSingle
                Temp.Location = New System.Drawing.Point(Me.BtnCliente.Width / 2 - Temp.Width / 2, Me.BtnCliente.Height / 2 - Temp.Height / 2)
                Temp.BringToFront()
            End If
            'Código del artículo
            If Me.TxtCodigo.Controls.Count = 0 Then
                Dim Temp As New Expertis.Engine.UI.Label
                Me.TxtCodigo.Controls.Add(Temp)
                Temp.Text = Me.TxtCodigo.AccessibleDescription
                Temp.Font = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                Temp.BackColor = Color.White
                Temp.BorderStyle = BorderStyle.FixedSingle
                Temp.Location = New System.Drawing.Point(Me.TxtCodigo.Width / 2 - Temp.Width / 2, Me.TxtCodigo.Height / 2 - Temp.Height / 2)
                Temp.BringToFront()
            End If
            'Tarifa
            Dim AddLabel As Boolean = False
            For Each oCtrl As Control In Me.cboTarifa.Controls
                If TypeOf oCtrl Is Expertis.Engine.UI.Label Then
                    AddLabel = True
                    Exit For
                End If
            Next

            If AddLabel = False Then
                Dim Temp As New Expertis.Engine.UI.Label
                Me.cboTarifa.Controls.Add(Temp)
                Temp.Text = Me.cboTarifa.AccessibleDescription
                Temp.Font = New System.Drawing.Font("Verdana", 8, System.Drawing.FontStyle.Bold)
                Temp.BackColor = Color.White
                Temp.BorderStyle = BorderStyle.FixedSingle
                Temp.Location = New System.Drawing.Point(Me.cboTarifa.Width / 2 - Temp.Width / 2, Me.cboTarifa.Height / 2 - Temp.Height / 2)
                Temp.BringToFront()
            End If

            'GRID
            Dim AddLabelGrid As Boolean = False
            For Each oCtrl As Control In Me.GrdTPV.Controls
                If TypeOf oCtrl Is Expertis.Engine.UI.Label Then
                    AddLabelGrid = True
                    Exit For
                End If
            Next

            If AddLabelGrid = False Then
                Dim Temp As New Expertis.Engine.UI.Label
                Me.GrdTPV.Controls.Add(Temp)
                Temp.Text = Me.GrdTPV.AccessibleDescription
                Temp.Font = New System.Drawing.Font("Verdana", 30, System.Drawing.FontStyle.Bold)
                Temp.BackColor = Color.White
                Temp.BorderStyle = BorderStyle.FixedSingle
                Temp.Location = New System.Drawing.Point(Me.GrdTPV.Width / 2 - Temp.Width / 2, Me.GrdTPV.Height / 2 - Temp.Height / 2)
                Temp.BringToFront()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Run AddHelpLabels again afterwards to bring the overlays back.
    ''' </summary>
    Protected Overridable Sub ClearHelpLabels()
        ' The help labels and the fonts AddHelpLabels made for them are disposed, not only removed.
        For Each oCtrl As Control In New Control() {Me.BtnCliente, Me.TxtCodigo, Me.cboTarifa, Me.GrdTPV}.Concat(Me.FlowMainButtons.Controls.OfType(Of Expertis.Engine.UI.Button)).Concat(Me.PnlInfoCab.Controls.OfType(Of Expertis.Engine.UI.Button))
            ' ToList takes a snapshot first, because disposing a label removes it from
            ' oCtrl.Controls and would change the collection during the loop.
            For Each Etiqueta As Expertis.Engine.UI.Label In oCtrl.Controls.OfType(Of Expertis.Engine.UI.Label).ToList()
                Dim Fuente As Font = Etiqueta.Font
                Etiqueta.Dispose()
                Fuente.Dispose()
            Next
        Next
        'Botones principales
        For Each oButton As Expertis.Engine.UI.Button In Me.FlowMainButtons.Controls
            If oButton.Controls.Count > 0 Then
                ' Clear removes every child of the button, not only help labels.
                oButton.Controls.Clear()
            End If
        Next
        'Botones de Gestion del TPV (SELECCIONAR DOCUMENTO, COBRAR, AÑADIR ARTICULO, OBSERVACIONES, /...)
        For Each oButton As Control In PnlInfoCab.Controls
            If TypeOf oButton Is Expertis.Engine.UI.Button Then
                If CType(oButton, Expertis.Engine.UI.Button).Controls.Count > 0 Then
                    CType(oButton, Expertis.Engine.UI.Button).Controls.Clear()
                End If
            End If
        Next
        'Botón Cliente
        If Me.BtnCliente.Controls.Count > 0 Then
            Me.BtnCliente.Controls.Clear()
        End If
        'Código del artículo
        If Me.TxtCodigo.Controls.Count > 0 Then
            Me.TxtCodigo.Controls.Clear()
        End If
        'Tarifa
        If Me.cboTarifa.Controls.Count > 0 Then
            ' Only the first Label is removed, matching the single label AddHelpLabels adds here;
            ' other children of the combo are kept.
            For Each oCtrl As Control In Me.cboTarifa.Controls
                If TypeOf oCtrl Is Expertis.Engine.UI.Label Then
                    Me.cboTarifa.Controls.Remove(oCtrl)
                    Exit For
                End If
            Next
        End If

        'GRID
        If Me.GrdTPV.Controls.Count > 0 Then
            For Each oCtrl As Control In Me.GrdTPV.Controls
                If TypeOf oCtrl Is Expertis.Engine.UI.Label Then
                    Me.GrdTPV.Controls.Remove(oCtrl)
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Stops at the first row with a pending promotion quantity, null counting as 0, and reports
    ''' only that row's item description in the message. Returns True only when no row has a pending
    ''' quantity, so an empty grid passes.
    ''' </summary>
    Protected Overridable Function CheckCantidadesPromociones() As Boolean
        Dim bAllOK As Boolean = True
        Dim oDt As DataTable = DirectCast(GrdTPV.DataSource, DataTable)
        Dim drs As DataRow() = oDt.Select()
        Dim dr As DataRow
        For i As Integer = 0 To drs.Length - 1
            dr = drs(i)
            If Nz(dr("QPendientePromocion"), 0) > 0 Then
                ExpertisApp.GenerateMessage("Queda el producto: | por promocionar", MessageBoxButtons.OK, MessageBoxIcon.Information, dr("DescArticulo"))
                bAllOK = False
                Exit For
            End If
        Next
        Return bAllOK
    End Function

    ''' <summary>
    ''' A full return locks the ticket: the grid, the code entry, the keyboard and the park button
    ''' are disabled; otherwise all of them are re-enabled. Because bActivos is always True, the
    ''' ElseIf is taken exactly when DevolucionCompleta is True.
    ''' </summary>
    Protected Overridable Sub CheckDevolucionCompleta()
        Dim bActivos As Boolean = True
        If Not MyDataTPV.DevolucionCompleta Then
            GrdTPV.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
            'Ambos TextBox
            TxtCodigo.Enabled = True
            BtnCodigo.Enabled = True
            'Teclado
            Me.PnlKeyboard.Enabled = True
            'Boton Aparcar
            For Each oButton As Expertis.Engine.UI.Button In Me.FlowMainButtons.Controls
                ' Case-insensitive name match under Option Compare Text; only the first matching
                ' button is changed.
                If oButton.Name = cnBOTON_NAME_APARCAR Then
                    oButton.Enabled = True
                    Exit For
                End If
            Next
        ElseIf MyDataTPV.DevolucionCompleta = bActivos Then
            GrdTPV.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
            'Ambos TextBox
            TxtCodigo.Enabled = False
            BtnCodigo.Enabled = False
            'Teclado
            Me.PnlKeyboard.Enabled = False
            'Boton Aparcar
            For Each oButton As Expertis.Engine.UI.Button In Me.FlowMainButtons.Controls
                If oButton.Name = cnBOTON_NAME_APARCAR Then
                    oButton.Enabled = False
                    Exit For
                End If
            Next
        End If
    End Sub


#End Region

End Class
