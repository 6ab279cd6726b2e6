' A Windows Forms maintenance screen that draws the tanks of the current nave as movable controls
' on a scrollable panel, over an optional background image. On each navigation it reloads the
' background image. It then redraws the tank controls, either from the mDepositosNave detail rows
' or, while the diagram filter panel is visible, from a filtered query. Each control is built from
' one tank row plus the mVinosNave wine rows sharing its IDDeposito. The control's Name holds that
' IDDeposito, and every handler uses it to find the row again and write size, position, lock and
' colour back into mDepositosNave. Option Compare Text makes string comparisons such as the
' IDArticulo match in SetArticuloColor case-insensitive.
Option Compare Text

Imports System.Drawing
Imports System.Windows.Forms
Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class BdgDgrmNave : Inherits Expertis.Engine.UI.SimpleMnto


    ''' <summary>
    ''' Tank rows linked to the nave by IDNave. They are the source of each drawn control and
    ''' receive its size, position, colour and lock changes.
    ''' </summary>
    Dim mDepositosNave As NeededData
    ''' <summary>
    ''' Wine rows of the view frmBdgDgrmNave, linked by IDNave and looked up per tank through
    ''' GetVinos.
    ''' </summary>
    Dim mVinosNave As NeededData
    ''' <summary>
    ''' Article colour rows that SetArticuloColor updates or adds when the user recolours a wine
    ''' volume.
    ''' </summary>
    Dim mArtColor As NeededData
    ''' <summary>
    ''' Volume under the cursor when the tank context menu opened. It is set in MnuCtxDpst_Popup and
    ''' read by MnuCtxDpstColorArt_Click.
    ''' </summary>
    Dim mMnuCtxVolumen As Volumen
    ''' <summary>
    ''' Background image loaded from the path in the nave's Imagen column. It is disposed before
    ''' being replaced.
    ''' </summary>
    Dim CurrentImage As Image


#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call

        mDepositosNave = New NeededData
        mDepositosNave.EntityName = GetType(BdgDeposito).Name
        mDepositosNave.Name = mDepositosNave.EntityName
        mDepositosNave.RelationMode = RelationMode.Detail
        mDepositosNave.PrimaryDataFields = New String() {"IDNave"}
        mDepositosNave.SecondaryDataFields = mDepositosNave.PrimaryDataFields
        Me.AddDataItem(mDepositosNave)
        ' Wine data comes from a view and is joined to the nave on IDNave on both sides.
        mVinosNave = New NeededData("frmBdgDgrmNave", RelationMode.Detail, New String() {"IDNave"}, New String() {"IDNave"})
        Me.AddDataItem(mVinosNave)

        ' The article colour data is requested with only a NoRowsFilterItem. SetArticuloColor adds
        ' a row for any article it does not find, so it never relies on rows being loaded here.
        Dim filtro As New Filter
        filtro.Add(New NoRowsFilterItem)

        mArtColor = New NeededData
        mArtColor.ViewName = "frmBdgDgrmNaveColor"
        mArtColor.Name = mArtColor.ViewName
        mArtColor.EntityName = GetType(Business.Negocio.Articulo).Name
        mArtColor.Filter = filtro
        Me.AddDataItem(mArtColor)

        'Menu de acciones
        FormActions.Add("Añadir Depósito", AddressOf AddDeposito)
        FormActions.Add("Asignar imagen de fondo", AddressOf SetImagen)
        FormActions.Add("Eliminar imagen", AddressOf DelImagen)
        FormActions.Add("Lanzar Coste Vino por estancia en Nave", AddressOf AccionCosteVino)
        FormActions.Add("Ver Histórico", AddressOf AccionVerHitorico)

        ' The last-analysis tab is selected again every time the diagram is redrawn or a tank is
        ' clicked.
        Me.BdgOrigenVino1.tpUltAnalisis.Selected = True

        ' The data panel stays hidden until a tank is clicked. DpstClick opens it and clicking the
        ' empty panel hides it again.
        Me.uiDataPanel.AutoHide = True

        ' A saved width is applied only when positive, otherwise the designer width stays.
        ' BdgDgrmNave_Closing stores the width again.
        Dim iSizePanel As Integer = General.GetSizePanel("BdgDgrmNave")
        If iSizePanel > 0 Then
            Me.uiDataPanel.Width = iSizePanel
        End If
    End Sub

#End Region

    Private Sub BdgDgrmNave_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The tank-type filter combo is filled from the TipoDeposito enumeration.
        Dim oEnumDep As New EnumData(GetType(TipoDeposito))

        Me.FilterCriteriaDiagrama1.cbxTipoDep.DataSource = oEnumDep
    End Sub
    Private Sub BdgDgrmNave_Navigated(ByVal sender As Object, ByVal e As Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated

        'Se lee la tabla de Depositos
        Dim dtDeposito As DataTable = mDepositosNave.Data
        ' The image is reloaded before redrawing so that the Paint handler shows the new nave's
        ' background.
        SetCurrentImage()

        ' While the filter panel is visible, its criteria keep applying after a record change
        ' instead of showing every tank.
        If Me.FilterCriteriaDiagrama1.Visible = True Then
            'Mantener el filtro del diagrama aunque cambien de registro
            FiltrarDiagrama()
        Else
            PintarDepositos()
        End If

    End Sub
    ''' <summary>
    ''' When no table is passed, the unfiltered detail data is drawn.
    ''' </summary>
    Private Sub PintarDepositos(Optional ByVal dtDepositos As DataTable = Nothing)

        'Se deciden si se lee o no dtDepositos y se crea un nuevo array de cajas y se pintan

        If dtDepositos Is Nothing Then
            dtDepositos = Me.mDepositosNave.Data
        End If

        ' Disposing a control also removes it from its parent's collection and shifts later
        ' indices, so the loop runs from the last index down.
        For iCtl As Integer = Me.PaintPanel.Controls.Count - 1 To 0 Step -1
            Me.PaintPanel.Controls(iCtl).Dispose()
        Next
        Me.PaintPanel.Controls.Clear()
        For Each odwPosDep As DataRow In dtDepositos.Rows
            'Creamos el objecto DepBarrica o deposito y lo pintamos 
            AddCtrlDeposito(odwPosDep)
        Next
        Me.PaintPanel.Refresh()

        Me.BdgOrigenVino1.tpUltAnalisis.Selected = True
        ' No tank is selected after a redraw, so the origin view is cleared.
        Me.BdgOrigenVino1.SetIDVino(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' The clicked control's Name is its IDDeposito. If the tank has no wines, vinosID stays
    ''' Nothing and SetIDVino receives Nothing.
    ''' </summary>
    Private Sub DpstClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim vinosDpst As DataRow()
        Dim vinosID() As Guid
        ' Llamar a BdgOrigenVino.SetIDVino()
        vinosDpst = GetVinos(CType(sender, Control).Name)
        ' Length is used as a Boolean here, so any nonzero count counts as True.
        If Not vinosDpst Is Nothing AndAlso vinosDpst.Length Then
            ReDim vinosID(vinosDpst.Length - 1)
            Dim i As Integer
            For i = 0 To vinosDpst.Length - 1
                vinosID(i) = CType(vinosDpst(i)("IDVino"), Guid)
            Next
        End If
        Me.BdgOrigenVino1.tpUltAnalisis.Selected = True
        Me.BdgOrigenVino1.SetIDVino(vinosID, Nothing)
        Me.uiDataPanel.AutoHide = False
        Me.PaintPanel.Focus()
    End Sub

    ''' <summary>
    ''' Filters the in-memory wine table. For example, "D01" returns every wine row whose IDDeposito
    ''' is D01, or an empty array.
    ''' </summary>
    Private Function GetVinos(ByVal IDDeposito As String) As DataRow()
        Dim dtVinos As DataTable = mVinosNave.Data
        Return dtVinos.Select(AdoFilterComposer.ComposeFilter("IDDeposito", FilterOperator.Equal, IDDeposito))
    End Function

    ''' <summary>
    ''' Keeps Ancho and Alto in the tank row equal to the control's current size.
    ''' </summary>
    Private Sub DpstSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim oDep As Control = CType(sender, Control)
        Dim oDpstRow As DataRow = GetDpstRowFromCtl(oDep)
        If Not oDpstRow Is Nothing Then
            oDpstRow("Ancho") = oDep.Width
            oDpstRow("Alto") = oDep.Height
        End If
    End Sub
    
    ''' <summary>
    ''' Positions are stored in panel content coordinates. AutoScrollPosition is negative when
    ''' scrolled, so with the panel scrolled 100 px right (X = -100) a control at Left 30 stores
    ''' PosX 130.
    ''' </summary>
    Private Sub DpstLocationChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim oDep As Control = CType(sender, Control)
        Dim oDpstRow As DataRow = GetDpstRowFromCtl(oDep)
        If Not oDpstRow Is Nothing Then
            ' Each column is assigned only when it differs, so a move that leaves the stored value
            ' unchanged writes nothing.
            If Not oDpstRow("PosX") = oDep.Left - Me.PaintPanel.AutoScrollPosition.X Then
                oDpstRow("PosX") = oDep.Left - Me.PaintPanel.AutoScrollPosition.X
            End If
            If Not oDpstRow("PosY") = oDep.Top - Me.PaintPanel.AutoScrollPosition.Y Then
                oDpstRow("PosY") = oDep.Top - Me.PaintPanel.AutoScrollPosition.Y
            End If

        End If
    End Sub

    ''' <summary>
    ''' Builds one tank control from its row. Barrel tanks become a barrel stack; any other type
    ''' becomes a plain tank whose text lists its wines.
    ''' </summary>
    Private Sub AddCtrlDeposito(ByVal rwDep As DataRow)
        Dim oDpstClr As Color
        ' A null Color leaves oDpstClr at the default Color value, which is also the fallback
        ' colour for each volume.
        If Not rwDep.IsNull("Color") Then
            oDpstClr = Color.FromArgb(rwDep("Color"))
        End If

        Dim rwDepVinos As DataRow() = Me.GetVinos(rwDep("IDDeposito"))
        Dim oCtlDpst As CtrlDepositoBase

        If rwDep("TipoDeposito") = TipoDeposito.Barrica Then
            oCtlDpst = New CtrlPilaBarricas
            CType(oCtlDpst, CtrlPilaBarricas).Base = rwDep("Base")
            CType(oCtlDpst, CtrlPilaBarricas).Altura = rwDep("Altura")
            ' A barrel stack with Base or Altura of zero falls back to 10 across and 3 high.
            If CType(oCtlDpst, CtrlPilaBarricas).Base = 0 Then CType(oCtlDpst, CtrlPilaBarricas).Base = 10
            If CType(oCtlDpst, CtrlPilaBarricas).Altura = 0 Then CType(oCtlDpst, CtrlPilaBarricas).Altura = 3
            CType(oCtlDpst, CtrlPilaBarricas).Disposicion = rwDep("Disposicion")
            CType(oCtlDpst, CtrlPilaBarricas).Llenado = rwDep("Llenado")
            CType(oCtlDpst, CtrlPilaBarricas).Orientacion = rwDep("Orientacion")
        Else
            oCtlDpst = New CtrlDeposito
            Dim rw As DataRow
            For Each rw In rwDepVinos
                ' Each wine adds a blank line and then its article. Two wines give CRLF ART1 CRLF
                ' CRLF ART2, so the text starts on a new line when appended after the "o:" line
                ' below.
                If Len(oCtlDpst.Text) > 0 Then oCtlDpst.Text &= vbCrLf
                oCtlDpst.Text &= vbCrLf & rw("IDArticulo")
                ' The lot is added only when non-empty and the wine row's type is not barrel, with
                ' null treated as 0. `And` evaluates both sides.
                If Length(rw("Lote")) > 0 And Nz(rw("TipoDeposito"), 0) <> TipoDeposito.Barrica Then _
                    oCtlDpst.Text &= vbCrLf & rw("Lote")
                ' Estado ends as the last wine's state, or "-" when that wine has none. A tank
                ' with no wines leaves it unset.
                If Length(rw("IdEstadoVino")) > 0 Then
                    oCtlDpst.Estado = rw("IdEstadoVino")
                Else
                    oCtlDpst.Estado = "-"
                End If
            Next
        End If

        oCtlDpst.Capacidad = CType(rwDep("Capacidad"), Double)
        ' A tank without a stated capacity shows its contents as the capacity. For example, wines
        ' of 500 and 300 give Capacidad 800.
        If oCtlDpst.Capacidad = 0 Then
            For i As Integer = 0 To rwDepVinos.Length - 1
                oCtlDpst.Capacidad += rwDepVinos(i)("Cantidad")
            Next
        End If

        Dim oVol() As Volumen
        ' ReDim to Length - 1 gives an empty array when the tank holds no wines. There is one
        ' Volumen per wine, in the order of the wine rows.
        ReDim oVol(rwDepVinos.Length - 1)
        For i As Integer = 0 To rwDepVinos.Length - 1
            Dim oVolClr As Color = oDpstClr
            If Not rwDepVinos(i).IsNull("Color") Then
                oVolClr = Color.FromArgb(rwDepVinos(i)("Color"))
            End If

            oVol(i) = New Volumen(CType(rwDepVinos(i)("IDVino"), Guid), CType(rwDepVinos(i)("Cantidad"), Double), oVolClr, rwDepVinos(i)("IDArticulo"))

        Next
        oCtlDpst.Volumenes = oVol
        oCtlDpst.Color = oDpstClr
        ' The Name carries the IDDeposito key that every handler uses to find the row, so it must
        ' not be changed elsewhere.
        oCtlDpst.Name = rwDep("IDDeposito")
        oCtlDpst.Left = rwDep("PosX")
        oCtlDpst.Top = rwDep("PosY")
        oCtlDpst.Width = rwDep("Ancho")
        oCtlDpst.Height = rwDep("Alto")
        oCtlDpst.Locked = rwDep("Bloqueado")
        If TypeOf (oCtlDpst) Is CtrlDeposito Then
            ' The plain-tank caption is the tank ID, then "c:" for capacity and "o:" for the
            ' Ocuped total, each with group separators, then the wine lines and the state.
            oCtlDpst.Text = oCtlDpst.Name & vbCrLf & "c: " & oCtlDpst.Capacidad.ToString("#,0") & vbCrLf & _
                            "o: " & oCtlDpst.Ocuped.ToString("#,0") & oCtlDpst.Text & vbCrLf & _
                            oCtlDpst.Estado
        Else
            oCtlDpst.Text = oCtlDpst.Name
        End If
        Me.PaintPanel.Controls.Add(oCtlDpst)
        ' Handlers are attached per control and all controls share the one MnuCtxDpst context
        ' menu.
        AddHandler oCtlDpst.Click, AddressOf DpstClick
        AddHandler oCtlDpst.SizeChanged, AddressOf DpstSizeChanged
        AddHandler oCtlDpst.LocationChanged, AddressOf DpstLocationChanged
        oCtlDpst.ContextMenu = Me.MnuCtxDpst
        oCtlDpst.Visible = True
    End Sub

    ''' <summary>
    ''' The search offers only tanks with no nave. ImportRow adds a copy, so the copy is selected
    ''' again before IDNave and the default 50 x 60 size are set on it.
    ''' </summary>
    Private Sub AddDeposito()
        Dim oSearch As New AdvancedSearch
        oSearch.EntityName = GetType(BdgDeposito).Name
        oSearch.PredefinedFilter = New IsNullFilterItem("IDNave")
        oSearch.Open()
        If Not oSearch.SelectedRow Is Nothing Then
            Dim rwDep As DataRow = oSearch.SelectedRow.Rows(0)
            Me.mDepositosNave.Data.ImportRow(rwDep)
            Dim rwInsert() As DataRow = Me.mDepositosNave.Data.Select(AdoFilterComposer.ComposeStringFilter("IDDeposito", FilterOperator.Equal, CType(rwDep("IDDeposito"), String)))
            ' Length is used as a Boolean here, so any nonzero count counts as True.
            If rwInsert.Length Then
                rwDep = rwInsert(0)
                rwDep("IDNave") = CurrentRow("IDNave")
                rwDep("Ancho") = 50
                rwDep("Alto") = 60
                Me.AddCtrlDeposito(rwDep)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The dialog supplies the nave and date range. CrearVinosCentro runs through ExecuteTask, and
    ''' the success message is shown once that call returns.
    ''' </summary>
    Private Sub AccionCosteVino()
        Dim f As New frmLanzarCosteVino
        f.Nave = CStr(Me.CurrentRow("IDNave"))
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim dave As New Business.Bodega.BdgNave
            Dim st As New Business.Bodega.BdgNave.StCrearVinosCentro(f.Nave, f.FechaDesde, f.FechaHasta)
            UI.ExpertisApp.ExecuteTask(AddressOf Business.Bodega.BdgNave.CrearVinosCentro, st)
            UI.ExpertisApp.GenerateMessage("Operación realizada con éxito.")
        End If
    End Sub

    ''' <summary>
    ''' Shows the history dialog restricted to the current nave.
    ''' </summary>
    Private Sub AccionVerHitorico()
        With New frmNaveHist
            .FilterCriteria = New StringFilterItem("IDNave", FilterOperator.Equal, Me.CurrentRow("IDNave"))
            .ShowDialog()
        End With
    End Sub

    ''' <summary>
    ''' Returns the first tank row whose IDDeposito equals the control's Name. When none matches,
    ''' the function falls through and returns Nothing, which callers check.
    ''' </summary>
    Private Function GetDpstRowFromCtl(ByVal oDep As Control) As DataRow
        Dim sDpstID As String = oDep.Name
        Dim rwDpsts() As DataRow = Me.mDepositosNave.Data.Select(AdoFilterComposer.ComposeStringFilter("IDDeposito", FilterOperator.Equal, sDpstID))
        If rwDpsts.Length Then
            Return rwDpsts(0)
        End If
    End Function

    ''' <summary>
    ''' The lock tick mirrors the control's state. The volume under the cursor, converted from
    ''' screen to client coordinates, is remembered, and article recolouring is enabled only when
    ''' there is one.
    ''' </summary>
    Private Sub MnuCtxDpst_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuCtxDpst.Popup
        Me.MnuCtxDpstLocked.Checked = CType(Me.MnuCtxDpst.SourceControl, MoveableControl).Locked
        If TypeOf Me.MnuCtxDpst.SourceControl Is CtrlDepositoBase Then
            Dim oCtlDpst As CtrlDepositoBase = CType(Me.MnuCtxDpst.SourceControl, CtrlDepositoBase)
            mMnuCtxVolumen = oCtlDpst.GetVolumenFromPoint(oCtlDpst.PointToClient(Cursor.Position))
            Me.MnuCtxDpstColorArt.Enabled = (Not mMnuCtxVolumen Is Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Toggles the lock and stores it in Bloqueado, which AddCtrlDeposito reads back on the next
    ''' redraw.
    ''' </summary>
    Private Sub MnuCtxDpstLocked_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuCtxDpstLocked.Click
        Dim oCtl As MoveableControl = CType(CType(sender, MenuItem).GetContextMenu.SourceControl, MoveableControl)
        oCtl.Locked = Not oCtl.Locked
        Dim rwDpst As DataRow = Me.GetDpstRowFromCtl(oCtl)
        If Not rwDpst Is Nothing Then rwDpst("Bloqueado") = oCtl.Locked
    End Sub

    ''' <summary>
    ''' The colour is stored as an ARGB integer, the same form AddCtrlDeposito turns back into a
    ''' Color with FromArgb.
    ''' </summary>
    Private Sub MnuCtxDpstColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuCtxDpstColor.Click
        Dim dlgClr As New System.Windows.Forms.ColorDialog
        If dlgClr.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim oCtl As Control = CType(sender, MenuItem).GetContextMenu.SourceControl
            Dim oDpstRow As DataRow = Me.GetDpstRowFromCtl(oCtl)
            oDpstRow("Color") = dlgClr.Color.ToArgb
            If TypeOf oCtl Is CtrlDepositoBase Then
                With CType(oCtl, CtrlDepositoBase)
                    If Not oDpstRow Is Nothing Then
                        .Color = dlgClr.Color
                        .Refresh()
                    End If
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' With one wine in the tank, the cost form opens for it directly. With several, frmSelectVino
    ''' picks one for today's date. With none, nothing happens.
    ''' </summary>
    Private Sub MnuCtxDesglose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuCtxDesglose.Click
        Dim rwVinos As DataRow()
        Dim dtVinos As DataTable = mVinosNave.Data
        Dim oDep As Control = CType(CType(sender, MenuItem).GetContextMenu.SourceControl, Control)

        rwVinos = dtVinos.Select(AdoFilterComposer.ComposeFilter("IDDeposito", FilterOperator.Equal, oDep.Name))
        If Not rwVinos Is Nothing AndAlso rwVinos.Length Then
            If rwVinos.Length = 1 Then
                UI.ExpertisApp.OpenForm( _
                    "BDGCOSTE", New GuidFilterItem("IDVino", FilterOperator.Equal, CType(rwVinos(0)("IDVino"), Guid)), Nothing, _
                    Nothing)
            Else
                With New frmSelectVino
                    .Fecha = Date.Now
                    .Deposito = oDep.Name
                    .FilterCriteria = New StringFilterItem("IDDeposito", oDep.Name)
                    If .ShowDialog = Windows.Forms.DialogResult.OK Then
                        UI.ExpertisApp.OpenForm( _
                            "BDGCOSTE", New GuidFilterItem("IDVino", .Vino), Nothing, _
                            Nothing)
                    End If
                End With
            End If
        End If
    End Sub

    Private Sub MnuCtxCostevendimia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuCtxCostevendimia.Click
        Dim oCtlDpst As CtrlDepositoBase = CType(CType(sender, MenuItem).GetContextMenu.SourceControl, CtrlDepositoBase)
        If oCtlDpst.Volumenes Is Nothing OrElse oCtlDpst.Volumenes.Length = 0 Then
            ExpertisApp.GenerateMessage("El depósito está vacío")
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Opens the harvest-cost history for the tank named by the control.
    ''' </summary>
    Private Sub MnuCtxVerCostevendimia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuCtxVerCostevendimia.Click
        Dim oCtlDpst As CtrlDepositoBase = CType(CType(sender, MenuItem).GetContextMenu.SourceControl, CtrlDepositoBase)
        With New frmCosteVendimiaHist
            .IDDeposito = oCtlDpst.Name
            .ShowDialog()
        End With
    End Sub

    ''' <summary>
    ''' Recolours the volume picked in the Popup handler. It then finds that volume's wine by IDVino
    ''' and records the colour against the wine's article. The control is repainted in every case
    ''' once a colour is chosen.
    ''' </summary>
    Private Sub MnuCtxDpstColorArt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuCtxDpstColorArt.Click
        Dim dlgClr As New System.Windows.Forms.ColorDialog
        If dlgClr.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim oCtl As Control = CType(sender, MenuItem).GetContextMenu.SourceControl
            If TypeOf oCtl Is CtrlDepositoBase Then
                If Not Me.mMnuCtxVolumen Is Nothing Then
                    mMnuCtxVolumen.Color = dlgClr.Color
                    Dim rwDepVinos As DataRow() = Me.GetVinos(oCtl.Name)
                    For Each rwVin As DataRow In rwDepVinos
                        ' Guid.Equals(Object) is True only for a boxed Guid of equal value.
                        If Me.mMnuCtxVolumen.ID.Equals(rwVin("IDVino")) Then
                            SetArticuloColor(rwVin("IDArticulo"), dlgClr.Color, rwVin("Color"))
                            Exit For
                        End If
                    Next
                End If
            End If
            oCtl.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Updates the article's colour row if present. Otherwise it adds a row with the old colour,
    ''' accepts it, and then sets the new colour, so the row becomes a modified row instead of a new
    ''' one.
    ''' </summary>
    Private Sub SetArticuloColor(ByVal IDArticulo As String, ByVal oClr As System.Drawing.Color, ByVal oClrOld As Object)
        Dim oArtColData As DataTable = Me.mArtColor.Data
        Dim odrwIDArti As DataRow
        For Each rwArtColor As DataRow In oArtColData.Rows
            If rwArtColor("IDArticulo") = IDArticulo Then
                rwArtColor("Color") = oClr.ToArgb
                Exit Sub
            End If
        Next

        ' The value array assumes the columns are ordered IDArticulo, then Color. The old colour
        ' may be DBNull.
        odrwIDArti = oArtColData.Rows.Add(New Object() {IDArticulo, oClrOld})
        odrwIDArti.AcceptChanges()
        odrwIDArti("Color") = oClr.ToArgb
    End Sub

    ''' <summary>
    ''' Only the file path is stored in Imagen, so the picture must still exist at that path to show
    ''' later.
    ''' </summary>
    Private Sub SetImagen()
        Dim dlgOpenImagen As New OpenFileDialog
        dlgOpenImagen.RestoreDirectory = True
        If dlgOpenImagen.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If Not CurrentRow Is Nothing Then
                CurrentRow("Imagen") = dlgOpenImagen.FileName
                SetCurrentImage()
                Me.PaintPanel.Refresh()
            End If
        End If
    End Sub

    Private Sub DelImagen()
        If Not CurrentRow Is Nothing Then
            CurrentRow("Imagen") = DBNull.Value
            SetCurrentImage()
            Me.PaintPanel.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Disposes the previous image first. A null path or a missing file leaves no background,
    ''' without an error.
    ''' </summary>
    Private Sub SetCurrentImage()
        If Not Me.CurrentImage Is Nothing Then Me.CurrentImage.Dispose()
        Me.CurrentImage = Nothing
        If CurrentRow Is Nothing Then Return
        If CurrentRow.IsNull("Imagen") Then Return
        If System.IO.File.Exists(CStr(CurrentRow("Imagen"))) Then
            ' Image.FromFile keeps the file open until the image is disposed, which the next call
            ' to this method does.
            Me.CurrentImage = Image.FromFile(CStr(CurrentRow("Imagen")))
        End If
    End Sub

    Private Sub PaintPanel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PaintPanel.Paint
        If Me.CurrentImage Is Nothing Then Exit Sub
        ' Drawing at AutoScrollPosition scrolls the background with the controls, matching the
        ' coordinates stored in PosX and PosY.
        e.Graphics.DrawImage(Me.CurrentImage, Me.PaintPanel.AutoScrollPosition)
    End Sub

    ''' <summary>
    ''' Detaches the tank from the nave by clearing IDNave. The row remains in the data, and
    ''' AddDeposito can offer the tank again since its IDNave is now null.
    ''' </summary>
    Private Sub MnuCtxDpstDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuCtxDpstDel.Click
        Dim oCtlDpst As CtrlDepositoBase = CType(CType(sender, MenuItem).GetContextMenu.SourceControl, CtrlDepositoBase)
        Dim rwDpsts As DataRow() = Me.mDepositosNave.Data.Select(AdoFilterComposer.ComposeStringFilter("IDDeposito", FilterOperator.Equal, oCtlDpst.Name))
        If rwDpsts.Length > 0 Then
            rwDpsts(0)("IDNave") = DBNull.Value
            Me.PaintPanel.Controls.Remove(oCtlDpst)
        End If

    End Sub

    ''' <summary>
    ''' Clicking the empty panel takes focus on mouse down and, on click, hides the data panel that
    ''' DpstClick opened.
    ''' </summary>
    Private Sub PaintPanel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PaintPanel.MouseDown
        Me.PaintPanel.Focus()
    End Sub
    Private Sub PaintPanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaintPanel.Click
        Me.uiDataPanel.AutoHide = True
    End Sub
#Region "Navegación y filtros"
    ''' <summary>
    ''' With criteria set, the current nave is added to them and tanks are queried from
    ''' frmBdgDgrmNaveDeposito. That table only supplies the drawn values, since handlers still
    ''' write back to mDepositosNave by IDDeposito.
    ''' </summary>
    Private Sub FiltrarDiagrama()
        Dim oFilter As Filter = Me.FilterCriteriaDiagrama1.GetFilterCriteria
        If oFilter.Count() > 0 Then
            oFilter.Add(New StringFilterItem("IDNave", Me.CurrentRow("IDNave")))
            Dim dtDeposito As DataTable = New DataEngine().Filter("frmBdgDgrmNaveDeposito", oFilter, Nothing, Nothing, False, False)
            PintarDepositos(dtDeposito)
        Else
            PintarDepositos()
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides the criteria panel, with the execute and clear commands following its
    ''' visibility.
    ''' </summary>
    Private Sub ShowFilterCriteria1_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ShowFilterCriteria1.Click
        Me.FilterCriteriaDiagrama1.Visible = Not Me.FilterCriteriaDiagrama1.Visible
        Me.ExecuteFilter1.Visible = CType(Me.FilterCriteriaDiagrama1.Visible, Integer)
        Me.ClearFilter1.Visible = CType(Me.FilterCriteriaDiagrama1.Visible, Integer)
    End Sub
    Private Sub ExecuteFilter1_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ExecuteFilter1.Click
        FiltrarDiagrama()
    End Sub

    ''' <summary>
    ''' Only the criteria are cleared. The diagram keeps its current tanks until the filter is run
    ''' again or the record changes.
    ''' </summary>
    Private Sub ClearFilter1_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ClearFilter1.Click
        Me.FilterCriteriaDiagrama1.ClearFilterCriteria()
    End Sub

    ''' <summary>
    ''' Stores the data panel width that the constructor restores.
    ''' </summary>
    Private Sub BdgDgrmNave_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        General.SaveSizePanel(uiDataPanel.Width, "BdgDgrmNave")
    End Sub
#End Region
End Class
