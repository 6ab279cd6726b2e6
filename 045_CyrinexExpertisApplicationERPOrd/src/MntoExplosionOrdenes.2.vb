' Shows one manufacturing order in two read-only panels and two trees. The "Padre" panel is bound
' to the form's current record, and the "Nodo" panel shows whichever tree node is selected. On
' Load the form registers actions, data items and captions; on each navigation it binds the panels
' once and rebuilds the explosion tree for the current order. The implosion tree is rebuilt from
' an order picked in AdvOFOrigenImplosion. Both trees come from ObtenerOrigenes rows, and each
' node's Tag holds a NodoOrden whose IDOrden drives the node panel and the "open order" context
' menu.
Option Compare Text

#Region "Imports"

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DataTypes

Imports System.Windows.Forms

#End Region

Partial Public Class MntoExplosionOrdenes
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region "Variables"

    ''' <summary>
    ''' Image indexes for tree nodes; the tree-building code below uses the literals 1 and 0, which
    ''' match ArticuloEstructura and RegistroSeleccionado.
    ''' </summary>
    Enum IconIndex
        RegistroSeleccionado = 0
        ArticuloEstructura = 1
        ArticuloTipoEstructura = 2
        ArticuloCompra = 3
        ArticuloVenta = 4
        ArticuloFabricacion = 5
        ArticuloRuta = 6
        ArticuloTipoRuta = 7
        Operaciones = 8
        Articulo = 9
    End Enum

#End Region

#Region "Inicio, Localización"

    ''' <summary>
    ''' Both state combos get the same enum view as DataSource here, on Load, so the list exists
    ''' before BindingOrden binds their Value to "Estado".
    ''' </summary>
    Private Sub LoadToolBarActions()
        FormActions.Add("Abrir Orden Fabricación", New ActionProcedure(AddressOf AbrirMantenimientoOF))

        cboEstadoPadre.DataSource = EnumData.EnumView("enumofEstado")
        cboEstadoNodo.DataSource = EnumData.EnumView("enumofEstado")

    End Sub

    Private Sub LoadCaptions()
        mnuAbrirOrdenExp.Text = ExpertisApp.Traslate("Abrir Orden Fabricación")
        mnuAbrirOrdenImp.Text = ExpertisApp.Traslate("Abrir Orden Fabricación")
    End Sub

    ''' <summary>
    ''' Two independent data items over the same entity and view, so the parent panel and the node
    ''' panel can each hold a different order row of the same shape.
    ''' </summary>
    Private Sub LoadNeedData()
        NDataOrdenPadre.Name = "OrdenFabPadre"
        NDataOrdenPadre.EntityName = "OrdenFabricacion"
        NDataOrdenPadre.ViewName = "frmMntoOrdenFabricacion"
        NDataOrdenPadre.UpdateOrder = -1
        AddDataItem(NDataOrdenPadre)

        NDataOrdenNodo.Name = "OrdenFabNodo"
        NDataOrdenNodo.EntityName = "OrdenFabricacion"
        NDataOrdenNodo.ViewName = "frmMntoOrdenFabricacion"
        NDataOrdenNodo.UpdateOrder = -1
        AddDataItem(NDataOrdenNodo)
    End Sub

#End Region

#Region "Rellena los Datos"

    ''' <summary>
    ''' Runs only while MakeBinding is True. DataBindings.Add throws if a property is bound twice,
    ''' and Navigated fires on every record, so the flag is cleared after the first pass.
    ''' </summary>
    Private Sub BindingOrden()
        If MakeBinding Then
            AddBindingPadre(NtbQFabricarPadre, "Text", "QFabricar")
            AddBindingPadre(NtbQIniciadaPadre, "Text", "QIniciada")
            AddBindingPadre(NtbQFabricadaPadre, "Text", "QFabricada")
            AddBindingPadre(NtbQRechazadaPadre, "Text", "QRechazada")
            AddBindingPadre(NtbDudosasPadre, "Text", "QDudosa")
            AddBindingPadre(TxtArticuloPadre, "Text", "IDArticulo")
            AddBindingPadre(TxtOrdenPadre, "Text", "NOrden")
            AddBindingPadre(cboEstadoPadre, "Value", "Estado")
            AddBindingPadre(ClbFechaCreacionPadre, "Text", "FechaCreacion")
            AddBindingPadre(ClbFechaInicioPadre, "Text", "FechaInicio")
            AddBindingPadre(ClbFechaFinPadre, "Text", "FechaFin")
            AddBindingPadre(TxtFechaInicioProgPadre, "Text", "FechaInicioProg")
            AddBindingPadre(TxtFechaFinProgPadre, "Text", "FechaFinProg")
            AddBindingPadre(TxtFechaInicioRealPadre, "Text", "FechaInicioReal")
            AddBindingPadre(TxtFechaFinRealPadre, "Text", "FechaFinReal")
            AddBindingPadre(UlblDescArticuloPadre, "Text", "DescArticulo")

            AddBindingNodo(NtbQFabricarNodo, "Text", "QFabricar")
            AddBindingNodo(NtbQIniciadaNodo, "Text", "QIniciada")
            AddBindingNodo(NtbQFabricadaNodo, "Text", "QFabricada")
            AddBindingNodo(NtbQRechazadaNodo, "Text", "QRechazada")
            AddBindingNodo(NtbDudosasNodo, "Text", "QDudosa")
            AddBindingNodo(TxtArticuloNodo, "Text", "IDArticulo")
            AddBindingNodo(TxtOrdenNodo, "Text", "NOrden")
            AddBindingNodo(cboEstadoNodo, "Value", "Estado")
            AddBindingNodo(ClbFechaCreacionNodo, "Text", "FechaCreacion")
            AddBindingNodo(ClbFechaInicioNodo, "Text", "FechaInicio")
            AddBindingNodo(ClbFechaFinNodo, "Text", "FechaFin")
            AddBindingNodo(TxtFechaInicioProgNodo, "Text", "FechaInicioProg")
            AddBindingNodo(TxtFechaFinProgNodo, "Text", "FechaFinProg")
            AddBindingNodo(TxtFechaInicioRealNodo, "Text", "FechaInicioReal")
            AddBindingNodo(TxtFechaFinRealNodo, "Text", "FechaFinReal")
            AddBindingNodo(UlblDescArticuloNodo, "Text", "DescArticulo")

            MakeBinding = False
            ' Each AddBinding call enabled its control, so this runs last to leave the panels
            ' read-only; the description labels are bound but not disabled here.
            DeshabilitarControles()
        End If

    End Sub

    ''' <summary>
    ''' Binds one control property to a column of NDataOrdenPadre; setting NDataOrdenPadre.Row later
    ''' refreshes every control bound this way.
    ''' </summary>
    Private Sub AddBindingPadre(ByVal control As System.Windows.Forms.Control, ByVal propertyName As String, ByVal dataMember As String)
        control.Enabled = True
        control.DataBindings.Add(propertyName, NDataOrdenPadre, dataMember)
    End Sub

    ''' <summary>
    ''' Same as AddBindingPadre but against NDataOrdenNodo, whose Row is set by CargarDatosOrden and
    ''' cleared on each redraw.
    ''' </summary>
    Private Sub AddBindingNodo(ByVal control As System.Windows.Forms.Control, ByVal propertyName As String, ByVal dataMember As String)
        control.Enabled = True
        control.DataBindings.Add(propertyName, NDataOrdenNodo, dataMember)
    End Sub

    Private Sub DeshabilitarControles()
        NtbQFabricarPadre.Enabled = False
        NtbQFabricarNodo.Enabled = False
        NtbQIniciadaPadre.Enabled = False
        NtbQIniciadaNodo.Enabled = False
        NtbQFabricadaPadre.Enabled = False
        NtbQFabricadaNodo.Enabled = False
        NtbQRechazadaPadre.Enabled = False
        NtbQRechazadaNodo.Enabled = False
        NtbDudosasPadre.Enabled = False
        NtbDudosasNodo.Enabled = False
        TxtArticuloPadre.Enabled = False
        TxtArticuloNodo.Enabled = False
        TxtOrdenPadre.Enabled = False
        TxtOrdenNodo.Enabled = False
        cboEstadoPadre.Enabled = False
        cboEstadoNodo.Enabled = False
        ClbFechaCreacionPadre.Enabled = False
        ClbFechaCreacionNodo.Enabled = False
        ClbFechaInicioPadre.Enabled = False
        ClbFechaInicioNodo.Enabled = False
        ClbFechaFinPadre.Enabled = False
        ClbFechaFinNodo.Enabled = False
        TxtFechaInicioProgPadre.Enabled = False
        TxtFechaInicioProgNodo.Enabled = False
        TxtFechaFinProgPadre.Enabled = False
        TxtFechaFinProgNodo.Enabled = False
        TxtFechaInicioRealPadre.Enabled = False
        TxtFechaInicioRealNodo.Enabled = False
        TxtFechaFinRealPadre.Enabled = False
        TxtFechaFinRealNodo.Enabled = False
    End Sub

#End Region

    ''' <summary>
    ''' The text box only guards against an empty record; the order id passed to the MORDFABR form
    ''' is read from CurrentRow.
    ''' </summary>
    Private Sub AbrirMantenimientoOF()

        If Length(txtIDOF.Text) > 0 Then
            ExpertisApp.OpenForm("MORDFABR", New FilterItem("IDOrden", FilterOperator.Equal, CurrentRow("IDOrden"), FilterType.Automatic), Nothing, Nothing)
        End If

    End Sub

#Region "Pintar Explosion"

    ''' <summary>
    ''' Clears both trees and the implosion selector, so an implosion drawn for a previous record
    ''' does not stay on screen. It points the parent panel at the current row and empties the node
    ''' panel before querying.
    ''' </summary>
    Private Sub PintarOrdenesExplosion()
        TvOrdenes.Nodes.Clear()

        AdvOFOrigenImplosion.Text = String.Empty
        AdvOFOrigenImplosion.Value = Nothing
        TvImplosion.Nodes.Clear()

        NDataOrdenPadre.Row = CurrentRow
        NDataOrdenNodo.Row = Nothing

        If Length(txtIDOF.Text) > 0 Then
            Dim oWork As New Lornezo.Business.Produccion.OrdenFabricacionOrigen
            Dim oDatosOrigenes As New Lornezo.Business.Produccion.OrdenFabricacionOrigen.DatosObtOrigenes
            oDatosOrigenes.IDOrden = CurrentRow("IDOrden")
            oDatosOrigenes.Implosion = False

            'Obtenemos el origen de la orden
            Dim oDtOrigen As DataTable = ExpertisApp.ExecuteTask(Of Lornezo.Business.Produccion.OrdenFabricacionOrigen.DatosObtOrigenes, DataTable) _
                (AddressOf Lornezo.Business.Produccion.OrdenFabricacionOrigen.ObtenerOrigenes, oDatosOrigenes)

            If Not oDtOrigen Is Nothing AndAlso oDtOrigen.Rows.Count > 0 Then

                ' The last row's "id" sizes the slot array, so every row's id must be between 1
                ' and that value. For example, a last id of 4 gives slots 0..3.
                Dim nivelProf As Integer = CInt(oDtOrigen.Rows(oDtOrigen.Rows.Count - 1).Item("id"))
                Dim colNodos(nivelProf - 1) As System.Windows.Forms.TreeNodeCollection

                ' Slot 0 starts as the tree root, so level-0 rows are added at the top until a row
                ' with id 1 replaces this slot with its own child collection.
                colNodos(0) = TvOrdenes.Nodes

                Dim strTexto As String = String.Empty
                Dim NoX As System.Windows.Forms.TreeNode
                ' Rows must arrive parent-first: a row with Nivel k is added to slot k-1, which
                ' was filled by the earlier row whose id is k. Example: rows (id 1, Nivel 0), (id
                ' 2, Nivel 1), (id 3, Nivel 1) give a root row 1 with children 2 and 3.
                For Each tDr As DataRow In oDtOrigen.Select
                    ' "#,##0" shows the quantity as a rounded whole number with grouping, for
                    ' example 1234.6 as "1,235" under comma grouping.
                    strTexto = "Orden: " & tDr!NOrden & ", Artículo: " & tDr!IDArticulo & ", Cantidad: " & Format(tDr!Cantidad, "#,##0") & ", " & tDr!DescArticulo

                    If tDr!Nivel = 0 Then
                        NoX = colNodos(0).Add(strTexto)
                    Else
                        NoX = colNodos(CInt(tDr!Nivel - 1)).Add(strTexto)
                    End If

                    ' Stores this node's child collection in the slot named by its id, so later
                    ' rows whose Nivel equals this id attach beneath it.
                    colNodos(CInt(tDr!id - 1)) = NoX.Nodes

                    NoX.ImageIndex = 1
                    NoX.SelectedImageIndex = 0

                    'le pintamos un object document
                    NoX.Tag = New NodoOrden(tDr)

                    NoX.Expand()
                Next

                TvOrdenes.ExpandAll()
            End If
        End If
    End Sub

#End Region

#Region "Pintar Implosión"

    ''' <summary>
    ''' Uses the order picked in AdvOFOrigenImplosion rather than the current record and asks
    ''' ObtenerOrigenes with Implosion = True. It also resets the panels the same way as the
    ''' explosion drawing.
    ''' </summary>
    Private Sub PintarOrdenesImplosion()
        TvImplosion.Nodes.Clear()

        NDataOrdenPadre.Row = CurrentRow
        NDataOrdenNodo.Row = Nothing

        ' Nothing is queried when no order is selected, leaving the cleared tree empty.
        If Length(AdvOFOrigenImplosion.Value) > 0 Then
            Dim oWork As New Lornezo.Business.Produccion.OrdenFabricacionOrigen
            Dim oDatosOrigenes As New Lornezo.Business.Produccion.OrdenFabricacionOrigen.DatosObtOrigenes
            oDatosOrigenes.IDOrden = AdvOFOrigenImplosion.Value
            oDatosOrigenes.Implosion = True

            'Obtenemos el origen de la orden
            Dim oDtOrigen As DataTable = ExpertisApp.ExecuteTask(Of Lornezo.Business.Produccion.OrdenFabricacionOrigen.DatosObtOrigenes, DataTable) _
                (AddressOf Lornezo.Business.Produccion.OrdenFabricacionOrigen.ObtenerOrigenes, oDatosOrigenes)

            If Not oDtOrigen Is Nothing AndAlso oDtOrigen.Rows.Count > 0 Then

                Dim nivelProf As Integer = CInt(oDtOrigen.Rows(oDtOrigen.Rows.Count - 1).Item("id"))
                Dim colNodos(nivelProf - 1) As System.Windows.Forms.TreeNodeCollection

                colNodos(0) = TvImplosion.Nodes

                Dim strTexto As String = String.Empty
                Dim NoX As System.Windows.Forms.TreeNode
                For Each tDr As DataRow In oDtOrigen.Select
                    strTexto = "Orden: " & tDr!NOrden & ", Artículo: " & tDr!IDArticulo & ", Cantidad: " & Format(tDr!Cantidad, "#,##0") & ", " & tDr!DescArticulo

                    ' Levels here start at 1, not 0, so the parent slot is Nivel-2. Example: rows
                    ' (id 1, Nivel 1), (id 2, Nivel 2) make row 2 a child of root row 1, because
                    ' row 1 set slot 0 to its children.
                    If tDr!Nivel = 1 Then
                        NoX = colNodos(0).Add(strTexto)
                    Else
                        NoX = colNodos(CInt(tDr!Nivel - 2)).Add(strTexto)
                    End If

                    colNodos(CInt(tDr!id - 1)) = NoX.Nodes

                    NoX.ImageIndex = 1
                    NoX.SelectedImageIndex = 0

                    'le pintamos un object document
                    NoX.Tag = New NodoOrden(tDr)

                    NoX.Expand()
                Next

                TvImplosion.ExpandAll()
            End If
        End If
    End Sub

#End Region

#Region "Procedimientos Asociados a Controles del Interface"

    Private Sub LoadResize()
        ' Keeps the tree panel at half the form width; called on Load and on every Resize.
        pnlArboles.Width = CInt(Me.Width / 2)
    End Sub

#End Region

#Region "Inicio"

    ''' <summary>
    ''' The order matters: data items and combo sources must exist before the first Navigated event
    ''' binds to them.
    ''' </summary>
    Private Sub MntoCopiaRutaEstructura_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadResize()
        LoadToolBarActions()
        LoadNeedData()
        LoadCaptions()
    End Sub

    ''' <summary>
    ''' Binding happens only on the first navigation; the explosion tree is rebuilt for every record
    ''' reached.
    ''' </summary>
    Private Sub MntoCopiaRutaEstructura_Navigated(sender As Object, e As NavigatedEventArgs) Handles Me.Navigated
        BindingOrden()
        PintarOrdenesExplosion()
    End Sub

    Private Sub MntoExplosionOrdenes_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        LoadResize()
    End Sub

#End Region

#Region "Arbolitos"

#Region "Orden de explosión"

    ''' <summary>
    ''' A right click selects the node under the pointer first. That raises AfterSelect, which loads
    ''' the node panel, and sets SelectedNode, which the menu click handler reads. The shared menu
    ''' is then shown with only the explosion entry visible.
    ''' </summary>
    Private Sub TvOrdenes_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TvOrdenes.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim TNTSeleccionado As Windows.Forms.TreeNode = TvOrdenes.GetNodeAt(e.X, e.Y)

            If Not IsNothing(TNTSeleccionado) Then
                TvOrdenes.SelectedNode = TNTSeleccionado
                mnuAbrirOrdenExp.Visible = True
                mnuAbrirOrdenImp.Visible = False

                Dim Location As New Point(e.X, e.Y)
                MenuOrdenes.Show(TvOrdenes, Location)
            Else
                mnuAbrirOrdenExp.Visible = False
                mnuAbrirOrdenImp.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only nodes tagged with NodoOrden load details; EnsureVisible scrolls the selected node into
    ''' view.
    ''' </summary>
    Private Sub TvOrdenes_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TvOrdenes.AfterSelect
        e.Node.EnsureVisible()
        If TypeOf e.Node.Tag Is NodoOrden Then
            CargarDatosOrden(CType(e.Node.Tag, NodoOrden).IDOrden)
        End If
    End Sub

    ''' <summary>
    ''' Reads the order from the same view the data items use. If no row matches, NDataOrdenNodo
    ''' keeps whatever row it had before.
    ''' </summary>
    Private Sub CargarDatosOrden(ByVal IntIDOrden As Integer)
        Dim oEng As New DataEngine
        Dim dtOF As DataTable = oEng.Filter("frmMntoOrdenFabricacion", New FilterItem("IDOrden", FilterOperator.Equal, IntIDOrden, FilterType.Automatic), Nothing, Nothing, False, False)
        If Not dtOF Is Nothing AndAlso dtOF.Rows.Count > 0 Then
            NDataOrdenNodo.Row = dtOF.Rows(0)
        End If
    End Sub

#End Region

#Region "Orden de implosión"

    ''' <summary>
    ''' Mirrors the explosion handler but shows only the implosion menu entry, so each click handler
    ''' reads the tree the menu was opened on.
    ''' </summary>
    Private Sub TvImplosion_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TvImplosion.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim TNTSeleccionado As Windows.Forms.TreeNode = TvImplosion.GetNodeAt(e.X, e.Y)

            If Not IsNothing(TNTSeleccionado) Then
                TvImplosion.SelectedNode = TNTSeleccionado
                mnuAbrirOrdenExp.Visible = False
                mnuAbrirOrdenImp.Visible = True

                Dim Location As New Point(e.X, e.Y)
                MenuOrdenes.Show(TvImplosion, Location)
            Else
                mnuAbrirOrdenExp.Visible = False
                mnuAbrirOrdenImp.Visible = False
            End If
        End If
    End Sub

    Private Sub TvImplosion_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TvImplosion.AfterSelect
        e.Node.EnsureVisible()
        If TypeOf e.Node.Tag Is NodoOrden Then
            CargarDatosOrden(CType(e.Node.Tag, NodoOrden).IDOrden)
        End If
    End Sub

#End Region

#Region "Selección de la orden orígen"

    ''' <summary>
    ''' Picking an order in the selector is the only thing that redraws the implosion tree.
    ''' </summary>
    Private Sub AdvOFOrigenImplosion_SelectionChanged(sender As Object, e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvOFOrigenImplosion.SelectionChanged
        PintarOrdenesImplosion()
    End Sub

    ''' <summary>
    ''' Clearing the selector text empties the tree without querying; a new selection redraws it
    ''' through SelectionChanged.
    ''' </summary>
    Private Sub AdvOFOrigenImplosion_TextChanged(sender As Object, e As EventArgs) Handles AdvOFOrigenImplosion.TextChanged
        If Length(AdvOFOrigenImplosion.Text) = 0 Then
            TvImplosion.Nodes.Clear()
        End If
    End Sub

#End Region

#End Region

#Region " Abrir Orden "

    ''' <summary>
    ''' Relies on the node selected by the right-click handler; the cast assumes the node's Tag is a
    ''' NodoOrden, as every node built in this form is.
    ''' </summary>
    Private Sub mnuAbrirOrdenExp_Click(sender As Object, e As System.EventArgs) Handles mnuAbrirOrdenExp.Click
        Dim oNode As TreeNode = TvOrdenes.SelectedNode
        If Not IsNothing(oNode) Then
            Dim IDOrden As Integer = CType(oNode.Tag, NodoOrden).IDOrden

            If Length(IDOrden) > 0 Then
                ExpertisApp.OpenForm("MORDFABR", New FilterItem("IDOrden", FilterOperator.Equal, IDOrden, FilterType.Automatic), Nothing, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as the explosion handler, but reads the implosion tree's selected node.
    ''' </summary>
    Private Sub mnuAbrirOrdenImp_Click(sender As Object, e As System.EventArgs) Handles mnuAbrirOrdenImp.Click
        Dim oNode As TreeNode = TvImplosion.SelectedNode
        If Not IsNothing(oNode) Then
            Dim IDOrden As Integer = CType(oNode.Tag, NodoOrden).IDOrden

            If Length(IDOrden) > 0 Then
                ExpertisApp.OpenForm("MORDFABR", New FilterItem("IDOrden", FilterOperator.Equal, IDOrden, FilterType.Automatic), Nothing, Nothing)
            End If
        End If
    End Sub

#End Region

#Region " Fechas reales "

    ''' <summary>
    ''' Toggles between planned and real dates for the parent panel. The real-date controls are
    ''' moved and resized onto the planned ones, so whichever pair is visible appears in the same
    ''' place.
    ''' </summary>
    Private Sub ChkVerRealPadre_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkVerRealPadre.CheckedChanged
        Dim blnFechaReal As Boolean = ChkVerRealPadre.Checked

        LblFechaInicioProgPadre.Visible = Not blnFechaReal
        LblFechaFinProgPadre.Visible = Not blnFechaReal
        TxtFechaInicioProgPadre.Visible = Not blnFechaReal
        TxtFechaFinProgPadre.Visible = Not blnFechaReal

        LblFechaInicioRealPadre.Visible = blnFechaReal
        LblFechaFinRealPadre.Visible = blnFechaReal
        TxtFechaInicioRealPadre.Visible = blnFechaReal
        TxtFechaFinRealPadre.Visible = blnFechaReal

        LblFechaInicioRealPadre.Location = LblFechaInicioProgPadre.Location
        LblFechaFinRealPadre.Location = LblFechaFinProgPadre.Location
        TxtFechaInicioRealPadre.Size = TxtFechaInicioProgPadre.Size
        TxtFechaFinRealPadre.Size = TxtFechaFinProgPadre.Size
        TxtFechaInicioRealPadre.Location = TxtFechaInicioProgPadre.Location
        TxtFechaFinRealPadre.Location = TxtFechaFinProgPadre.Location
    End Sub

    ''' <summary>
    ''' Same toggle as ChkVerRealPadre, applied to the node panel's date controls.
    ''' </summary>
    Private Sub ChkVerRealNodo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkVerRealNodo.CheckedChanged
        Dim blnFechaReal As Boolean = ChkVerRealNodo.Checked

        LblFechaInicioProgNodo.Visible = Not blnFechaReal
        LblFechaFinProgNodo.Visible = Not blnFechaReal
        TxtFechaInicioProgNodo.Visible = Not blnFechaReal
        TxtFechaFinProgNodo.Visible = Not blnFechaReal

        LblFechaInicioRealNodo.Visible = blnFechaReal
        LblFechaFinRealNodo.Visible = blnFechaReal
        TxtFechaInicioRealNodo.Visible = blnFechaReal
        TxtFechaFinRealNodo.Visible = blnFechaReal

        LblFechaInicioRealNodo.Location = LblFechaInicioProgNodo.Location
        LblFechaFinRealNodo.Location = LblFechaFinProgNodo.Location
        TxtFechaInicioRealNodo.Size = TxtFechaInicioProgNodo.Size
        TxtFechaFinRealNodo.Size = TxtFechaFinProgNodo.Size
        TxtFechaInicioRealNodo.Location = TxtFechaInicioProgNodo.Location
        TxtFechaFinRealNodo.Location = TxtFechaFinProgNodo.Location
    End Sub

#End Region

    ''' <summary>
    ''' Tree-node payload holding only the order id; if the row is Nothing, IDOrden stays 0.
    ''' </summary>
    Private Class NodoOrden
        Public IDOrden As Integer

        Public Sub New(ByVal DrNodo As DataRow)
            If Not IsNothing(DrNodo) Then
                IDOrden = DrNodo!IDOrden
            End If
        End Sub
    End Class

End Class
