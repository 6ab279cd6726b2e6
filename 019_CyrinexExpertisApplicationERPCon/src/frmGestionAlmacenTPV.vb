' A point-of-sale stock lookup dialog. It filters the stock view vFrmMntoTPVGestionVentaStocks by
' an article code or barcode, a parent article and up to five characteristics, then fills GrdStock
' with the rows and their summed physical stock. It also loads the article's prices from
' vFrmMntoTPVTarifaArticulo, limited to the tariffs the caller supplied. The caller must assign
' SelDataTPV before the form loads, because Load calls LoadData and then LoadButtons, and
' LoadButtons reads it. Picking a stock row closes the dialog with OK and exposes IDArticulo and
' IDAlmacen; the other exits close with Cancel.
Option Compare Text

Imports System
Imports System.Collections.Generic

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DatosGenerales
Imports Cyrinex.Expertis.Engine.BE

Imports Cyrinex.Expertis.Business.Negocio

Imports Cyrinex.Expertis.Engine.UI

Public Class frmGestionAlmacenTPV

#Region "Declaraciones"
    ''' <summary>
    ''' Shared POS context. LoadButtons and Action_Solicitud dereference it, so it must be set
    ''' before Load or before F1 is pressed.
    ''' </summary>
    Private MSelDataTPV As DataTPV
    ''' <summary>
    ''' Every shortcut label created while Ctrl is held is tracked here, so LiberarEtiquetasAtajo
    ''' can release them all at once.
    ''' </summary>
    Private mEtiquetasAtajo As New List(Of Label)

    Public WriteOnly Property SelDataTPV() As DataTPV
        Set(ByVal value As DataTPV)
            MSelDataTPV = value
        End Set
    End Property

    Protected mIDArticulo As String
    ''' <summary>
    ''' The getter and setter use different storage. Setting writes the search text box, so a value
    ''' assigned before Load triggers a search in LoadData. Getting returns only the article picked
    ''' from the stock grid.
    ''' </summary>
    Public Property IDArticulo() As String
        Get
            Return mIDArticulo
        End Get
        Set(ByVal Value As String)
            TxtCodigo.Text = Value
        End Set
    End Property

    Protected mIDAlmacen As String
    Public ReadOnly Property IDAlmacen() As String
        Get
            Return mIDAlmacen
        End Get
    End Property

    ''' <summary>
    ''' Tariff conditions joined with Or and nested into the price query in Action_Buscar. Each
    ''' assignment of Tarifas appends to the existing conditions rather than replacing them.
    ''' </summary>
    Protected FilTarifas As New Filter(FilterUnionOperator.Or)
    Public WriteOnly Property Tarifas() As DataTable
        Set(ByVal Value As DataTable)
            Dim dr As DataRow
            ' Select with no arguments returns every row, so each row adds one IDTarifa equality.
            For Each dr In Value.Select
                FilTarifas.Add("IDTarifa", FilterOperator.Equal, dr("IDTarifa"))
            Next
        End Set
    End Property

#End Region

#Region " Métodos - Eventos - Funciones - Metodos y Funciones "
    ''' <summary>
    ''' Searches on open only when a code was preset through IDArticulo.
    ''' </summary>
    Protected Overridable Sub LoadData()
        If [Global].Length(TxtCodigo.Text) > 0 Then
            Action_Buscar()
        End If
    End Sub

    ''' <summary>
    ''' Buttons come from the shared DataTPV collection, and disabled ones are skipped. The width is
    ''' divided by the total count, disabled buttons included. For example, a 600-pixel panel with 4
    ''' buttons gives each 600/4 - 6 = 144 pixels. The handler is removed before it is added so a
    ''' button reused by another instance of this form is not subscribed twice.
    ''' </summary>
    Protected Overridable Sub LoadButtons()
        For Each ctrl As Button In MSelDataTPV.OpcionesStockButtons
            If ctrl.Enabled Then
                ctrl.Height = FlowOpcionesStock.Height - 6
                ctrl.Width = Math.Floor(FlowOpcionesStock.Width / MSelDataTPV.OpcionesStockButtons.Count - 6)

                FlowOpcionesStock.Controls.Add(ctrl)
                RemoveHandler ctrl.Click, AddressOf Btn_Click
                AddHandler ctrl.Click, AddressOf Btn_Click
            End If
        Next
    End Sub

#Region "Busqueda"
    Protected WithEvents AdvArticulo As AdvSearch = New Cyrinex.Expertis.Engine.UI.AdvSearch With {.EntityName = "Articulo", .SecondaryDataFields = "IDArticulo"}
    ''' <summary>
    ''' Searches only articles with Venta = 1 and Activo = 1, matching on ID, description or
    ''' barcode. The name of the clicked button decides which text box receives the first selected
    ''' row's IDArticulo.
    ''' </summary>
    Protected Overridable Sub AbrirBusquedaArticulo(ByVal sender As Object)
        Dim Fil As Filter

        Dim ads As New BuscadorTPV
        ads.EntityName = "Articulo"
        ads.ViewName = "AdvArticulo"

        Dim DGCols As New List(Of DataGrdColInfo)
        Dim FindCols As List(Of String)

        DGCols.Add(New DataGrdColInfo("IDArticulo", "Cod. Artículo", 150, True))
        DGCols.Add(New DataGrdColInfo("DescArticulo", "Desc. Artículo", 300, True))

        FindCols = New List(Of String)
        FindCols.Add("IDArticulo")
        FindCols.Add("DescArticulo")
        FindCols.Add("CodigoBarras")

        ads.GridCols = DGCols
        ads.FindCols = FindCols
        ads.CampoReferencia = "IDArticulo"

        Fil = New Filter
        Fil.Add("Venta", FilterOperator.Equal, 1)
        Fil.Add("Activo", FilterOperator.Equal, 1)

        ads.FilterResult = Fil

        If ads.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim dt As Data.DataTable = ads.Resultado
            Select Case CType(sender, Button).Name
                Case "BtnCodigo"
                    TxtCodigo.Text = dt.Rows(0)("IDArticulo")

                Case "BtnArticuloPadre"
                    TxtArticuloPadre.Text = dt.Rows(0)("IDArticulo")

            End Select
        End If
    End Sub

    ''' <summary>
    ''' The entity, view and column names are built by appending the number; for example, 3 gives
    ''' CaracteristicaArticulo3, tbCaracteristicaArticulo3 and IDCaracteristica3. For a number
    ''' outside 1 to 5 the dialog still opens, but no text box receives the result.
    ''' </summary>
    Protected Overridable Sub AbrirBusquedaCaracteristica(ByVal IntNumCaract As Integer)
        Dim ads As New BuscadorTPV
        ads.EntityName = "CaracteristicaArticulo" & IntNumCaract
        ads.ViewName = "tbCaracteristicaArticulo" & IntNumCaract

        Dim DGCols As New List(Of DataGrdColInfo)
        Dim FindCols As List(Of String)

        DGCols.Add(New DataGrdColInfo("IDCaracteristica" & IntNumCaract, "Característica", 150, True))
        DGCols.Add(New DataGrdColInfo("DescCaracteristica" & IntNumCaract, "Desc. Característica", 300, True))

        ads.GridCols = DGCols

        FindCols = New List(Of String)
        FindCols.Add("IDCaracteristica" & IntNumCaract)
        FindCols.Add("DescCaracteristica" & IntNumCaract)
        ads.FindCols = FindCols

        ads.CampoReferencia = "IDCaracteristica" & IntNumCaract

        If ads.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim dt As Data.DataTable = ads.Resultado
            Select Case IntNumCaract
                Case 1
                    TxtCaract1.Text = dt.Rows(0)("IDCaracteristica" & IntNumCaract)
                Case 2
                    TxtCaract2.Text = dt.Rows(0)("IDCaracteristica" & IntNumCaract)
                Case 3
                    TxtCaract3.Text = dt.Rows(0)("IDCaracteristica" & IntNumCaract)
                Case 4
                    TxtCaract4.Text = dt.Rows(0)("IDCaracteristica" & IntNumCaract)
                Case 5
                    TxtCaract5.Text = dt.Rows(0)("IDCaracteristica" & IntNumCaract)
            End Select
        End If
    End Sub
#End Region

#Region "Acciones"
    ''' <summary>
    ''' The button name is read late-bound from sender. Because of Option Compare Text, these
    ''' comparisons ignore case.
    ''' </summary>
    Protected Overridable Sub Btn_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim NombreBtn As Object

        NombreBtn = sender.name
        If NombreBtn = "BtnSolicitud" Then
            Action_Solicitud()
        ElseIf NombreBtn = "BtnBuscar" Then
            Action_Buscar()
        ElseIf NombreBtn = "BtnLimpiarFiltros" Then
            Action_Limpiar()
        ElseIf NombreBtn = "BtnSalir" Then
            Action_Salir()
        End If
    End Sub

    ''' <summary>
    ''' Passes the management centre from the shared context as IDCentroGestion, opens the SOLTRANS
    ''' form, and then closes this dialog with Cancel.
    ''' </summary>
    Protected Overridable Sub Action_Solicitud()
        Dim ArgsH As New System.Collections.Hashtable

        If [Global].Length(MSelDataTPV.IDCentroGestion) > 0 Then
            ArgsH.Add("IDCentroGestion", MSelDataTPV.IDCentroGestion)
        Else
            ArgsH.Add("IDCentroGestion", MSelDataTPV.IDCentroGestion)
        End If

        ExpertisApp.OpenForm("SOLTRANS", Nothing, ArgsH, Nothing)

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' The code box is resolved in three steps. First it is treated as a barcode on Articulo. If
    ''' nothing is found, ArticuloCodigoBarras is checked. Otherwise the text is used as the
    ''' IDArticulo itself. IDArtTarifa keeps the resolved ID for the price query. For example, a
    ''' barcode found only in ArticuloCodigoBarras with IDArticulo A1 filters both stock and prices
    ''' by A1.
    ''' </summary>
    Protected Overridable Sub Action_Buscar()
        Dim dt As DataTable
        Dim Fil As New Filter
        Dim dtIDArt As DataTable
        Dim badr As Cyrinex.Expertis.Engine.BE.DataEngine
        Dim dtArt As DataTable
        Dim dtTarifa As DataTable
        Dim Fil2 As Filter
        Dim IDArtTarifa As Object = TxtCodigo.Text

        If [Global].Length(TxtCodigo.Text) > 0 Then

            Fil2 = New Filter
            Fil2.Add("CodigoBarras", FilterOperator.Equal, TxtCodigo.Text)
            dtArt = New Cyrinex.Expertis.Business.Negocio.Articulo().Filter(Fil2, Nothing, Nothing)
            If dtArt Is Nothing OrElse dtArt.Rows.Count = 0 Then
                dtIDArt = New Cyrinex.Expertis.Business.Negocio.ArticuloCodigoBarras().Filter(Fil2, Nothing, Nothing)

                If dtIDArt IsNot Nothing AndAlso dtIDArt.Rows.Count > 0 Then
                    IDArtTarifa = dtIDArt.Rows(0)("IDArticulo")
                    Fil.Add("IDArticulo", FilterOperator.Equal, dtIDArt.Rows(0)("IDArticulo"))
                Else
                    Fil.Add("IDArticulo", FilterOperator.Equal, TxtCodigo.Text)
                End If
            Else
                IDArtTarifa = dtArt.Rows(0)("IDArticulo")
                Fil.Add("IDArticulo", FilterOperator.Equal, dtArt.Rows(0)("IDArticulo"))
            End If
        End If
        ' These conditions go into the same filter as the code condition. Any field left empty
        ' does not restrict the search.
        If [Global].Length(TxtArticuloPadre.Text) > 0 Then Fil.Add("IDArticuloPadre", FilterOperator.Equal, TxtArticuloPadre.Text)

        If [Global].Length(TxtCaract1.Text) > 0 Then Fil.Add("IDCaracteristicaArticulo1", FilterOperator.Equal, TxtCaract1.Text)
        If [Global].Length(TxtCaract2.Text) > 0 Then Fil.Add("IDCaracteristicaArticulo2", FilterOperator.Equal, TxtCaract2.Text)
        If [Global].Length(TxtCaract3.Text) > 0 Then Fil.Add("IDCaracteristicaArticulo3", FilterOperator.Equal, TxtCaract3.Text)
        If [Global].Length(TxtCaract4.Text) > 0 Then Fil.Add("IDCaracteristicaArticulo4", FilterOperator.Equal, TxtCaract4.Text)
        If [Global].Length(TxtCaract5.Text) > 0 Then Fil.Add("IDCaracteristicaArticulo5", FilterOperator.Equal, TxtCaract5.Text)

        badr = New Cyrinex.Expertis.Engine.BE.DataEngine
        dt = badr.Filter("vFrmMntoTPVGestionVentaStocks", Fil, Nothing, Nothing, False, False)

        ' Count is used as a Boolean, so any nonzero row count counts as found.
        If dt IsNot Nothing AndAlso dt.Rows.Count() Then
            Me.GrdStock.DataSource = dt

            ' The total shown is the sum of StockFisico over every row returned.
            txtStockFisico.Text = GrdStock.GetTotal(GrdStock.Columns("StockFisico"), Janus.Windows.GridEX.AggregateFunction.Sum)

            GrdStock.Focus()
            ' Selecting the first row lets Enter accept it straight away through GrdStock_KeyUp.
            GrdStock.Row = 0
            GrdStock.Col = 0
        Else
            GrdStock.DataSource = Nothing
            txtStockFisico.Text = 0
            TxtCodigo.Focus()
        End If

        ' Prices are loaded only when a code was entered. The query combines the resolved article
        ' ID with the Or group of tariffs supplied by the caller.
        If TxtCodigo.Text.Length > 0 Then
            Fil = New Filter
            Fil.Add("IDArticulo", FilterOperator.Equal, IDArtTarifa)
            Fil.Add(FilTarifas)

            dtTarifa = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter("vFrmMntoTPVTarifaArticulo", Fil, Nothing, Nothing, False, False)

            Me.GrdTarifas.DataSource = dtTarifa
        End If
    End Sub

    ''' <summary>
    ''' Returns the form to its empty state. Both grids and the stock total are cleared so no stale
    ''' result remains visible.
    ''' </summary>
    Protected Overridable Sub Action_Limpiar()
        TxtCodigo.Text = String.Empty
        TxtArticuloPadre.Text = String.Empty

        TxtCaract1.Text = String.Empty
        TxtCaract2.Text = String.Empty
        TxtCaract3.Text = String.Empty
        TxtCaract4.Text = String.Empty
        TxtCaract5.Text = String.Empty

        GrdStock.DataSource = Nothing
        txtStockFisico.Text = 0
        Me.GrdTarifas.DataSource = Nothing

        TxtCodigo.Focus()
    End Sub

    ''' <summary>
    ''' Setting DialogResult closes the form when it is shown modally.
    ''' </summary>
    Protected Overridable Sub Action_Salir()
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
#End Region
#End Region

#Region "Eventos"
    ''' <summary>
    ''' Detaches this form from the shared buttons so they stop calling Btn_Click on a closed
    ''' instance.
    ''' </summary>
    Private Sub frmGestionAlmacenTPV_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim ctrl As Windows.Forms.Control

        For Each ctrl In FlowOpcionesStock.Controls
            If TypeOf ctrl Is Button Then
                RemoveHandler ctrl.Click, AddressOf Btn_Click
            End If
        Next
    End Sub

    ''' <summary>
    ''' Releases every tracked label and then empties the list, so the next Ctrl press starts fresh.
    ''' </summary>
    Private Sub LiberarEtiquetasAtajo()
        For Each lbl As Label In mEtiquetasAtajo
            QuitarEtiqueta(lbl)
        Next
        mEtiquetasAtajo.Clear()
    End Sub

    ''' <summary>
    ''' Releasing Ctrl removes the shortcut overlays that KeyDown added. The loop typed as Button
    ''' assumes every control in FlowOpcionesStock is a Button.
    ''' </summary>
    Private Sub frmGestionAlmacenTPV_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Dim ctrlF As Control
        Dim ctrlB As Button
        If e.KeyCode = Keys.ControlKey Then
            For Each ctrlB In FlowOpcionesStock.Controls
                If ctrlB.Controls.Count > 0 Then ctrlB.Controls.Clear()
            Next

            For Each ctrlF In frmBusqueda.Controls
                If TypeOf ctrlF Is Button Then
                    If ctrlF.Controls.Count > 0 Then ctrlF.Controls.Clear()
                End If
            Next
            LiberarEtiquetasAtajo()
        End If
    End Sub

    Private Sub frmGestionAlmacenTPV_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadData()
        LoadButtons()
    End Sub

    ''' <summary>
    ''' While Ctrl is held, each button shows its ToolTipText as a centred label. Without Ctrl, the
    ''' function keys run the matching actions.
    ''' </summary>
    Private Sub frmGestionAlmacenTPV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim ctrlF As Control
        Dim ctrlB As Button
        Dim lblMouse As Label
        Dim lblMouseFrame As Label
        Dim Pto As Drawing.Point

        If e.Modifiers = Keys.Control Then
            For Each ctrlB In FlowOpcionesStock.Controls
                ' The child-count check stops key repeat from stacking several labels on the same
                ' button.
                If ctrlB.Controls.Count = 0 Then
                    lblMouse = New Label
                    ctrlB.Controls.Add(lblMouse)
                    mEtiquetasAtajo.Add(lblMouse)

                    lblMouse.Text = ctrlB.ToolTipText
                    lblMouse.Font = New Drawing.Font("Verdana", 14, Drawing.FontStyle.Bold)
                    lblMouse.BackColor = Drawing.Color.White
                    lblMouse.BorderStyle = Windows.Forms.BorderStyle.FixedSingle

                    ' Centring uses the label's size before any text sizing, which is 100x23 by
                    ' default. On a 144x60 button that places the label at (22, 18).
                    Pto = New Drawing.Point((ctrlB.Width() / 2) - (lblMouse.Width() / 2), (ctrlB.Height() / 2) - (lblMouse.Height() / 2))
                    lblMouse.Location = Pto
                    lblMouse.BringToFront()
                End If
            Next

            For Each ctrlF In frmBusqueda.Controls
                If TypeOf ctrlF Is Button Then
                    If ctrlF.Controls.Count = 0 Then
                        lblMouseFrame = New Label
                        ctrlF.Controls.Add(lblMouseFrame)
                        mEtiquetasAtajo.Add(lblMouseFrame)

                        lblMouseFrame.Text = CType(ctrlF, Button).ToolTipText
                        ' Search-panel buttons get a smaller font than the action buttons.
                        lblMouseFrame.Font = New Drawing.Font("Verdana", 6, Drawing.FontStyle.Bold)
                        lblMouseFrame.BackColor = Drawing.Color.White
                        lblMouseFrame.BorderStyle = Windows.Forms.BorderStyle.FixedSingle

                        Dim PtoFrame As New Drawing.Point((ctrlF.Width() / 2) - (lblMouseFrame.Width() / 2), (ctrlF.Height() / 2) - (lblMouseFrame.Height() / 2))
                        lblMouseFrame.Location = PtoFrame
                        lblMouseFrame.BringToFront()
                    End If
                End If
            Next

        Else
            ' F1 opens the request, F2 searches, F3 clears, and F12 or Escape closes with Cancel.
            Select Case e.KeyCode
                Case Keys.F1
                    Action_Solicitud()

                Case Keys.F2
                    Action_Buscar()

                Case Keys.F3
                    Action_Limpiar()

                Case Keys.F12, Keys.Escape
                    Action_Salir()

            End Select
        End If
    End Sub

#Region "Eventos - Controles"
    Private Sub BtnArticuloPadre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnArticuloPadre.Click, BtnCodigo.Click
        AbrirBusquedaArticulo(sender)
    End Sub

    Private Sub BtnCaracts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCaract1.Click, BtnCaract2.Click, BtnCaract3.Click, BtnCaract4.Click, BtnCaract5.Click
        Dim IntCaracteristica As Integer

        ' The characteristic number comes from AccessibleDescription. A value that is not numeric
        ' throws during the conversion.
        IntCaracteristica = CType(CType(sender, Button).AccessibleDescription, Integer)

        AbrirBusquedaCaracteristica(IntCaracteristica)
    End Sub
#End Region

    ''' <summary>
    ''' Ctrl plus a key in any search box first removes the overlays. It then clicks the first
    ''' search-panel button whose Tag equals the pressed key code.
    ''' </summary>
    Private Sub TxtCodigo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtArticuloPadre.KeyUp, TxtCaract1.KeyUp, TxtCaract2.KeyUp, TxtCaract3.KeyUp, TxtCaract4.KeyUp, TxtCaract5.KeyUp, TxtCodigo.KeyUp
        Dim ctrlF As Control
        Dim ctrlB As Button

        If e.Modifiers = Keys.Control Then
            For Each ctrlB In FlowOpcionesStock.Controls
                If ctrlB.Controls.Count > 0 Then ctrlB.Controls.Clear()
            Next

            For Each ctrlF In frmBusqueda.Controls
                If TypeOf ctrlF Is Button Then
                    If ctrlF.Controls.Count > 0 Then ctrlF.Controls.Clear()
                End If
            Next
            LiberarEtiquetasAtajo()

            For Each ctrlF In frmBusqueda.Controls
                If TypeOf ctrlF Is Button Then
                    If CType(ctrlF, Button).Tag = e.KeyCode Then
                        CType(ctrlF, Button).PerformClick()
                        Exit For
                    End If
                End If
            Next


        End If
    End Sub

    ''' <summary>
    ''' Row -1 means no row is selected, so the dialog stays open.
    ''' </summary>
    Private Sub GrdStock_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdStock.DoubleClick
        If GrdStock.Row <> -1 Then
            mIDArticulo = GrdStock.GetValue("IDArticulo")
            mIDAlmacen = GrdStock.GetValue("IDAlmacen")
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If


    End Sub

    Private Sub GrdStock_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GrdStock.KeyUp
        ' Keys.Enter and Keys.Return have the same value. This handler mirrors the double-click
        ' selection.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Return Then
            If GrdStock.Row <> -1 Then
                mIDArticulo = GrdStock.GetValue("IDArticulo")
                mIDAlmacen = GrdStock.GetValue("IDAlmacen")
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        End If
    End Sub
#End Region

End Class
