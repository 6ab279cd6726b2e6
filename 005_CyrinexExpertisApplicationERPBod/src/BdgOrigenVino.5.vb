' Option Compare Text makes string comparisons in this file case-insensitive, including the unit
' comparisons in GetGridDetalle. The partial UserControl shows the origin of a wine through a
' traceability tree (tvwExplosionTraza), a grid of wines (grdVinos) with a field/value detail
' grid, and a strip of view tabs (tspVista). Selecting a root tree node loads that wine's detailed
' explosion through a task, caches it by wine id in mlstExplosionArbol and paints its child nodes.
' Selecting a grid row updates the detail grid and mIDVino. Both paths end in MostrarOrigen, which
' works from the shared mIDVino together with mEstado, the state set whenever the view tab
' changes; right-clicks pick context menu items by node ImageIndex, and the GetSelected functions
' read the selected node's TagNodo.
Option Compare Text
Option Explicit On

#Region " Imports "

Imports System.Runtime.InteropServices.Marshal

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DownLoad
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Global

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Obra

Imports Cyrinex.Expertis.Business.BusinessEnum

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.GlobalActions

#End Region

Partial Public Class BdgOrigenVino
    Inherits System.Windows.Forms.UserControl

#Region "Declaraciones"

#End Region

#Region "Declaraciones"
#End Region

#Region "contextMenu"

    ''' <summary>
    ''' Runs on every tree selection: it records the wine, rebuilds a root node's children when
    ''' needed, and then moves to the matching view.
    ''' </summary>
    Private Sub tvwExplosionTraza_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvwExplosionTraza.AfterSelect
        ' A node without a Tag leaves mIDVino at the previously selected wine, so everything below
        ' works on that earlier wine.
        If Not e.Node.Tag Is Nothing Then
            Me.mIDVino = CType(e.Node.Tag, TagNodo).IDVino
        End If
        ' A root is rebuilt only when its children are not visible, meaning it is the last visible
        ' node or the next visible node is another root (Level 0). For example, a collapsed root
        ' followed by another root is rebuilt, while an expanded root whose first child (Level 1)
        ' shows is left as it is. OrElse keeps NextVisibleNode.Level from being read when there is
        ' no next node.
        If e.Node.Parent Is Nothing And (e.Node.NextVisibleNode Is Nothing OrElse e.Node.NextVisibleNode.Level = 0) Then
            'Raiz
            If e.Node.Nodes.Count > 0 Then
                ' Old children are removed first so that repainting does not add a second copy of
                ' them.
                e.Node.Nodes.Clear()
            End If
            Dim lExplosion As Business.Bodega.BdgVino.DataExplosionDetalladaArbol
            ' Each explosion is fetched once per wine id and then reused from the dictionary on
            ' later selections.
            If mlstExplosionArbol.ContainsKey(Me.mIDVino) Then
                lExplosion = mlstExplosionArbol(Me.mIDVino)
            Else
                ' The request object is built from the wine id and MyOptions, and ExecuteTask
                ' returns the filled result, which replaces it.
                lExplosion = New Business.Bodega.BdgVino.DataExplosionDetalladaArbol(Me.mIDVino, MyOptions)
                lExplosion = ExpertisApp.ExecuteTask(Of Business.Bodega.BdgVino.DataExplosionDetalladaArbol, Business.Bodega.BdgVino.DataExplosionDetalladaArbol) _
                    (AddressOf Business.Bodega.BdgVino.ExplosionDetalladaArbol, lExplosion)
                ' A Nothing result is not cached, so the next selection of that wine tries the
                ' load again.
                If Not lExplosion Is Nothing Then mlstExplosionArbol(Me.mIDVino) = lExplosion
            End If
            ' Nodes are painted only when both the tree table and the detail table came back.
            If lExplosion IsNot Nothing AndAlso lExplosion.ExplosionArbol IsNot Nothing AndAlso lExplosion.ExplosionArbolDetalle IsNot Nothing Then
                PintarNodosArbolTrazabilidad(lExplosion.ExplosionArbol, lExplosion.ExplosionArbolDetalle, e.Node)
            End If
        End If
        ' ImageIndex 9 moves the view to the variables tab and 8 moves it to the entries tab. Any
        ' other image refreshes the current view directly through MostrarOrigen.
        If e.Node.ImageIndex = 9 Then
            Me.tspVista.SelectedTab = Me.tpVariables
        ElseIf e.Node.ImageIndex = 8 Then
            Me.tspVista.SelectedTab = Me.tpEntradas
        Else
            Me.MostrarOrigen()
        End If
        Me.tvwExplosionTraza.SelectedNode = e.Node
    End Sub

    ''' <summary>
    ''' Before the context menu opens, each item's visibility is rebuilt from the ImageIndex of the
    ''' node under the pointer.
    ''' </summary>
    Private Sub tvwExplosionTraza_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tvwExplosionTraza.MouseDown
        Dim nodo As System.Windows.Forms.TreeNode
        If e.Button = Windows.Forms.MouseButtons.Right Then
            nodo = Me.tvwExplosionTraza.GetNodeAt(e.X, e.Y)
            If Not IsNothing(nodo) Then
                ' Selecting the right-clicked node raises AfterSelect, which updates mIDVino, and
                ' lets the GetSelected functions read that node.
                If Not nodo.IsSelected Then
                    Me.tvwExplosionTraza.SelectedNode = nodo
                End If
                ' valor inicial de todos los submenus del Contextmenu
                Me.mnuOperacion.Visible = Janus.Windows.UI.InheritableBoolean.True
                ' Each group follows the same pattern: hide its item, then show it and hide
                ' mnuOperacion when the image matches. mnuOperacion therefore stays visible only
                ' for images that match no specific group; for example, ImageIndex 0 shows
                ' mnuOperacion plus both cost items.
                Me.mnuEntradaUvaDeposito.Visible = Janus.Windows.UI.InheritableBoolean.False
                If nodo.ImageIndex = 1 Then
                    Me.mnuOperacion.Visible = Janus.Windows.UI.InheritableBoolean.False
                    Me.mnuEntradaUvaDeposito.Visible = Janus.Windows.UI.InheritableBoolean.True
                End If
                Me.mnuAnalisis.Visible = Janus.Windows.UI.InheritableBoolean.False
                If nodo.ImageIndex = 9 Then
                    Me.mnuOperacion.Visible = Janus.Windows.UI.InheritableBoolean.False
                    Me.mnuAnalisis.Visible = Janus.Windows.UI.InheritableBoolean.True
                End If
                Me.mnuEntradaUva.Visible = Janus.Windows.UI.InheritableBoolean.False
                If nodo.ImageIndex = 8 Then
                    Me.mnuOperacion.Visible = Janus.Windows.UI.InheritableBoolean.False
                    Me.mnuEntradaUva.Visible = Janus.Windows.UI.InheritableBoolean.True
                End If
                Me.mnuEntradaVino.Visible = Janus.Windows.UI.InheritableBoolean.False
                If nodo.ImageIndex = 10 Then
                    Me.mnuOperacion.Visible = Janus.Windows.UI.InheritableBoolean.False
                    Me.mnuEntradaVino.Visible = Janus.Windows.UI.InheritableBoolean.True
                End If
                Me.mnuSalidaAV.Visible = Janus.Windows.UI.InheritableBoolean.False
                ' Image 21 also appears in the cost check below, so it shows mnuSalidaAV together
                ' with both cost items.
                If nodo.ImageIndex = 11 OrElse nodo.ImageIndex = 21 Then
                    Me.mnuOperacion.Visible = Janus.Windows.UI.InheritableBoolean.False
                    Me.mnuSalidaAV.Visible = Janus.Windows.UI.InheritableBoolean.True
                End If
                Me.mnuOtrasEntradas.Visible = Janus.Windows.UI.InheritableBoolean.False
                If nodo.ImageIndex = 12 Or _
                    nodo.ImageIndex = 13 Or _
                    nodo.ImageIndex = 14 Or _
                    nodo.ImageIndex = 17 Or _
                    nodo.ImageIndex = 18 Or _
                    nodo.ImageIndex = 19 Or _
                    nodo.ImageIndex = 20 Then
                    Me.mnuOperacion.Visible = Janus.Windows.UI.InheritableBoolean.False
                    Me.mnuOtrasEntradas.Visible = Janus.Windows.UI.InheritableBoolean.True
                End If
                Me.mnuOfs.Visible = Janus.Windows.UI.InheritableBoolean.False
                If nodo.ImageIndex = 15 Or _
                    nodo.ImageIndex = 16 Then
                    Me.mnuOperacion.Visible = Janus.Windows.UI.InheritableBoolean.False
                    Me.mnuOfs.Visible = Janus.Windows.UI.InheritableBoolean.True
                End If
                Me.mnuCosteElaboracion.Visible = Janus.Windows.UI.InheritableBoolean.False
                Me.mnuHcoCosteElaboracion.Visible = Janus.Windows.UI.InheritableBoolean.False
                ' The cost items do not touch mnuOperacion. Image 1, for instance, ends with
                ' mnuEntradaUvaDeposito and both cost items visible.
                If nodo.ImageIndex = 1 Or _
                    nodo.ImageIndex = 3 Or _
                    nodo.ImageIndex = 0 Or _
                    nodo.ImageIndex = 2 Or _
                    nodo.ImageIndex = 21 Then
                    Me.mnuCosteElaboracion.Visible = Janus.Windows.UI.InheritableBoolean.True
                    Me.mnuHcoCosteElaboracion.Visible = Janus.Windows.UI.InheritableBoolean.True
                End If
                Me.mnuExportarExcel.Visible = Janus.Windows.UI.InheritableBoolean.False
                ' Excel export is offered only on root nodes.
                If nodo.Parent Is Nothing Then
                    Me.mnuExportarExcel.Visible = Janus.Windows.UI.InheritableBoolean.True
                End If
                Me.CtxtMenu.Show()
            End If
        Else
            ' A press with any button other than the right one clears the tree selection.
            tvwExplosionTraza.SelectedNode = Nothing
        End If
    End Sub

    ''' <summary>
    ''' All the GetSelected functions read the tree only while the upper strip is on the tree tab;
    ''' otherwise nodo stays Nothing. This one returns Guid.Empty when there is no node or no Tag.
    ''' </summary>
    Private Function GetSelectedVino() As Guid
        Dim Vino As Guid
        Dim nodo As System.Windows.Forms.TreeNode
        Select Case Me.tspSuperior.SelectedIndex
            Case Me.tpArbol.Index
                nodo = Me.tvwExplosionTraza.SelectedNode
        End Select
        If Not nodo Is Nothing AndAlso Not nodo.Tag Is Nothing Then
            Vino = CType(nodo.Tag, TagNodo).IDVino
        End If
        Return Vino
    End Function

    ''' <summary>
    ''' Returns DateTime.MinValue, the default value, when there is no node or Tag.
    ''' </summary>
    Private Function GetSelectedFecha() As DateTime
        Dim Fecha As DateTime
        Dim nodo As System.Windows.Forms.TreeNode
        Select Case Me.tspSuperior.SelectedIndex
            Case Me.tpArbol.Index
                nodo = Me.tvwExplosionTraza.SelectedNode
        End Select
        If Not nodo Is Nothing AndAlso Not nodo.Tag Is Nothing Then
            Fecha = CType(nodo.Tag, TagNodo).Fecha
        End If
        Return Fecha
    End Function

    ''' <summary>
    ''' Returns Nothing when there is no selected node.
    ''' </summary>
    Private Function GetSelectedNOperacion() As String
        Dim NOperacion As String
        Dim nodo As System.Windows.Forms.TreeNode
        Select Case Me.tspSuperior.SelectedIndex
            Case Me.tpArbol.Index
                nodo = Me.tvwExplosionTraza.SelectedNode
        End Select
        If Not nodo Is Nothing Then
            NOperacion = CType(nodo.Tag, TagNodo).NOperacion
        Else
        End If
        Return NOperacion
    End Function

    ''' <summary>
    ''' Reads IDDocumentoGuid and returns it as a String, or Nothing without a selected node.
    ''' </summary>
    Private Function GetSelectedAnalisis() As String
        Dim IDDocumento As String
        Dim nodo As System.Windows.Forms.TreeNode
        Select Case Me.tspSuperior.SelectedIndex
            Case Me.tpArbol.Index
                nodo = Me.tvwExplosionTraza.SelectedNode
        End Select
        If Not nodo Is Nothing Then
            IDDocumento = CType(nodo.Tag, TagNodo).IDDocumentoGuid
        Else
        End If
        Return IDDocumento
    End Function

    ''' <summary>
    ''' This function and the three after it all read IDDocumentoInt as a String. They differ only
    ''' in name.
    ''' </summary>
    Private Function GetSelectedEntrada() As String
        Dim IDDocumento As String
        Dim nodo As System.Windows.Forms.TreeNode
        Select Case Me.tspSuperior.SelectedIndex
            Case Me.tpArbol.Index
                nodo = Me.tvwExplosionTraza.SelectedNode
        End Select
        If Not nodo Is Nothing Then
            IDDocumento = CType(nodo.Tag, TagNodo).IDDocumentoInt
        Else
        End If
        Return IDDocumento
    End Function

    Private Function GetSelectedEntradaVino() As String
        Dim IDDocumento As String
        Dim nodo As System.Windows.Forms.TreeNode
        Select Case Me.tspSuperior.SelectedIndex
            Case Me.tpArbol.Index
                nodo = Me.tvwExplosionTraza.SelectedNode
        End Select
        If Not nodo Is Nothing Then
            IDDocumento = CType(nodo.Tag, TagNodo).IDDocumentoInt
        Else
        End If
        Return IDDocumento
    End Function

    Private Function GetSelectedSalidaAV() As String
        Dim IDDocumento As String
        Dim nodo As System.Windows.Forms.TreeNode
        Select Case Me.tspSuperior.SelectedIndex
            Case Me.tpArbol.Index
                nodo = Me.tvwExplosionTraza.SelectedNode
        End Select
        If Not nodo Is Nothing Then
            IDDocumento = CType(nodo.Tag, TagNodo).IDDocumentoInt
        Else
        End If
        Return IDDocumento
    End Function
    Private Function GetSelectedOtrasEntradas() As String
        Dim IDDocumento As String
        Dim nodo As System.Windows.Forms.TreeNode
        Select Case Me.tspSuperior.SelectedIndex
            Case Me.tpArbol.Index
                nodo = Me.tvwExplosionTraza.SelectedNode
        End Select
        If Not nodo Is Nothing Then
            IDDocumento = CType(nodo.Tag, TagNodo).IDDocumentoInt
        Else
        End If
        Return IDDocumento
    End Function

#End Region

    ''' <summary>
    ''' Maps the selected view tab to mEstado, and MostrarOrigen uses that value. A tab missing from
    ''' the list keeps the previous state. Focus then returns to the tree.
    ''' </summary>
    Private Sub tspVista_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles tspVista.SelectedTabChanged
        Select Case Me.tspVista.SelectedIndex
            Case Me.tpUltAnalisis.Index
                Me.mEstado = Estado.UltimoAnalisis
            Case Me.tpVariedades.Index
                Me.mEstado = Estado.Variedad
            Case Me.tpAñadas.Index
                Me.mEstado = Estado.Añada
            Case Me.tpFincas.Index
                Me.mEstado = Estado.Finca
            Case Me.tpEntradas.Index
                Me.mEstado = Estado.Entrada
            Case Me.tpVariables.Index
                Me.mEstado = Estado.Variable
            Case Me.tpCompras.Index
                Me.mEstado = Estado.Compra
            Case Me.tpElaboracion.Index
                Me.mEstado = Estado.Elaboracion
            Case Me.tpEstancia.Index
                Me.mEstado = Estado.Estancia
        End Select
        Me.MostrarOrigen()
        Me.tvwExplosionTraza.Focus()
    End Sub

    ''' <summary>
    ''' Builds a two-column Campo/Valor table for one wine row, with translated labels and cS
    ''' joining code to description.
    ''' </summary>
    Private Function GetGridDetalle(ByVal oRw As DataRow) As DataTable
        Dim vTable As New DataTable()
        vTable.Columns.Add("Campo")
        vTable.Columns.Add("Valor")

        vTable.Rows.Add(ExpertisApp.Traslate("Vino"), oRw("ArticuloLote"))
        vTable.Rows.Add(ExpertisApp.Traslate("Depósito"), oRw("IDDeposito") & " " & cS & " " & oRw("DescDeposito"))
        vTable.Rows.Add(ExpertisApp.Traslate("Almacén"), oRw("IDAlmacen") & " " & cS & " " & oRw("DescAlmacen"))
        vTable.Rows.Add(ExpertisApp.Traslate("Artículo"), oRw("IDArticulo") & " " & cS & " " & oRw("DescArticulo"))
        vTable.Rows.Add(ExpertisApp.Traslate("Lote"), oRw("Lote"))
        ' The fill date always uses the fixed pattern dd/MM/yyyy HH:mm:ss, whatever the culture.
        vTable.Rows.Add(ExpertisApp.Traslate("Fecha Llenado"), CDate(oRw("Fecha")).ToString("dd/MM/yyyy HH:mm:ss"))

        ' Quantities are shown first in the wine unit. Extra lines with an empty label follow only
        ' for units not already shown. For example, with IDUdVino "L", IDUdDeposito "KG" and
        ' IDUdLitros "l", one extra KG line is added, and the litres line is skipped because the
        ' case-insensitive comparison equals the wine unit.
        vTable.Rows.Add(ExpertisApp.Traslate("Existencias"), Format(oRw("QUdVino"), Formato_Numerico) & " " & oRw("IDUdVino"))
        If oRw("IDUdDeposito") <> oRw("IDUdVino") Then
            vTable.Rows.Add(String.Empty, Format(oRw("QUdDeposito"), Formato_Numerico) & " " & oRw("IDUdDeposito"))
        End If
        If oRw("IDUdLitros") <> oRw("IDUdVino") AndAlso _
         oRw("IDUdLitros") <> oRw("IDUdDeposito") Then
            vTable.Rows.Add(String.Empty, Format(oRw("QUdLitros"), Formato_Numerico) & " " & oRw("IDUdLitros"))
        End If

        ' Capacity follows the same unit rules as existing stock.
        vTable.Rows.Add(ExpertisApp.Traslate("Capacidad"), Format(oRw("CapacidadUdVino"), Formato_Numerico) & " " & oRw("IDUdVino"))
        If oRw("IDUdDeposito") <> oRw("IDUdVino") Then
            vTable.Rows.Add(String.Empty, Format(oRw("CapacidadUdDeposito"), Formato_Numerico) & " " & oRw("IDUdDeposito"))
        End If
        If oRw("IDUdLitros") <> oRw("IDUdVino") AndAlso _
         oRw("IDUdLitros") <> oRw("IDUdDeposito") Then
            vTable.Rows.Add(String.Empty, Format(oRw("CapacidadUdLitros"), Formato_Numerico) & " " & oRw("IDUdLitros"))
        End If
        ' Grape capacity is listed only when it is positive.
        If oRw("CapacidadKg") > 0 Then
            vTable.Rows.Add(ExpertisApp.Traslate("Capacidad Uva"), Format(oRw("CapacidadKg"), Formato_Numerico))
        End If
        vTable.Rows.Add(ExpertisApp.Traslate("Estado"), oRw("IDEstadoVino") & " " & cS & " " & oRw("DescEstadoVino"))
        ' Accumulated days are shown in three counts: dep, bar and bot.
        vTable.Rows.Add(ExpertisApp.Traslate("Días Acumulados"), oRw("DiasD") & " dep / " & oRw("DiasBa") & " bar / " & oRw("DiasBo") & " bot")

        If oRw.Table.Columns.Contains("Origen") AndAlso oRw.Table.Columns.Contains("Origen") Then
            ' The text of the wine's origin among the BdgOrigenVino enum's values.
            Dim lOrigen As String = CType((From [oR] In mOrigenVino.Cast(Of Object)() Where CType([oR], DataRowView)("Value").ToString = oRw("Origen").ToString Select CType([oR], DataRowView)("Text")).FirstOrDefault(), String)
            ' Appending String.Empty turns a missing origin text into an empty string.
            vTable.Rows.Add(ExpertisApp.Traslate("Origen"), lOrigen & String.Empty)
        End If
        Return vTable
    End Function

    Protected Overridable Sub grdVinos_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdVinos.MouseDown
        ' The wine menu opens only when the pointer is over a row (RowPositionFromPoint >= 0).
        If e.Button = Windows.Forms.MouseButtons.Right AndAlso Me.grdVinos.RowPositionFromPoint >= 0 Then
            Me.CtxVinosMenu.Show()
        End If
    End Sub

    ''' <summary>
    ''' The detail grid and mIDVino always follow the selected row. While mblnLoading is set,
    ''' MostrarOrigen and the SeleccionVino event are skipped.
    ''' </summary>
    Private Sub grdVinos_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdVinos.SelectionChanged
        If Not Me.grdVinos.GetRow Is Nothing Then
            Dim lRow As DataRowView = CType(Me.grdVinos.GetRow.DataRow, DataRowView)
            If Not lRow Is Nothing Then
                Me.grdDetalle.DataSource = GetGridDetalle(lRow.Row)
                Me.mIDVino = CType(lRow.Row("IDVino"), Guid)
                If Not Me.mblnLoading Then
                    MostrarOrigen()
                    RaiseEvent SeleccionVino(lRow.Row)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A row is restyled only when its Color column has a value, which is read as a Win32 color.
    ''' The text color is then chosen from that background.
    ''' </summary>
    Private Sub grdVinos_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles grdVinos.FormattingRow
        If Not e.Row.DataRow Is Nothing Then
            If Not IsDBNull(e.Row.DataRow("Color")) Then
                e.Row.RowStyle = New Janus.Windows.GridEX.GridEXFormatStyle()
                e.Row.RowStyle.BackColor = Drawing.ColorTranslator.FromWin32(CInt(e.Row.DataRow("Color")))
                e.Row.RowStyle.ForeColor = General.GetForeColor(e.Row.RowStyle.BackColor)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Changing the analysis choice filters the last-analysis view again.
    ''' </summary>
    Private Sub cbxAnalisis_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxAnalisis.ValueChanged
        FiltrarUltimoAnalisis()
    End Sub
End Class
