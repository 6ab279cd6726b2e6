' Drives a form that copies routings between items by drag and drop, loads structure and implosion
' trees one level at a time, supplies data for three structure reports, and replaces or removes a
' component across checked parent items. The substitution grid is the shared state for the last
' part: picking the old component requeries it and unchecks every row, the check column marks
' which parents to act on, and substitution swaps the grid contents for the result table. Option
' Compare Text makes the string comparisons here, such as the report alias and tab key cases,
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Negocio.Estrategias
Imports Cyrinex.Expertis.Engine.UI
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System
Imports Cyrinex.Expertis.Engine.AsyncProcess
Imports Cyrinex.Expertis.Engine.Threading
Imports Cyrinex.Expertis.Business.Negocio.Estructura
Imports Cyrinex.Expertis.Business.BusinessEnum

Partial Public Class MntoCopiaRutaEstructura
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region "Código Relativo a Rutas"

    ''' <summary>
    ''' Handles only drops that carry a NodoRuta. The target item starts as the form's current item
    ''' and becomes the dropped-on node's item when the drop lands on a node. A node without an
    ''' operation stands for a whole routing and is copied with CopiarRuta. Otherwise the single
    ''' operation is copied into the target node's routing with CopiarRutaOperacion.
    ''' </summary>
    Private Sub tvwRutas_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvwRutas.DragDrop
        Dim nodInfo As NodoRuta

        If e.Data.GetDataPresent(GetType(NodoRuta)) Then
            ' e.X and e.Y are screen coordinates, so they must go through PointToClient before
            ' GetNodeAt. Dropping on empty tree space gives Nothing, and the defaults below are
            ' then kept.
            Dim nodDestino As TreeNode = Me.tvwRutas.GetNodeAt(Me.tvwRutas.PointToClient(New Point(e.X, e.Y)))

            Dim newArtPadre As String = Me.txtIDArticulo.Text

            nodInfo = CType(e.Data.GetData(GetType(NodoRuta)), NodoRuta)

            If Not nodInfo Is Nothing Then
                Dim idArticulo As String = nodInfo.IDArticulo
                Dim idRutaOrigen As String = nodInfo.IDRuta
                Dim idOperacion As String = nodInfo.IDOperacion
                Dim Secuencia As Integer = nodInfo.Secuencia

                Dim newArticulo As String = String.Empty

                If Not nodDestino Is Nothing Then
                    ' Every tree node's Tag must be a NodoRuta, or this DirectCast throws.
                    newArtPadre = DirectCast(nodDestino.Tag, NodoRuta).IDArticulo
                    ' The target routing is read here but used only by the operation copy. For a
                    ' drop on empty space it stays empty.
                    newArticulo = DirectCast(nodDestino.Tag, NodoRuta).IDRuta
                End If

                If Length(idOperacion) = 0 Then


                    ' Checks whether the target item already has a routing with the source
                    ' routing's ID. For example, dragging routing R1 onto item B when B already
                    ' has R1 finds a row and triggers the prompt.
                    Dim f As New Filter
                    f.Add(New StringFilterItem("IDArticulo", newArtPadre))
                    f.Add(New StringFilterItem("IDRuta", idRutaOrigen))


                    Dim daArtRuta As New ArticuloRuta
                    Dim drArtRuta As DataTable = daArtRuta.Filter(f)

                    If drArtRuta IsNot Nothing AndAlso drArtRuta.Rows.Count > 0 Then
                        ' The first matching row's IDRuta is passed as the message argument.
                        ' Answering No, or cancelling the next dialog, ends the drop without
                        ' copying.
                        If ExpertisApp.GenerateMessage("El IDRuta | ya existe, ¿quieres continuar de todos modos?", MessageBoxButtons.YesNo, MessageBoxIcon.Information, drArtRuta.Rows(0)("IDRuta")) = DialogResult.Yes Then
                            Dim frm As New frmAddRuta
                            ' Asks the user for a new routing ID for the target item, and the copy
                            ' then uses that ID.
                            Dim drAnswer As DialogResult = frm.AbrirAddRuta(newArtPadre)

                            If drAnswer = DialogResult.OK Then
                                Dim idNewRuta As String = frm.IDRuta

                                Dim args As New ArticuloRuta.DatosCopiaRuta(idArticulo, idRutaOrigen, newArtPadre, idNewRuta)
                                ExpertisApp.ExecuteTask(Of ArticuloRuta.DatosCopiaRuta)(AddressOf ArticuloRuta.CopiarRuta, args)
                            End If
                        End If
                    Else
                        ' When there is no clash, an empty new routing ID is passed to CopiarRuta.
                        Dim args As New ArticuloRuta.DatosCopiaRuta(idArticulo, idRutaOrigen, newArtPadre, "")
                        ExpertisApp.ExecuteTask(Of ArticuloRuta.DatosCopiaRuta)(AddressOf ArticuloRuta.CopiarRuta, args)
                    End If
                Else
                    Dim args As New ArticuloRuta.DatosCopiaRutaOperacion(idArticulo, idRutaOrigen, idOperacion, Secuencia, newArtPadre, newArticulo)

                    ExpertisApp.ExecuteTask(Of ArticuloRuta.DatosCopiaRutaOperacion)(AddressOf ArticuloRuta.CopiarRutaOperacion, args)
                End If
            End If

        End If
    End Sub

#End Region

#Region "Código Relativo a Importar Estructura Implosión"

    Private Sub trwImplosion_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles trwImplosion.BeforeExpand
        ' Skips the first root node by comparing full paths. Other nodes have their children
        ' cleared and reloaded on every expand, so repeated expansion never duplicates children.
        If e.Node.TreeView.Nodes(0).FullPath <> e.Node.FullPath Then
            Dim strIDArticulo As String = DirectCast(e.Node.Tag, NodoEstructura).IDArticulo
            e.Node.Nodes.Clear()
            Me.CargarNivelArbolImplosion(e.Node, e.Node.TreeView, strIDArticulo)
        End If
    End Sub

    Private Sub tvwEstructuras_tvwCopiarEstructura_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles tvwEstructuras.BeforeExpand, tvwCopiarEstructura.BeforeExpand
        ' Top-level nodes have no parent and are not reloaded. Only nested nodes fetch their
        ' children, passing on the structure type stored in their own tag.
        If e.Node.Parent IsNot Nothing Then
            Dim strIDArticulo As String = DirectCast(e.Node.Tag, NodoEstructura).IDArticulo
            e.Node.Nodes.Clear()
            Me.CargarNivelArbolEstructura(e.Node, e.Node.TreeView, strIDArticulo, DirectCast(e.Node.Tag, NodoEstructura).IDTipoEstructura, DirectCast(e.Node.Tag, NodoEstructura).DescTipoEstructura)
        End If
    End Sub

    Private Sub CargarNivelArbolEstructura(ByVal node As TreeNode, ByVal trw As TreeView, ByVal strIDArticulo As String, Optional ByVal strIDTipoEstructuraComponente As String = Nothing, Optional ByVal strDescTipoEstructuraComponente As String = Nothing)
        ' Concatenating String.Empty turns a Nothing optional argument into an empty string before
        ' it reaches PintarArbolEstructuras.
        Me.PintarArbolEstructuras(strIDArticulo, trw, node, strIDTipoEstructuraComponente & String.Empty, strDescTipoEstructuraComponente & String.Empty, False)
    End Sub

    Private Sub CargarNivelArbolImplosion(ByVal node As TreeNode, ByVal trw As TreeView, ByVal strIDArticulo As String)
        ' Fetches the parents that use the item through ObtenerImplosion and paints each returned
        ' row as a child of the node. The rows are always painted into trwImplosion. The wait
        ' cursor is shown only when rows come back.
        Dim dtImplosiones As DataTable = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf Estructura.ObtenerImplosion, strIDArticulo)
        If dtImplosiones IsNot Nothing AndAlso dtImplosiones.Rows.Count > 0 Then
            Cursor = Cursors.WaitCursor
            For Each row As DataRow In dtImplosiones.Rows
                Me.PintarNodoComponente(row, trwImplosion, node, True)
            Next
            Cursor = Cursors.Default
        End If
    End Sub

#End Region

#Region "Código Relativo a Sustituir Componente en Estructura"

    Private Sub MntoCopiaRutaEstructura_SetReportSelectionCriteria(ByVal sender As Object, ByVal e As Engine.UI.ReportSelectionCriteriaEventArgs) Handles Me.SetReportSelectionCriteria
        ' Limits any report opened from this form to the current row's item.
        e.Filter.Add("IDArticulo", FilterOperator.Equal, CurrentRow.Item("IDArticulo"), FilterType.String)
    End Sub

    Private Sub MntoCopiaRutaEstructura_SetReportDataSource(ByVal sender As Object, ByVal e As Engine.UI.ReportDataSourceEventArgs) Handles Me.SetReportDataSource
        ' With no current row, every report is cancelled.
        If Not CurrentRow Is Nothing Then
            Dim dtResults As New DataTable
            Dim strIDArticulo As String = CurrentRow.Item("IDArticulo")

            ' When the item has several structure rows, only the first row's IDEstructura is used.
            Dim btEstructura As DataTable = New ArticuloEstructura().Filter(New FilterItem("IDArticulo", FilterOperator.Equal, strIDArticulo, FilterType.String))
            Dim strIDEstructura As String

            If btEstructura IsNot Nothing AndAlso btEstructura.Rows.Count > 0 Then
                strIDEstructura = btEstructura.Rows(0).Item("IDEstructura")
            Else : strIDEstructura = String.Empty
            End If

            ' Concatenating String.Empty turns a null structure type into an empty string that
            ' Length can test.
            Dim strIDTipoEstructura As String = CurrentRow.Item("IDTipoEstructura") & String.Empty

            ' Only these three aliases are handled. For any other alias the event is left
            ' untouched, so the data source is neither set nor cancelled.
            Select Case e.Alias
                Case "CSTDFIC", "ESTR1", "RSTRM"
                    ' Each report needs either a structure or a structure type, and a structure ID
                    ' takes precedence. For example, IDEstructura "E1" filters by IDEstructura.
                    ' With an empty structure and type "T1", the filter uses IDTipoEstructura
                    ' instead.
                    If Length(strIDEstructura) > 0 OrElse Length(strIDTipoEstructura) > 0 Then
                        Select Case e.Alias
                            Case "CSTDFIC"
                                Dim dataEngine As New DataEngine
                                Dim strViewName As String = "vRptArticuloFichaTecnica"

                                Dim f As New Filter
                                f.Add("IDArticulo", FilterOperator.Equal, strIDArticulo, FilterType.String)
                                If Length(strIDEstructura) > 0 Then
                                    f.Add("IDEstructura", FilterOperator.Equal, strIDEstructura, FilterType.String)
                                Else : f.Add("IDTipoEstructura", FilterOperator.Equal, strIDTipoEstructura, FilterType.String)
                                End If

                                dtResults = dataEngine.Filter(strViewName, f)
                            Case "ESTR1"
                                Dim data As New DataEngine
                                Dim f As New Filter
                                Dim strViewName As String
                                f.Add("IDArticulo", FilterOperator.Equal, strIDArticulo, FilterType.String)

                                If Length(strIDEstructura) > 0 Then
                                    ' Each filter choice has its own view: the structure view or
                                    ' the structure-type view.
                                    strViewName = "vRptEstructurasPrimerNivel"
                                    f.Add("IDEstructura", FilterOperator.Equal, strIDEstructura, FilterType.String)
                                Else
                                    strViewName = "vRptEstructurasPrimerNivelTipoEstructura"
                                    f.Add("IDTipoEstructura", FilterOperator.Equal, strIDTipoEstructura, FilterType.String)
                                End If

                                dtResults = data.Filter(strViewName, f)
                            Case "RSTRM"
                                Dim daEstructuras As New DataEngine
                                Dim objArticulo As New Articulo

                                Dim args As New Estructura.DatosEstrucPrincipal
                                args.ArticuloPadre = strIDArticulo
                                If Length(strIDEstructura) > 0 Then
                                    args.Estructura = strIDEstructura
                                Else : args.TipoEstructura = strIDTipoEstructura
                                End If

                                ' Gets the full multi-level breakdown of the item's structure or
                                ' structure type.
                                Dim dt As DataTable = ExpertisApp.ExecuteTask(Of Estructura.DatosEstrucPrincipal, DataTable)(AddressOf Articulo.GetEstructurasMultiNivel, args)

                                ' NoRowsFilterItem returns an empty table with the first-level
                                ' view's columns, and that table is then filled by hand.
                                dtResults = daEstructuras.Filter("vRptEstructurasPrimerNivel", New NoRowsFilterItem)
                                Dim dr As DataRow
                                Dim drMostrar As DataRow
                                Dim drArticulo As DataRow()

                                ' Rows are processed in Orden sequence, so the report lists
                                ' components in that order.
                                drArticulo = dt.Select("", "Orden")
                                Dim x As Integer = 0

                                While x < drArticulo.Length
                                    dr = drArticulo(x)
                                    drMostrar = dtResults.NewRow
                                    drMostrar("IDArticulo") = CurrentRow("IDArticulo")
                                    drMostrar("DescArticulo") = CurrentRow("DescArticulo")
                                    ' Each component is looked up by primary key for its ID,
                                    ' description and internal unit. The code assumes this lookup
                                    ' returns at least one row.
                                    Dim dtArticulo As DataTable = objArticulo.SelOnPrimaryKey(dr("IDComponente"))
                                    drMostrar("IDComponente") = dtArticulo.Rows(0).Item("IDArticulo")
                                    drMostrar("DescComponente") = dtArticulo.Rows(0).Item("DescArticulo")
                                    drMostrar("IDUdInterna") = dtArticulo.Rows(0).Item("IDUdInterna")
                                    drMostrar("Cantidad") = dr("Cantidad")
                                    drMostrar("Nivel") = dr("Nivel")
                                    drMostrar("IDUdMedidaProduccion") = dr("IDUdMedidaProduccion")
                                    ' Missing production quantities default to 0 and missing
                                    ' factors default to 1.
                                    drMostrar("CantidadProduccion") = Nz(dr("CantidadProduccion"), 0)
                                    drMostrar("Factor") = Nz(dr("Factor"), 1)
                                    If Length(strIDEstructura) > 0 Then
                                        drMostrar("IDEstructura") = strIDEstructura
                                    End If
                                    dtResults.Rows.Add(drMostrar)
                                    x = x + 1
                                End While
                        End Select
                        e.DataSource = dtResults
                    Else
                        ' vbNewLine is passed as the message argument.
                        ExpertisApp.GenerateMessage("El Artículo no tiene una Estructura o Tipo de Estructura definida.|Es necesario algunos de estos datos para el informe que desea visualizar.", MessageBoxButtons.OK, MessageBoxIcon.Information, vbNewLine)
                        e.Cancel = True
                    End If
            End Select
        Else
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Clears the grid before requerying it for parents that use the selected old component. An
    ''' empty selection just leaves the grid empty.
    ''' </summary>
    Private Sub CargarComponentesSustitucion()
        If Length(advComponenteAnterior.Text) > 0 Then
            Me.GridSustitucionComp.DataSource = Nothing
            Dim f As New Filter
            f.Add(New StringFilterItem("IDComponente", advComponenteAnterior.Text))

            Me.GridSustitucionComp.ReQuery(f)
            ' The uncheck handler acts only while the SustituirComponente tab is selected. When it
            ' does act, it also marks the form as modified.
            UncheckAll1_Click(UncheckAll1, Nothing)
        Else
            Me.GridSustitucionComp.DataSource = Nothing
        End If
    End Sub

    Private Sub CheckAll1_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles CheckAll1.Click
        Dim seltab As String = Me.Tab1.SelectedTab.Key

        Select Case seltab
            Case "SustituirComponente"
                If GridSustitucionComp.RecordCount > 0 Then
                    ' The check column is made writable first so that each row's mark can be set.
                    ' Select with no arguments returns every row.
                    DirectCast(GridSustitucionComp.DataSource, DataTable).Columns.Item("Expertis.CheckValue").ReadOnly = False
                    For Each dr As DataRow In DirectCast(GridSustitucionComp.DataSource, DataTable).Select
                        dr.Item("Expertis.CheckValue") = True
                    Next
                    ' Marking the form as modified tells the base form that the checks are pending
                    ' changes.
                    Me.RecordsState = RecordsState.Modified
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Mirrors CheckAll1_Click but clears every mark.
    ''' </summary>
    Private Sub UncheckAll1_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles UncheckAll1.Click
        Dim seltab As String = Me.Tab1.SelectedTab.Key

        Select Case seltab
            Case "SustituirComponente"
                If GridSustitucionComp.RecordCount > 0 Then
                    DirectCast(GridSustitucionComp.DataSource, DataTable).Columns.Item("Expertis.CheckValue").ReadOnly = False
                    For Each dr As DataRow In DirectCast(GridSustitucionComp.DataSource, DataTable).Select
                        dr.Item("Expertis.CheckValue") = False
                    Next
                    Me.RecordsState = RecordsState.Modified
                End If
        End Select
    End Sub

    Private Sub advComponenteAnterior_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles advComponenteAnterior.SelectionChanged
        CargarComponentesSustitucion()
    End Sub

    Private Sub GridSustitucionComp_RecordChecked(ByVal sender As Object, ByVal e As Engine.UI.CheckedEventArgs) Handles GridSustitucionComp.RecordChecked
        ' Any single check or uncheck also marks the form as modified.
        Me.RecordsState = RecordsState.Modified
    End Sub

    Private Sub AccionSustituirComponente()
        ' Both components must be given. If they are but the grid is empty, nothing happens and no
        ' message appears.
        If Length(advComponenteAnterior.Text) = 0 OrElse Length(advComponenteNuevo.Text) = 0 Then
            ExpertisApp.GenerateMessage("Debe indicar el componente a sustituir y el componente sustituto.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf Me.GridSustitucionComp.RecordCount > 0 Then
            ' CheckedRecords is used only to confirm that at least one parent is checked.
            Dim dt As DataTable = Me.GridSustitucionComp.CheckedRecords
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                ExpertisApp.GenerateMessage("Debe marcar los artículos padre en los que se quiere sustituir.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Dim args As New DatosSustComp
                args.IDComponenteAnterior = Me.advComponenteAnterior.Text
                args.IDComponenteNuevo = Me.advComponenteNuevo.Text
                ' Passes a copy of the whole grid table, check column included, so the task sees
                ' which parents are marked.
                args.DtMarcados = DirectCast(Me.GridSustitucionComp.DataSource, DataTable).Copy
                ' The grid then shows the table returned by SustituirComponente. Its marks are
                ' cleared and the pending changes are cancelled before
                ' EstructurasArticuloPrincipal runs.
                Me.GridSustitucionComp.DataSource = ExpertisApp.ExecuteTask(Of DatosSustComp, DataTable)(AddressOf SustituirComponente, args)
                Me.GridSustitucionComp.UnCheckAllRecords()
                Me.CancelData()

                EstructurasArticuloPrincipal()
            End If
        End If
    End Sub

    Private Sub AccionEliminarComponente()
        ' Only the old component is required here, and focus returns to it when it is missing.
        If Length(advComponenteAnterior.Text) = 0 Then
            ExpertisApp.GenerateMessage("Debe indicar el componente a eliminar.", MessageBoxButtons.OK, MessageBoxIcon.Information)

            advComponenteAnterior.Focus()
        Else
            If Me.GridSustitucionComp.RecordCount > 0 Then
                Dim f As New Filter
                ' Builds an ADO filter expression that keeps only rows whose check column is True.
                f.Add(New BooleanFilterItem("Expertis.CheckValue", True))
                Dim r() As DataRow = GridSustitucionComp.DataSource.Select(f.Compose(New AdoFilterComposer))

                If r Is Nothing OrElse r.Length = 0 Then
                    ExpertisApp.GenerateMessage("Debe marcar los artículos padre en los que se quiere sustituir.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    Dim dr As DataRow
                    ' Removes the component from each checked parent's structure one row at a
                    ' time. The data is saved after every removal.
                    For Each dr In GridSustitucionComp.DataSource.select(f.Compose(New AdoFilterComposer))
                        Dim args As New DatosElimComp
                        args.IDArticulo = dr("IDArticulo")
                        args.IDEstructura = dr("IDEstructura")
                        args.IDComponente = dr("IDComponente")
                        ExpertisApp.ExecuteTask(Of DatosElimComp)(AddressOf EliminarComponente, args)
                        Me.UpdateData(True)
                    Next
                End If
            End If
        End If
    End Sub

    Private Sub GridSustitucionComp_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridSustitucionComp.FormattingRow

        ' A status icon appears only when both an error message and a substitution flag are
        ' present. It shows image 10 when the substitution succeeded and image 11 when it did not.
        ' Otherwise the cell image is cleared.
        If (Length(e.Row.DataRow("MensajeError")) > 0 And Length(e.Row.DataRow("Sustituido")) > 0) Then

            If e.Row.DataRow("Sustituido") Then

                e.Row.Cells("Sustituido").Image = ImageList1.Images(10)

            ElseIf Not e.Row.DataRow("Sustituido") Then

                e.Row.Cells("Sustituido").Image = ImageList1.Images(11)

            End If
        Else
            e.Row.Cells("Sustituido").Image = Nothing

        End If
    End Sub


#End Region

End Class
