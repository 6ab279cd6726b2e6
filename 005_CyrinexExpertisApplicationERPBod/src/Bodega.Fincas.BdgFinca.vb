' Builds and drives a farm maintenance screen whose main job is a tree view of farms, where each
' farm node carries its linked Sigpac farms and, recursively, its child farms. The shared
' hashtable htElementos records every farm ID already drawn. Mouse-down stores the clicked node's
' TagObraFinca in tagObraFincaSeleccionada, which the context-menu handlers then read to open the
' farm's work form or jump to the farm record. Saving is refused when working-farm percentages
' exceed 100, and otherwise writes a history snapshot when the record changed. Grid handlers
' prefill and check the surface split across municipality and clone rows, and `Option Compare
' Text` makes string tests such as column keys and entity names case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.BE

Partial Public Class BdgFinca
    Inherits SimpleMnto

    ''' <summary>
    ''' Draws one farm node, then its Sigpac farms, then recurses into child farms under the new
    ''' node, so tree depth follows the IDFincaPadre chain. A farm whose ID is already in
    ''' htElementos is skipped with its whole subtree, which also stops endless recursion if the
    ''' parent chain loops back. A Nothing oNode makes the farm a root node, and reassigning the
    ''' ByVal oNode never touches the caller's reference.
    ''' </summary>
    Private Sub PintarNodoEstructuraObra(ByVal tvwTreeViewObj As TreeView, ByVal guidIDFinca As System.Guid, ByVal strCFinca As String, ByVal strDescFinca As String, ByVal strIDVariedad As String, ByVal dblSuperficieViñedo As Double, ByVal strIDObra As String, ByVal oNode As TreeNode)

        Dim strTexto As String
        If Not (Me.htElementos.ContainsKey(guidIDFinca)) Then
            'Mostramos Las fincas
            Me.htElementos.Add(guidIDFinca, strCFinca)
            ' For example, code F01, description Norte and surface 1234.5 give "Finca : F01 -
            ' Norte;    Variedad: …;    Superficie Viñedo: 1,234.50", because "#,0.00" groups
            ' thousands and keeps two decimals using the current culture's separators.
            strTexto = "Finca : " & strCFinca & " - " & strDescFinca
            strTexto = strTexto & ";    Variedad: " & strIDVariedad
            strTexto = strTexto & ";    Superficie Viñedo: " & Format(dblSuperficieViñedo, "#,0.00")
            If oNode Is Nothing Then
                oNode = tvwTreeViewObj.Nodes.Add(strTexto)
            Else
                oNode = oNode.Nodes.Add(strTexto)
            End If
            ' An empty IDObra builds a tag whose IDObra stays 0, and MnuVerObras_Click treats 0 as
            ' having no work to open; a non-empty value must convert to Integer.
            If Length(strIDObra) > 0 Then
                oNode.Tag = New TagObraFinca(guidIDFinca, strCFinca, CType(strIDObra, Integer))
            Else
                oNode.Tag = New TagObraFinca(guidIDFinca, strCFinca)
            End If
            ' Farm nodes show image 3, Sigpac nodes show 5, and both switch to 2 when selected.
            oNode.ImageIndex = 3
            oNode.SelectedImageIndex = 2
            oNode.Expand()

            'Cargamos las fincas de Sigpac asignadas a la finca de trabajo :
            Dim filtro As New GuidFilterItem("IDFincaTrabajo", guidIDFinca)
            ' Reads the Sigpac farms linked to this working farm through the Sigpac grid's view,
            ' and each row becomes a child of the node just added.
            Dim dtSigpac As DataTable = New DataEngine().Filter(Me.grdFincaSigpac.ViewName, filtro, Nothing, Nothing, False, False)
            Dim rwSigpac As DataRow
            For Each rwSigpac In dtSigpac.Rows
                Call Me.PintarNodoSigpac(tvwTreeViewObj, CType(rwSigpac("IDFincaSigpac"), Guid), CType(rwSigpac("CFinca"), String), CType(rwSigpac("DescFinca"), String), CType(rwSigpac("IDVariedad"), String), CType(rwSigpac("SuperficieViñedo"), Double), CType(rwSigpac("Porcentaje"), Double), oNode)
            Next

            'Fincas hijas (si tuviese) :
            Dim dtTemp As DataTable
            Dim filter As New GuidFilterItem("IDFincaPadre", guidIDFinca)
            ' Child farms come from this form's own view filtered by parent ID, and a null IDObra
            ' is passed on as an empty string so the child's tag gets no work.
            dtTemp = New DataEngine().Filter(Me.ViewName, filter, Nothing, Nothing, False, False)
            Dim dv As DataRow()
            Dim rwFinca As DataRow
            Dim intIndice As Integer = 0
            ' Select() with no arguments returns every current row as an array, which the index
            ' loop walks in order.
            dv = dtTemp.Select()
            'Recorremos las fincas
            While intIndice < dv.Length
                rwFinca = dv(intIndice)
                PintarNodoEstructuraObra(tvwTreeViewObj, CType(rwFinca("IDFinca"), Guid), CType(rwFinca("CFinca"), String), CType(rwFinca("DescFinca"), String), CType(rwFinca("IDVariedad"), String), CType(rwFinca("SuperficieViñedo"), Double), CStr(Nz(rwFinca("IDObra"), String.Empty)), oNode)
                intIndice += 1
            End While
        End If

    End Sub

    ''' <summary>
    ''' Draws a leaf node for a Sigpac farm with no recursion. The node is drawn even when the ID is
    ''' already registered, so a Sigpac farm linked to several working farms appears under each of
    ''' them. Registering it still means PintarNodoEstructuraObra later skips a farm with that same
    ''' ID.
    ''' </summary>
    Private Sub PintarNodoSigpac(ByVal tvwTreeViewObj As TreeView, ByVal guidIDFinca As System.Guid, ByVal strCFinca As String, ByVal strDescFinca As String, ByVal strIDVariedad As String, ByVal dblSuperficieViñedo As Double, ByVal dblPorcentaje As Double, ByVal oNode As TreeNode)

        Dim strTexto As String

        If Not (Me.htElementos.ContainsKey(guidIDFinca)) Then Me.htElementos.Add(guidIDFinca, strCFinca)
        strTexto = "Finca Sigpac: " & strCFinca & " - " & strDescFinca

        strTexto = strTexto & ";    Variedad: " & strIDVariedad
        strTexto = strTexto & ";    Superficie Viñedo: " & Format(dblSuperficieViñedo, "#,0.00")
        strTexto = strTexto & ";    Porcentaje: " & Format(dblPorcentaje, "#,0.00")

        If oNode Is Nothing Then
            oNode = tvwTreeViewObj.Nodes.Add(strTexto)

        Else
            oNode = oNode.Nodes.Add(strTexto)
        End If

        ' The tag never carries IDObra, so "ver obras" does nothing on Sigpac nodes.
        oNode.Tag = New TagObraFinca(guidIDFinca, strCFinca)
        oNode.ImageIndex = 5
        oNode.SelectedImageIndex = 2
        oNode.Expand()

    End Sub


    ''' <summary>
    ''' Form key passed to ExpertisApp to check, close and open the works form.
    ''' </summary>
    Private Const cn_obras As String = "OBRAFINCA"

    ''' <summary>
    ''' The selection is cleared on every mouse button, so a left click forgets the last
    ''' right-clicked node. Only a right click on a node tagged with TagObraFinca stores the tag and
    ''' shows the menu at the pointer. Blank space or nodes with other tags show no menu.
    ''' </summary>
    Private Sub tvwEstructura_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tvwEstructura.MouseDown
        tagObraFincaSeleccionada = Nothing
        If e.Button = MouseButtons.Right Then
            Dim oNode As TreeNode
            oNode = tvwEstructura.GetNodeAt(e.X, e.Y)
            If Not IsNothing(oNode) Then
                If TypeOf oNode.Tag Is TagObraFinca Then
                    tagObraFincaSeleccionada = CType(oNode.Tag, TagObraFinca)
                    ' A right click does not change a WinForms TreeView selection by itself, so
                    ' the node is selected explicitly to show which farm the menu acts on.
                    tvwEstructura.SelectedNode = tvwEstructura.GetNodeAt(e.X, e.Y)
                    Me.MnuVerObras.Visible = Janus.Windows.UI.InheritableBoolean.True
                    MenuEstructura.Show(tvwEstructura, e.Location)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any open works form is closed first so the form reopens filtered to this work's IDObra. A
    ''' tag with IDObra 0 does nothing.
    ''' </summary>
    Private Sub MnuVerObras_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles MnuVerObras.Click
        'Lamada a la Obra
        If Not tagObraFincaSeleccionada Is Nothing Then
            If tagObraFincaSeleccionada.IDObra <> 0 Then
                If ExpertisApp.IsFormOpen(cn_obras) Then ExpertisApp.CloseForm(cn_obras)
                ExpertisApp.OpenForm(cn_obras, New NumberFilterItem("IDObra", tagObraFincaSeleccionada.IDObra), Nothing, Nothing)
            End If
        End If
    End Sub

    Private Sub MnuVerFinca_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles MnuVerFinca.Click
        If Not tagObraFincaSeleccionada Is Nothing Then
            ' Moves this form to the selected farm's record in view mode.
            Me.GotoRecord(DataProviderActions.View, New GuidFilterItem("IDFinca", tagObraFincaSeleccionada.IDFinca), Nothing)
        End If
    End Sub

    Private Sub BdgFinca_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordUpdating
        ' The working-farm check runs first, so a cancelled save writes no history.
        e.Cancel = Not ValidarFincasTrabajo()
        If e.Cancel Then Exit Sub
        ' Comprobamos si ha habido cambios en los registros de datos con respecto a la Historia.
        Dim vParametros As General.stComprobarCambiosHistorico
        vParametros = New General.stComprobarCambiosHistorico
        vParametros.RegistroFinca = Me.CurrentRow
        vParametros.Clones = CType(grdClones.DataSource, DataTable)
        If General.ComprobarCambiosHistorico(vParametros) Then
            Dim RegistroFinca As BdgFincaHistorico.stRegistroHistoricoFinca
            RegistroFinca = New BdgFincaHistorico.stRegistroHistoricoFinca( _
                CType(Me.CurrentRow("IDFinca"), Guid), _
                Date.Today, _
                Me.CurrentRow("IDVariedad") & String.Empty, _
                Me.CurrentRow("IDMarco") & String.Empty, _
                CType(Me.CurrentRow("Superficieviñedo"), Double), _
                CType(Me.CurrentRow("NCepas"), Double), _
                Me.CurrentRow("IDOrientacion") & String.Empty, _
                Me.CurrentRow("IDPortaInjerto") & String.Empty, _
                Me.CurrentRow("IDTipoViñedo") & String.Empty, _
                Me.CurrentRow("IDRiego") & String.Empty, _
                Me.CurrentRow("IDPoda") & String.Empty, _
                CType(Me.grdClones.DataSource, DataTable))
            ' The snapshot is passed to BdgFincaHistorico.RegistroHistoricoFinca through
            ' ExpertisApp.ExecuteTask.
            ExpertisApp.ExecuteTask(Of BdgFincaHistorico.stRegistroHistoricoFinca)(AddressOf BdgFincaHistorico.RegistroHistoricoFinca, RegistroFinca)
        End If
    End Sub

    ''' <summary>
    ''' Lookups on CFinca in the Sigpac grid are restricted to farms flagged FincaSigpac, so only
    ''' Sigpac farms can be linked.
    ''' </summary>
    Private Sub grdFincaSigpac_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles grdFincaSigpac.AdvSearchSetPredefinedFilter
        If e.Key = "CFinca" Then
            e.Filter.Add("FincaSigpac", True)
        End If
    End Sub

    ''' <summary>
    ''' Sums the Porcentaje column of the working-farm grid, and only a total above 100 fails. For
    ''' example, 60 + 40 = 100 passes, while 60 + 41 = 101 shows the message and returns False.
    ''' </summary>
    Private Function ValidarFincasTrabajo() As Boolean
        If 100 < Me.grdFincaTrabajo.GetTotal(Me.grdFincaTrabajo.Columns.Item("Porcentaje"), Janus.Windows.GridEX.AggregateFunction.Sum) Then
            ExpertisApp.GenerateMessage("El porcentaje total de las fincas de trabajo no puede ser mayor a 100.")
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' The Sigpac grid is editable only when the current record is a working farm, and the
    ''' working-farm grid only when it is a Sigpac farm.
    ''' </summary>
    Private Sub CheckPermisos()
        grdFincaSigpac.Enabled = CurrentRow("FincaTrabajo")
        grdFincaTrabajo.Enabled = CurrentRow("FincaSigpac")
    End Sub

    ''' <summary>
    ''' Only the Texto column's button reacts, and a null cell value reaches the editor as an empty
    ''' string.
    ''' </summary>
    Private Sub grdFincaInversion_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles grdFincaInversion.ColumnButtonClick
        With Me.grdFincaInversion
            Dim intIndice As Integer = .Columns.Item(e.Column.Index).Index
            Select Case intIndice
                Case .Columns("Texto").Index
                    CargarTexto(CStr(.GetValue(e.Column.Index) & String.Empty))
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Opens an editable text dialog on the given text. OK writes the edited text into Texto of the
    ''' current inversion row, and any other result leaves the cell unchanged.
    ''' </summary>
    Public Sub CargarTexto(ByVal strTexto As String)
        Dim frm As New FormularioTexto
        frm.Texto = strTexto
        frm.SoloLectura = False
        If frm.ShowDialog() = DialogResult.OK Then
            Me.grdFincaInversion.SetValue("Texto", frm.Texto)
        End If
    End Sub

    ''' <summary>
    ''' Only the Clones column's button in the history grid opens the editor.
    ''' </summary>
    Private Sub gridFincaHistorico_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles gridFincaHistorico.ColumnButtonClick
        With Me.gridFincaHistorico
            Dim intIndice As Integer = .Columns.Item(e.Column.Index).Index
            Select Case intIndice
                Case .Columns("Clones").Index
                    CargarClones(CStr(.GetValue(e.Column.Index)))
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Same dialog as CargarTexto, but an OK result writes into the Clones cell of the current
    ''' history row.
    ''' </summary>
    Public Sub CargarClones(ByVal strTexto As String)
        Dim frm As New FormularioTexto
        frm.Texto = strTexto
        frm.SoloLectura = False
        If frm.ShowDialog() = DialogResult.OK Then
            Me.gridFincaHistorico.SetValue("Clones", frm.Texto)
        End If
    End Sub

    ''' <summary>
    ''' For the municipality and clone grids, the farm's vineyard surface text is handed to the
    ''' business call as "Superficie" in its context.
    ''' </summary>
    Private Sub BdgFinca_BusinessCalling(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCallingEventArgs) Handles Me.BusinessCalling
        Select Case e.EntityName
            Case jngFinMun.EntityName, grdClones.EntityName
                Dim data As New BusinessData
                data("Superficie") = FwISuperViñedo.Text
                e.Data.Context = data
        End Select
    End Sub

    ''' <summary>
    ''' After a row is added or updated in the clone or municipality grid, sums Superficie over the
    ''' current rows, with null counting as 0. A sum above the farm's vineyard surface throws, for
    ''' example 4 + 7 = 11 against a total of 10. An empty surface field leaves the total at 0, so
    ''' any positive sum throws.
    ''' </summary>
    Private Sub jngFinMun_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdClones.RecordUpdated, grdClones.RecordAdded, jngFinMun.RecordAdded, jngFinMun.RecordUpdated
        Dim objGrid As Grid = CType(sender, Grid)
        Dim dblSuperTotal As Double
        If Length(FwISuperViñedo.Text) > 0 Then dblSuperTotal = FwISuperViñedo.Text
        Dim dblValor As Double
        Dim dtTable As DataTable = CType(objGrid.DataSource, DataTable)
        If Not dtTable Is Nothing AndAlso dtTable.Rows.Count > 0 Then
            Dim dv As DataRow()
            Dim rwRow As DataRow
            Dim intIndice As Integer = 0
            dv = dtTable.Select()
            'Recorremos las fincas
            While intIndice < dv.Length
                rwRow = dv(intIndice)
                dblValor += Nz(rwRow("Superficie"), 0)
                intIndice += 1
            End While
        End If
        If dblValor > dblSuperTotal Then
            Throw New Exception("La cantidad asignada a Superficie ha excedido al total de la finca.")
        End If
    End Sub

    ''' <summary>
    ''' When a new row arrives with no or zero Superficie, it is prefilled with what the non-deleted
    ''' rows leave over. For example, a total of 10 with rows of 4 (40%) and 3 (30%) gives
    ''' Superficie 3 and Porcentaje 30. A negative remainder is not written.
    ''' </summary>
    Private Sub jngFinMun_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles grdClones.AddingRecord, jngFinMun.AddingRecord
        Dim objGrid As Grid = CType(sender, Grid)
        Dim dblSuperTotal As Double
        If Not TypeOf FwISuperViñedo.Value Is DBNull Then
            dblSuperTotal = CType(FwISuperViñedo.Value, Double)
        End If
        Dim dblSuper As Double
        If Not TypeOf objGrid.GetValue("Superficie") Is DBNull Then
            dblSuper = CType(objGrid.GetValue("Superficie"), Double)
        End If
        If dblSuper = 0 Then
            'Cálculo de la superficie restante para asignarla a municipios
            Dim intPorcRest As Integer = 100
            Dim dtTable As DataTable = CType(objGrid.DataSource, DataTable)
            If Not dtTable Is Nothing Then
                Dim rwRow As DataRow
                For Each rwRow In dtTable.Rows
                    ' Deleted rows are skipped because reading their fields would throw, and they
                    ' no longer use up any surface.
                    If rwRow.RowState <> DataRowState.Deleted Then
                        dblSuperTotal = dblSuperTotal - rwRow("Superficie")
                        intPorcRest = intPorcRest - rwRow("Porcentaje")
                    End If
                Next
            End If
            If dblSuperTotal >= 0 Then objGrid.SetValue("Superficie", dblSuperTotal)
            If intPorcRest >= 0 Then objGrid.SetValue("Porcentaje", intPorcRest)
        End If
    End Sub

    ''' <summary>
    ''' Municipality lookups list only the chosen Sigpac province's municipalities when a province
    ''' is set.
    ''' </summary>
    Private Sub advIDMunicipioSigpac_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDMunicipioSigpac.SetPredefinedFilter
        If Length(AdvIDProvinciaSigpac.Value) > 0 Then
            e.Filter.Add("IDProvinciaSigpac", AdvIDProvinciaSigpac.Value)
        End If
    End Sub

    ''' <summary>
    ''' Entering the municipality without a province sends focus back to the province field and
    ''' warns, unless the province field is disabled.
    ''' </summary>
    Private Sub advIDMunicipioSigpac_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles advIDMunicipioSigpac.GotFocus
        If Length(AdvIDProvinciaSigpac.Value) = 0 AndAlso AdvIDProvinciaSigpac.Enabled Then
            AdvIDProvinciaSigpac.Focus()
            ExpertisApp.GenerateMessage("Introduce primero la Provincia Sigpac.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Payload stored in tree nodes' Tag. The two-argument constructor leaves IDObra at 0, meaning
    ''' no work, and NObra and DescObra are set only by the five-argument constructor.
    ''' </summary>
    Public Class TagObraFinca

        Public IDFinca As Guid
        Public CFinca As String
        Public IDObra As Integer
        Public NObra As String
        Public DescObra As String

        Public Sub New(ByVal gIDFinca As Guid, ByVal strCFinca As String, ByVal intIDObra As Integer)
            Me.IDFinca = gIDFinca
            Me.CFinca = strCFinca
            Me.IDObra = intIDObra
        End Sub

        Public Sub New(ByVal gIDFinca As Guid, ByVal strCFinca As String)
            Me.IDFinca = gIDFinca
            Me.CFinca = strCFinca
        End Sub

        Public Sub New(ByVal gIDFinca As Guid, ByVal strCFinca As String, ByVal intIDObra As Integer, ByVal strNObra As String, ByVal strDescObra As String)
            Me.IDFinca = gIDFinca
            Me.CFinca = strCFinca
            Me.IDObra = intIDObra
            Me.NObra = strNObra
            Me.DescObra = strDescObra
        End Sub

    End Class

End Class
