' Runs a point-of-sale form: on load it reads parameters that pick graphic mode and a base filter,
' builds the function-key buttons, then asks through a modal dialog for management centre, seller
' and machine before opening the first sale. mDatosInicio keeps those choices for
' Action_NuevaVenta, and mCerrarVentana, set when that dialog is cancelled, makes the form close
' once its visibility changes. Each main button carries a Keys value in Tag; holding Ctrl overlays
' that key on the buttons, and releasing a key while Ctrl is held fires the matching control.
' Option Compare Text makes string comparisons here case-insensitive, including the button-name
' Select Case in MainButton_Click.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DB
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.TPV
Imports System.IO
Imports Cyrinex.Expertis.Business.General

Partial Public Class MntoTPVPV
    Inherits SimpleMnto

    ''' <summary>
    ''' The Tag values of TxtCodigo, cboTarifa and GrdTPV are compared with the released key code in
    ''' MntoTPV_KeyUp, so each acts as a Ctrl shortcut target alongside the buttons.
    ''' </summary>
    Public WithEvents TxtCodigo As System.Windows.Forms.TextBox
    Public WithEvents BtnUpCateg As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnDownCateg As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnBack As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnUpArt As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnDownArt As Cyrinex.Expertis.Engine.UI.Button

    ''' <summary>
    ''' Fonts are built once per form and reassigned on every activation by ConfigureFonts, so
    ''' activating again creates no new Font objects.
    ''' </summary>
    Private mFontMainQuantity As New Font("Verdana", 32, FontStyle.Bold)
    Private mFontIva As New Font("Verdana", 10, FontStyle.Bold)
    Private mFontBI As New Font("Verdana", 10, FontStyle.Regular)
    Private mFontTxtCod As New Font("Verdana", 16, FontStyle.Regular)

#Region " Load Layout "

    ''' <summary>
    ''' For grid calls only, the context is the current header row plus Fecha copied from
    ''' FechaPedido and the mblnTicket flag, so the grid's business logic sees the order date and
    ''' ticket mode.
    ''' </summary>
    Protected Overridable Sub MntoTPVPV_BusinessCalling(ByVal sender As Object, ByVal e As BusinessCallingEventArgs) _
    Handles Me.BusinessCalling
        Select Case e.EntityName
            Case GrdTPV.EntityName
                Dim objContext As New BusinessData(Me.CurrentRow)
                objContext("Fecha") = Me.CurrentRow("FechaPedido")
                objContext("Ticket") = mblnTicket
                e.Data.Context = objContext
        End Select
    End Sub

    ''' <summary>
    ''' The order matters: the mode and filter are set first, the buttons exist before
    ''' LoadInitialData, and LoadInitialData comes last because it shows a modal dialog and may
    ''' start a sale at once. mblnLoading is raised for the whole sequence.
    ''' </summary>
    Protected Overridable Sub MntoTPVPV_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.DesignMode Then Exit Sub
        mblnLoading = True
        LoadERPData()
        ConfigureForm()
        ConfigureButtons()
        LoadInitialData()
        mblnLoading = False
    End Sub

    Protected Overridable Sub LoadERPData()
        ' The TPVBotones parameter alone decides between the Graphic and NoGraphic status.
        If New Parametro().TPVBotones Then
            mStatusForm = EnumStatusForm.Graphic
        Else
            mStatusForm = EnumStatusForm.NoGraphic
        End If

        ' This base filter on IDTPV is replaced in LoadInitialData, once the dialog returns OK, by
        ' one that also narrows on seller and management centre.
        Dim oFilter As New Filter
        oFilter.Add(New IsNullFilterItem("IDTPV", False))
        Me.FilterCriteria = oFilter
    End Sub

    ''' <summary>
    ''' Scales the stored logo bytes to fit PicLogo while keeping the aspect ratio; smaller images
    ''' are never enlarged.
    ''' </summary>
    Protected Overridable Sub ConfigureLogo()
        If mLogoEmpresa Is Nothing Then Exit Sub

        ' A zero-sized picture box would give a zero width or height, which a Bitmap cannot have,
        ' so the logo is skipped until the box has a size.
        If Not (PicLogo.ClientSize.Width > 0 AndAlso PicLogo.ClientSize.Height > 0) Then Exit Sub

        Dim StreamLogo As New MemoryStream(mLogoEmpresa)

        Dim imgLogo As Image = Image.FromStream(StreamLogo)
        Dim intImagenFullWidth As Integer = imgLogo.Width
        Dim intImagenFullHeight As Integer = imgLogo.Height

        Dim intNewWidth, intNewHeight As Integer

        ' Width is fitted first and height scaled with it, then height is checked against the box.
        ' Example: 400x200 in a 200x150 box gives width 200, height 200*(200/400)=100, which fits,
        ' so 200x100; 100x300 in the same box keeps width 100, then height 150 and width
        ' 100*(150/300)=50.
        If intImagenFullWidth > PicLogo.Width Then
            intNewWidth = PicLogo.Width
            intImagenFullHeight = CType(intImagenFullHeight * (intNewWidth / intImagenFullWidth), Integer)
        Else
            intNewWidth = intImagenFullWidth
        End If

        If intImagenFullHeight > PicLogo.Height Then
            intNewHeight = PicLogo.Height
            intNewWidth = CType(intNewWidth * (intNewHeight / intImagenFullHeight), Integer)
        Else
            intNewHeight = intImagenFullHeight
        End If


        ' Drawing into a fresh bitmap detaches the result from the source image, because an Image
        ' from FromStream needs its stream kept open; that lets both be disposed below.
        Dim logo As New Bitmap(intNewWidth, intNewHeight)

        Dim miniG As Graphics = Graphics.FromImage(logo)

        miniG.DrawImage(imgLogo, 0, 0, intNewWidth, intNewHeight)

        miniG.Dispose()
        miniG = Nothing
        imgLogo.Dispose()
        StreamLogo.Dispose()

        PicLogo.Image = logo
    End Sub

    ''' <summary>
    ''' Three outcomes: OK stores the dialog's choices, shows logo and seller, sets the filter and
    ''' opens a sale; Cancel only flags the form to close; any other result leaves the form open
    ''' with its main panel disabled.
    ''' </summary>
    Protected Overridable Sub LoadInitialData()
        Dim result As DialogResult
        Dim frm As New FrmSelCentroGest()
        result = frm.ShowDialog()
        If result = Windows.Forms.DialogResult.OK Then
            If IsNothing(mDatosInicio) Then mDatosInicio = New DataPantallaInicio
            mDatosInicio.IDCentroGestion = frm.CentroGestion
            mDatosInicio.DescCentroGestion = frm.DescCentroGestion
            mDatosInicio.IDVendedor = frm.Vendedor
            mDatosInicio.DescVendedor = frm.DescVendedor
            mDatosInicio.IDMaquina = frm.Maquina
            mLogoEmpresa = frm.Logo
            ConfigureLogo()
            ULblVendedor.Text = mDatosInicio.DescVendedor
            Dim oFilter As New Filter
            oFilter.Add(New IsNullFilterItem("IDVendedorTPV", False))
            oFilter.Add("IDCentroGestion", mDatosInicio.IDCentroGestion)
            oFilter.Add(New IsNullFilterItem("IDTPV", False))
            Me.FilterCriteria = oFilter
            Action_NuevaVenta()
        ElseIf result = Windows.Forms.DialogResult.Cancel Then
            mCerrarVentana = True
        Else
            Me.MainPanel.Enabled = False
            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("Debe completar la configuración para realizar ventas.", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If
    End Sub
#End Region

#Region " Format Active Form "

    ''' <summary>
    ''' Fonts and hidden command bars are reapplied on each activation, not only on load.
    ''' </summary>
    Protected Overridable Sub MntoTPVPV_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.ConfigureFonts()
        Me.ActiveForm()
    End Sub

    Protected Overridable Sub ConfigureFonts()
        Me.LblMainQuantity.Font = mFontMainQuantity

        Me.LblIVA.Font = mFontIva

        Me.LblBI.Font = mFontBI
        Me.LblUnits.Font = mFontBI
        Me.cboTarifa.Font = mFontBI
        Me.TxtCodigo.Font = mFontTxtCod
    End Sub

    ''' <summary>
    ''' Hides the first two command bars and every command in them, so only the form's own buttons
    ''' remain usable.
    ''' </summary>
    Protected Overridable Sub ActiveForm()
        Me.UiCommandManager1.CommandBars(0).Visible = False
        For Each item As Janus.Windows.UI.CommandBars.UICommand In Me.UiCommandManager1.CommandBars(0).Commands
            item.IsVisible = False
        Next
        Me.UiCommandManager1.CommandBars(1).Visible = False
        For Each item As Janus.Windows.UI.CommandBars.UICommand In Me.UiCommandManager1.CommandBars(1).Commands
            item.IsVisible = False
        Next
    End Sub

    ''' <summary>
    ''' Closing happens here, on the visibility change after load, using the flag that
    ''' LoadInitialData sets on Cancel.
    ''' </summary>
    Private Sub MntoTPV_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If mCerrarVentana Then Me.Close()
    End Sub

#End Region

#Region " Keys Events "

    ''' <summary>
    ''' Key repeat raises KeyDown many times while Ctrl is held; AddHelpLabels skips buttons that
    ''' already hold a child control, so labels do not pile up.
    ''' </summary>
    Protected Overridable Sub MntoTPV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Modifiers = Keys.Control Then AddHelpLabels()
    End Sub

    ''' <summary>
    ''' A key released while Ctrl is still down clicks the first button in PnlInfoCab whose Tag
    ''' equals that key, then also checks the tags of TxtCodigo, cboTarifa and GrdTPV.
    ''' </summary>
    Protected Overridable Sub MntoTPV_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.Modifiers = Keys.Control Then
            ClearHelpLabels()
            For Each ctrl As Windows.Forms.Control In Me.PnlInfoCab.Controls
                If TypeOf (ctrl) Is Cyrinex.Expertis.Engine.UI.Button Then
                    If DirectCast(ctrl, Cyrinex.Expertis.Engine.UI.Button).Tag = e.KeyCode Then
                        DirectCast(ctrl, Cyrinex.Expertis.Engine.UI.Button).PerformClick()
                        Exit For
                    End If
                End If
            Next
            If e.KeyCode = TxtCodigo.Tag Then PosicionarArticuloIntro()
            If e.KeyCode = Me.cboTarifa.Tag Then
                Me.cboTarifa.Focus()
                Me.cboTarifa.DroppedDown = True
            End If
            If e.KeyCode = Me.GrdTPV.Tag Then PosicionarGrid()
        ElseIf e.KeyCode = Keys.ControlKey Then
            ClearHelpLabels()
        End If
    End Sub

    ''' <summary>
    ''' Does nothing on an empty grid; otherwise it focuses the first row in the PVP column.
    ''' </summary>
    Protected Overridable Sub PosicionarGrid()
        If Me.GrdTPV.RowCount > 0 Then
            Me.GrdTPV.Focus()
            Me.GrdTPV.Row = 0
            Me.GrdTPV.Col = Me.GrdTPV.Columns("PVP").Index
        End If
    End Sub

    ''' <summary>
    ''' Every control in FlowMainButtons is cast to Button by the loop, so that panel must hold only
    ''' buttons. Each label gets its own Font, which ClearHelpLabels disposes together with the
    ''' label.
    ''' </summary>
    Protected Overridable Sub AddHelpLabels()
        For Each ctrl As Cyrinex.Expertis.Engine.UI.Button In Me.FlowMainButtons.Controls
            If ctrl.Controls.Count = 0 Then
                Dim lbl As New Cyrinex.Expertis.Engine.UI.Label
                ctrl.Controls.Add(lbl)
                lbl.Text = ctrl.ToolTipText
                lbl.Font = New Font("Verdana", 14, FontStyle.Bold)
                lbl.BackColor = Color.White
                lbl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
                lbl.Location = New Point(CType(ctrl.Width / 2 - lbl.Width / 2, Integer), CType(ctrl.Height / 2 - lbl.Height / 2, Integer))
                lbl.BringToFront()
            End If
        Next
    End Sub

    Protected Overridable Sub ClearHelpLabels()
        For Each ctrl As Cyrinex.Expertis.Engine.UI.Button In Me.FlowMainButtons.Controls
            ' The help label and the font AddHelpLabels made for it are disposed, not only removed.
            For Each lbl As Cyrinex.Expertis.Engine.UI.Label In ctrl.Controls.OfType(Of Cyrinex.Expertis.Engine.UI.Label).ToList()
                Dim fnt As Font = lbl.Font
                lbl.Dispose()
                fnt.Dispose()
            Next
            If ctrl.Controls.Count > 0 Then ctrl.Controls.Clear()
        Next
    End Sub

#End Region

#Region " Config Buttons "

    Protected Overridable Sub ConfigureButtons()
        Me.ConfigureMainButtons()
    End Sub

#Region " Main Buttons "
    ''' <summary>
    ''' Removing the handler before adding it keeps each button bound to MainButton_Click once even
    ''' if this runs again.
    ''' </summary>
    Protected Overridable Sub ConfigureMainButtons()
        LoadMainButtons()
        For Each btn As Cyrinex.Expertis.Engine.UI.Button In Me.MainButtons
            RemoveHandler btn.Click, AddressOf Me.MainButton_Click
            AddHandler btn.Click, AddressOf Me.MainButton_Click
            Me.FlowMainButtons.Controls.Add(btn)
        Next
    End Sub

    ''' <summary>
    ''' The order of Add sets the order in the flow panel: F2 new, F3 search, F4 cancel, F5 finish,
    ''' F6 print, optional F9, F12 exit. Tag holds the shortcut key and ToolTipText the label shown
    ''' while Ctrl is held.
    ''' </summary>
    Protected Overridable Sub LoadMainButtons()
        Dim btnNuevaVenta As New Cyrinex.Expertis.Engine.UI.Button
        btnNuevaVenta.TabStop = False
        With btnNuevaVenta
            .Name = "BtnNuevaVenta"
            .Icon = ExpertisApp.GetIcon("add2.ico")
            .Text = ExpertisApp.Traslate("Nuevo")
            .Tag = Keys.F2
            .ToolTipText = "F2"
        End With
        MainButtons.Add(btnNuevaVenta)

        Dim btnBuscar As New Cyrinex.Expertis.Engine.UI.Button
        btnBuscar.TabStop = False
        With btnBuscar
            .Name = "BtnBuscar"
            .Icon = ExpertisApp.GetIcon("find.ico")
            .Text = ExpertisApp.Traslate("Buscar")
            .Tag = Keys.F3
            .ToolTipText = "F3"
        End With
        MainButtons.Add(btnBuscar)

        Dim btnCancelar As New Cyrinex.Expertis.Engine.UI.Button
        btnCancelar.TabStop = False
        With btnCancelar
            .Name = "BtnCancelar"
            .Icon = ExpertisApp.GetIcon("delete.ico")
            .Text = ExpertisApp.Traslate("Cancelar")
            .Tag = Keys.F4
            .ToolTipText = "F4"
        End With
        MainButtons.Add(btnCancelar)

        Dim btnFinalizar As New Cyrinex.Expertis.Engine.UI.Button
        btnFinalizar.TabStop = False
        With btnFinalizar
            .Name = "BtnFinalizar"
            .Icon = ExpertisApp.GetIcon("cashier.ico")
            .Text = ExpertisApp.Traslate("Finalizar")
            .Tag = Keys.F5
            .ToolTipText = "F5"
        End With
        MainButtons.Add(btnFinalizar)

        Dim btnImprimir As New Cyrinex.Expertis.Engine.UI.Button
        btnImprimir.TabStop = False
        With btnImprimir
            .Name = "BtnImprimir"
            .Icon = ExpertisApp.GetIcon("printer.ico")
            .Text = ExpertisApp.Traslate("Imprimir")
            .Tag = Keys.F6
            .ToolTipText = "F6"
        End With
        MainButtons.Add(btnImprimir)

        ' The seller-change button exists only when the TPVCambioVendedor parameter is on; its
        ' text is set directly, not through Traslate.
        If New Parametro().TPVCambioVendedor Then
            Dim btnVendedor As New Cyrinex.Expertis.Engine.UI.Button
            btnVendedor.TabStop = False
            With btnVendedor
                .Name = "BtnVendedor"
                .Icon = ExpertisApp.GetIcon("businessman_preferences.ico")
                .Text = "Cambio Vend."
                .Tag = Keys.F9
                .ToolTipText = "F9"
                .UseThemes = True
                .VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
                .ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
                .ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Middle

            End With
            MainButtons.Add(btnVendedor)
        End If

        Dim btnSalir As New Cyrinex.Expertis.Engine.UI.Button
        btnSalir.TabStop = False
        With btnSalir
            .Name = "BtnSalir"
            .Icon = ExpertisApp.GetIcon("document_out.ico")
            .Text = ExpertisApp.Traslate("Salir")
            .Tag = Keys.F12
            .ToolTipText = "F12"
        End With
        MainButtons.Add(btnSalir)

    End Sub

    Protected Overridable Sub FlowMainButtons_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles FlowMainButtons.Resize
        Me.Resize_MainButtons()
    End Sub

    ''' <summary>
    ''' Lays buttons out in two columns with a 6-pixel margin. Example: 7 buttons in a 400x300 panel
    ''' give ceil(7/2)=4 rows, height 300/4-6=69 and width 200-6=194; with 6 buttons the height is
    ''' 300/3-6=94.
    ''' </summary>
    Protected Overridable Sub Resize_MainButtons()
        For Each ctrl As Cyrinex.Expertis.Engine.UI.Button In Me.FlowMainButtons.Controls
            ctrl.Height = CType(Me.FlowMainButtons.Height / (Math.Ceiling(Me.FlowMainButtons.Controls.Count / 2)) - 6, Integer)
            ctrl.Width = CType(Math.Floor(Me.FlowMainButtons.Width / 2) - 6, Integer)
            ctrl.UseThemes = True
            ctrl.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
            ctrl.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
            ctrl.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Middle
        Next
    End Sub

    ''' <summary>
    ''' Dispatch uses the sender's Name through late binding, so a new button needs both a Name here
    ''' and a case below. Focus goes back to article entry after any button, even an unmatched one.
    ''' </summary>
    Protected Overridable Sub MainButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        Select Case sender.name
            Case "BtnNuevaVenta"
                Me.Action_NuevaVenta()
            Case "BtnBuscar"
                Me.Action_Buscar()
            Case "BtnFinalizar"
                Me.Action_Finalizar()
            Case "BtnCancelar"
                Me.Action_Cancelar()
            Case "BtnImprimir"
                Me.Action_Imprimir()
            Case "BtnVendedor"
                Me.Action_CambioVendedor()
            Case "BtnSalir"
                Me.Action_Salir()
        End Select
        Me.PosicionarArticuloIntro()
    End Sub

    Protected Overridable Sub Action_NuevaVenta()
        ' A new sale is only started with no record (Initialize), or from the Cancel or Modified
        ' records state; in any other state only the focus moves.
        If Me.RecordsState = UI.RecordsState.Cancel OrElse Me.RecordsState = UI.RecordsState.Modified OrElse Me.RecordsState = UI.RecordsState.Initialize Then
            Me.NewRow.InvokeOnClick()
            ' Relies on mDatosInicio already filled by LoadInitialData;
            ' ControlTPV.NuevaVentaPedido returns the new order in row 0 of its data.
            Dim odata As New DataNuevaVenta(Me.CurrentData.Copy(), mDatosInicio.IDCentroGestion, mDatosInicio.IDMaquina, mDatosInicio.IDVendedor)

            odata = ExpertisApp.ExecuteTask(Of DataNuevaVenta, DataNuevaVenta)(AddressOf ControlTPV.NuevaVentaPedido, odata)

            Dim oCurrentDataCopy As DataTable = Me.CurrentData.Clone
            Dim oCurrentRowCopy As DataRow = oCurrentDataCopy.NewRow

            ' Only the form's own columns are copied, so the returned table must contain each of
            ' them by name.
            For Each col As DataColumn In Me.CurrentData.Columns
                oCurrentRowCopy(col.ColumnName) = odata.CurrentData.Rows(0)(col.ColumnName)
            Next

            oCurrentDataCopy.Rows.Add(oCurrentRowCopy)
            ' SetAdded works only on an Unchanged row, hence AcceptChanges first; the row then
            ' counts as a new, unsaved record.
            oCurrentRowCopy.AcceptChanges()
            oCurrentRowCopy.SetAdded()

            ' Clearing and accepting leaves no pending deletes, and ImportRow keeps the Added
            ' state, so the form holds exactly one new order row.
            Me.CurrentData.Rows.Clear()
            Me.CurrentData.AcceptChanges()

            Me.CurrentData.ImportRow(oCurrentRowCopy)

            ' New grid lines default to this order's IDPedido, so they link to the header just
            ' created.
            Me.GrdTPV.Columns("IDPedido").DefaultValue = Me.CurrentRow("IDPedido")
            Me.ULblCaja.Text = mDatosInicio.IDMaquina
            Me.ULblTicket.Text = CType(odata.CurrentData.Rows(0).Item("NPedido"), String)
            InicializarArticuloIntro()
            RefreshQuanityAmounts()
        End If
        PosicionarArticuloIntro()
    End Sub

    Protected Overridable Sub Action_Buscar()
        ' The same button both opens the advanced search and closes the panel when it is open.
        If Me.AdditionalPanel.Closed Then
            Me.OpenAdvancedSearch()
        Else
            Me.AdditionalPanel.Closed = True
        End If
    End Sub

    ''' <summary>
    ''' Nothing happens with an empty grid or when CheckCantidadesPromociones returns false.
    ''' Otherwise the sale is saved unless the state is Cancel, then printed, then a new sale
    ''' starts, in that order.
    ''' </summary>
    Protected Overridable Sub Action_Finalizar()
        If Me.GrdTPV.RecordCount > 0 Then
            If CheckCantidadesPromociones() Then
                If Me.RecordsState <> RecordsState.Cancel Then Ok.InvokeOnClick()
                Action_Imprimir()
                Action_NuevaVenta()

            End If

        End If
    End Sub

    Protected Overridable Sub Action_Cancelar()
        ' In the Cancel or Modified state this returns without asking; otherwise a Yes cancels the
        ' pending changes, and the Cancel state that follows lets Action_NuevaVenta open a fresh
        ' sale.
        If Me.RecordsState = UI.RecordsState.Cancel OrElse Me.RecordsState = UI.RecordsState.Modified Then Exit Sub
        Dim result As System.Windows.Forms.DialogResult = Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("¿Desea cancelar los cambios pendientes y generar nueva venta?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = System.Windows.Forms.DialogResult.Yes Then
            Me.Cancel.InvokeOnClick()
            Action_NuevaVenta()
        End If
    End Sub

#End Region

#End Region

End Class
