' Part of a user control that traces a wine's origin, keyed by the wine in mIDVino.
' FiltrarUltimoAnalisis lays out one grid row per variable of the analysis picked in cbxAnalisis,
' then fills those rows from a single traceability query. The rest of the code handles the panel
' and tree toggles, the options dialog, launching a new analysis and exporting the trace tree.
' MyRestoreSize holds the saved panel width and also serves as the maximized flag. Accepting new
' MyOptions empties the two cached lists before the tree is repainted.
Option Compare Text

Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.CommonClasses
Imports Cyrinex.Expertis.Engine.BE
Imports Janus.Windows.UI.Dock
Imports Janus.Windows.UI.CommandBars
Imports System.Windows.Forms
Imports System.Linq
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class BdgOrigenVino
    Inherits System.Windows.Forms.UserControl

#Region "Declaraciones generales"

#End Region

#Region "Eventos"

    Public Delegate Sub LoadArtLoteEventHandler(ByVal IDArticulo As String, ByVal Lote As String)
    Public Delegate Sub SeleccionVinoEventHandler(ByVal Row As DataRow)
#End Region

#Region "Enumerados"
    'Niveles del arbol 
    Private Enum Estado
        Variedad
        Finca
        Entrada
        Variable
        Compra
        UltimoAnalisis
        Elaboracion
        Estancia
        Añada
        FinalizarArbol
    End Enum
#End Region

#Region "Clases"
    ''' <summary>
    ''' Serializable pair of an image index and a label text.
    ''' </summary>
    <Serializable()> _
    Public Class DataAparienciaNodo
        Public IndexImagen As Int32
        Public Texto As String
    End Class

    ''' <summary>
    ''' Holds a wine id, article, lot, operation number, date and document ids; each constructor
    ''' sets only some of them and leaves the rest at their defaults.
    ''' </summary>
    Public Class TagNodo
        Public IDVino As Guid
        Public IDArticulo As String
        Public Lote As String
        Public NOperacion As String
        Public Fecha As Date
        Public IDDocumentoInt As String
        Public IDDocumentoGuid As String


        Public Sub New(ByVal gIDVino As Guid, ByVal strNOperacion As String)
            IDVino = gIDVino
            NOperacion = strNOperacion
        End Sub


        Public Sub New(ByVal gIDVino As Guid, ByVal strNOperacion As String, ByVal IDDocumentoIntParam As String, ByVal IDDocumentoGuidParam As Guid)
            IDVino = gIDVino
            NOperacion = strNOperacion
            IDDocumentoInt = IDDocumentoIntParam
            ' The Guid document id is stored as text, so any comparison against it must use the
            ' string form.
            IDDocumentoGuid = IDDocumentoGuidParam.ToString
        End Sub

    End Class

#End Region

    ''' <summary>
    ''' Does nothing unless an analysis is chosen and a wine is set; in that case the grid keeps
    ''' whatever it showed before.
    ''' </summary>
    Public Sub FiltrarUltimoAnalisis()
        If Length(cbxAnalisis.Value) > 0 AndAlso Not mIDVino.Equals(Guid.Empty) Then
            lblVinoSinAnalisis.Visible = False
            Dim oBDE As New BE.DataEngine
            Dim oFilter As New Filter
            Dim dtVariablesAnalisis As DataTable

            ' Returns the chosen analysis's variables with description, order, abbreviation and
            ' unit of measure; these become the grid's rows below.
            dtVariablesAnalisis = oBDE.Filter("vfrmOrigenVinoAnalisisVariable", New StringFilterItem("IDAnalisis", cbxAnalisis.Value), Nothing, Nothing, False, False)
            If dtVariablesAnalisis.Rows.Count > 0 Then

                ' Collects the distinct variable ids, e.g. rows for A, B, A give {A, B}. The
                ' filter built from them is only tested below for having items, as a sign that the
                ' analysis has variables.
                Dim colIDVariables As List(Of Object) = dtVariablesAnalisis.AsEnumerable().Select(Function(analisisVariable As DataRow) analisisVariable("IDVariable")).Distinct.ToList

                oFilter.Add(New Cyrinex.Expertis.Engine.InListFilterItem("IDVariable", colIDVariables.ToArray(), FilterType.String))

            End If

            ' NoRowsFilterItem brings back no data, only the column layout of the grid's source,
            ' and the copied variable rows are added to it.
            Dim dtAuxiliar As DataTable = oBDE.Filter("frmBdgUltimoAnalisis", New Cyrinex.Expertis.Engine.NoRowsFilterItem, Nothing, Nothing, False, False)
            Dim strIDAnalisis As String
            Dim strDescAnalisis As String

            Dim drNueva As DataRow
            For Each dr As DataRow In dtVariablesAnalisis.Rows
                drNueva = dtAuxiliar.NewRow
                ' The first row's analysis id and description are kept as a fallback for when the
                ' trace result carries no analysis id.
                If Length(strIDAnalisis) = 0 Then strIDAnalisis = dr("IDAnalisis")
                If Length(strDescAnalisis) = 0 Then strDescAnalisis = dr("DescAnalisis")
                drNueva("IDAnalisis") = dr("IDAnalisis")
                drNueva("DescAnalisis") = dr("DescAnalisis")
                drNueva("IDVariable") = dr("IDVariable")
                drNueva("DescVariable") = dr("DescVariable")
                drNueva("Orden") = dr("Orden")
                drNueva("Abreviatura") = dr("Abreviatura")
                drNueva("UDMedida") = dr("UDMedida")

                drNueva("IDVino") = mIDVino
                ' Adding the ItemArray puts a new row with these values into the table, since
                ' drNueva itself is never attached.
                dtAuxiliar.Rows.Add(drNueva.ItemArray)

            Next

            GrdUltimoAnalisis.DataSource = dtAuxiliar

            If oFilter.Count > 0 AndAlso Not GrdUltimoAnalisis.DataSource Is Nothing AndAlso GrdUltimoAnalisis.RowCount > 0 AndAlso Not mIDVino.Equals(Guid.Empty) Then

                ' The query takes the chosen analysis and an empty filter; every other criterion
                ' is blank, a minimum date or -1, and the wine is set on the next line.
                Dim stgAnalisis As New Cyrinex.Expertis.Business.Bodega.BdgVinoAnalisis.StGetAnalisisTraza(cbxAnalisis.Value, New Filter, "", "", True, Date.MinValue, Date.MinValue, "", -1, "", "", "", "", "", "", "")

                stgAnalisis.IDVino = mIDVino
                ' Poblamos el grid
                Dim dtRes As DataTable = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Bodega.BdgVinoAnalisis.StGetAnalisisTraza, DataTable)(AddressOf Cyrinex.Expertis.Business.Bodega.BdgVinoAnalisis.getAnalisisTrazabilidad, stgAnalisis)

                ' Only the first result row is read. Its analysis id, if present, is looked up
                ' again for its description; otherwise the fallback from the variable rows is
                ' used.
                If Not dtRes Is Nothing AndAlso dtRes.Rows.Count > 0 Then
                    Dim strIDAnalisis2 As String = dtRes.Rows(0).Item("IDAnalisis") & String.Empty
                    Dim strDescAnalisis2 As String
                    If Length(strIDAnalisis2) > 0 Then
                        Dim dtAnalisis As DataTable = (New Business.Bodega.BdgAnalisis).SelOnPrimaryKey(strIDAnalisis2)
                        If dtAnalisis.Rows.Count > 0 Then
                            strDescAnalisis2 = (dtAnalisis.Rows(0).Item("DescAnalisis") & String.Empty)
                        End If
                    Else
                        strIDAnalisis2 = strIDAnalisis
                        strDescAnalisis2 = strDescAnalisis
                    End If

                    Dim dtGrid As DataTable = CType(GrdUltimoAnalisis.DataSource, DataTable)
                    For Each dr As DataRow In dtGrid.Rows
                        dr("IDAnalisis") = strIDAnalisis2
                        dr("DescAnalisis") = strDescAnalisis2

                        Dim strColn As String = dr("IDVariable") & String.Empty

                        ' The result has one column per variable id plus a numeric twin suffixed
                        ' _N, e.g. variable PH is read from columns PH and PH_N. Variables with no
                        ' such column keep Valor null.
                        If dtRes.Columns.Contains(strColn) Then
                            ' Rellenamos la columna del grdtrazabilidad con el campo correspondiente al nombre de la variable
                            dr("Valor") = dtRes.Rows(0).Item(strColn)
                            dr("ValorNumerico") = dtRes.Rows(0).Item(strColn & "_N")
                            dr("Fecha") = dtRes.Rows(0).Item("FechaAnalisis")
                        End If

                    Next
                    GrdUltimoAnalisis.DataSource = dtGrid

                    ' The warning label is shown when the result is for the wine itself (parent
                    ' and child ids equal) and has an analysis date but no analysis number.
                    If dtRes.Rows(0).Item("IDVinoPadre") = dtRes.Rows(0).Item("IDVinoHijo") Then
                        If Length(dtRes.Rows(0).Item("NVinoAnalisis")) = 0 AndAlso Length(dtRes.Rows(0).Item("FechaAnalisis")) > 0 Then
                            lblVinoSinAnalisis.Visible = True
                        End If
                    End If

                    'Controlamos si ocultamos el grid o llamada en la que se han obtenido todos los valores a vacio
                    Dim dRows As List(Of DataRow) = dtGrid.AsEnumerable.Where(Function(dr As DataRow) dr.IsNull("Valor")).Select(Function(dr As DataRow) dr).ToList

                    ' When every row still has a null Valor, e.g. 3 of 3 rows, the grid is cleared
                    ' and the label hidden; with 2 of 3 null the grid stays.
                    If dRows.Count > 0 AndAlso dRows.Count = dtGrid.Rows.Count Then
                        GrdUltimoAnalisis.DataSource = Nothing
                        lblVinoSinAnalisis.Visible = False
                    End If

                Else
                    ' With no trace result the grid is unbound, so the empty variable rows are not
                    ' shown.
                    lblVinoSinAnalisis.Visible = False
                    GrdUltimoAnalisis.DataSource = Nothing
                End If

            End If
        End If

    End Sub

#Region "Arbol Trazabilidad"

    ''' <summary>
    ''' Returns the first UIPanelGroup found walking up the Parent chain, starting with the object
    ''' passed in; Nothing where no parent is one.
    ''' </summary>
    Private Function SearchParent(ByVal MyParent As Object) As Object

        If MyParent Is Nothing OrElse TypeOf MyParent Is UIPanelGroup Then
            Return MyParent
        Else
            Return SearchParent(MyParent.Parent)
        End If

    End Function


    Private Sub BtnMaxCtrl_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnMaxCtrl.CheckedChanged

        ' A MyRestoreSize of 0 means the panel group is at normal width; a positive value is the
        ' width to restore.
        If MyRestoreSize = 0 Then

            If Not MyParent Is Nothing AndAlso TypeOf MyParent Is UIPanelGroup Then
                Dim oPg As UIPanelGroup = CType(MyParent, UIPanelGroup)

                MyRestoreSize = oPg.Width
                ' Widens the group to the container's width less 20, e.g. 800 gives 780, and
                ' attaches MyParent_Resize to the container's later resizes until the group is
                ' restored.
                oPg.Width = CType(oPg.Parent, Control).Width - 20
                AddHandler CType(oPg.Parent, Control).Resize, AddressOf MyParent_Resize
            End If

        ElseIf MyRestoreSize > 0 Then
            If Not MyParent Is Nothing AndAlso TypeOf MyParent Is UIPanelGroup Then
                Dim oPg As UIPanelGroup = CType(MyParent, UIPanelGroup)

                ' The handler is detached before restoring, so container resizes stop acting on
                ' the panel group.
                RemoveHandler CType(oPg.Parent, Control).Resize, AddressOf MyParent_Resize
                oPg.Width = CInt(MyRestoreSize)
                MyRestoreSize = 0
            End If
        End If

    End Sub

    Private Sub BtnMaxTree_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnMaxTree.CheckedChanged

        ' When checked, the split's second panel is hidden and the first takes the full space.
        SplOrigenVino.Panel2Collapsed = BtnMaxTree.Checked

    End Sub

#End Region

#Region "Conf Arbol"

    Private Sub BtnConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnConfig.Click

        Dim frmOrig As New frmBdgOrigenVinoOpciones

        ' The dialog starts from the current options, which are replaced only on OK.
        frmOrig.Options = MyOptions

        If frmOrig.ShowDialog = Windows.Forms.DialogResult.OK Then

            ' Asignamos las opciones elegidas
            mlstOrigenesVino.Clear()
            ' Both lists are emptied before the new options take effect, so nothing gathered under
            ' the old options is reused.
            mlstExplosionArbol.Clear()

            MyOptions = frmOrig.Options

            'Cargamos el arbol
            If tspSuperior.SelectedTab Is tpArbol Then PintarArbolTrazabilidad()

        End If

        ' The dialog is disposed whether it was accepted or cancelled.
        frmOrig.Dispose()

    End Sub

#End Region

#Region "Operaciones Planificadas"

    Private Sub GridOperacionesPlan_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridOperacionesPlan.MouseUp
        ' Re-evaluated on every mouse release, the open-planned-operation command shows only when
        ' the current row has a planned operation number.
        Me.GridOperacionesPlan.UiCommandManager1.Commands.Item(cnABRIR_OPERACION_PLAN).IsVisible = Length(Me.GridOperacionesPlan.GetValue("NOperacionPlan")) > 0
    End Sub

    ''' <summary>
    ''' Opens a new-analysis form for the wine with an empty second argument, and an empty id does
    ''' nothing; derived controls may replace this.
    ''' </summary>
    Protected Overridable Sub LanzarAnalisis(ByVal IDVino As Guid)
        If Not IDVino.Equals(Guid.Empty) Then

            Dim Frm As New frmNuevoAnalisis

            Frm.AbrirFormulario(IDVino, "")

        End If
    End Sub

    Private Sub mnuLanzarAnalisis_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuLanzarAnalisis.Click

        ' Launches only when a current wine is set.
        If Not IsDBNull(mIDVino) AndAlso Not mIDVino.Equals(Guid.Empty) Then

            LanzarAnalisis(mIDVino)

        End If

    End Sub

#End Region

#Region "Exportación Excel"
    'Creamos la tabla de Salida
    Private Function Recorrer_Nodos(ByVal objNode As TreeNode) As DataTable
        Dim _varRow As DataRow
        Dim Salida As New DataTable
        Dim Nodo As TreeNode
        Dim sTexto As String
        Dim iCont As Integer

        ' "Nivel 0" always exists. Further columns are added as deeper levels appear, up to
        ' each node's own level, so a start node below level one gets all the columns above it.
        iCont = 0
        Nodo = objNode
        ' With no node the function result is never assigned, so Nothing is returned and the
        ' caller skips the export.
        If Nodo Is Nothing = False Then
            Salida.Columns.Add("Nivel " & iCont.ToString, GetType(String))
            Do
                While (Nodo.Level > iCont)
                    iCont = iCont + 1
                    Salida.Columns.Add("Nivel " & iCont.ToString, GetType(String))
                End While
                _varRow = Salida.NewRow

                sTexto = ""
                ' The image index picks a type label; any index outside 0 to 21 leaves the label
                ' empty.
                Select Case Nodo.ImageIndex
                    Case 0
                        sTexto = "Depósito"
                    Case 1
                        sTexto = "Compra de Uva"
                    Case 2
                        sTexto = "Barrica"
                    Case 3
                        sTexto = "Compra"
                    Case 4
                        sTexto = "Materiales"
                    Case 5
                        sTexto = "Operación de Entrada"
                    Case 6
                        sTexto = "Operación de Salida"
                    Case 7
                        sTexto = "Operación de Tratamiento"
                    Case 8
                        sTexto = "Entrada de Uva"
                    Case 9
                        sTexto = "Análisis"
                    Case 10
                        sTexto = "Compra de Vino"
                    Case 11
                        sTexto = "Albarán Venta"
                    Case 12
                        sTexto = "Otras Entradas"
                    Case 13
                        sTexto = "Ajuste Positivo"
                    Case 14
                        sTexto = "Ajuste Negativo"
                    Case 15
                        sTexto = "Entrada desde OF"
                    Case 16
                        sTexto = "Salida desde OF"
                    Case 17
                        sTexto = "Transferencia Positiva"
                    Case 18
                        sTexto = "Transferencia Negativa"
                    Case 19
                        sTexto = "Inventario"
                    Case 20
                        sTexto = "Otras Salidas"
                    Case 21
                        sTexto = "Albarán Transferencia"
                End Select
                ' Each row fills only its own level's column with the label, the cS separator and
                ' the node text, so the table reads as an indented outline.
                _varRow.Item("Nivel " & Nodo.Level) = sTexto & cS & Nodo.Text
                Salida.Rows.Add(_varRow)
                ' Walks the nodes in display order, skipping collapsed children, and stops at the
                ' end or at the next level-0 node. Starting on a root exports that root and its
                ' visible branch; starting deeper also takes the following visible nodes up to the
                ' next root.
                Nodo = Nodo.NextVisibleNode
            Loop While Not Nodo Is Nothing AndAlso Nodo.Level > 0
            Recorrer_Nodos = Salida
        Else

        End If

    End Function

    Protected Overridable Sub ExportToExcel(ByVal dt As DataTable)

        ' An empty table shows a message instead of being exported.
        If dt.Rows.Count > 0 Then
            Util.DataTableToExcel(dt, Nothing)
        Else
            ExpertisApp.GenerateMessage("No hay datos para exportar.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End If

    End Sub

    Private Sub mnuExportarExcel_Click(ByVal sender As Object, ByVal e As CommandEventArgs) Handles mnuExportarExcel.Click

        Dim currNode As TreeNode
        currNode = Me.tvwExplosionTraza.SelectedNode
        Dim valor As DataTable

        valor = Me.Recorrer_Nodos(currNode)
        ' No selected node gives no table, so nothing is exported.
        If valor Is Nothing = False Then
            ExportToExcel(valor)
        End If

    End Sub

#End Region

End Class
