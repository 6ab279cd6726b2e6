' Handles the jobs tab of the works maintenance form, with Option Compare Text making string
' comparisons here case-insensitive. Editing unit sale price or margin runs an ObraTrabajoPresup
' business rule over the current job row drTrabajos and copies the recalculated values back into
' the other boxes. Four radio buttons switch between a card, a grid, a full-project tree and a
' timeline panel, and each choice loads its own view. The tree is built recursively from
' drTrabajos, adding material, labour, centre, expense, miscellaneous and measurement groups from
' the NeededData sets before the child jobs. Events from the timeline control write dates and
' progress into ndTrabajos rows or select a node in TvwTrabajos.
Option Compare Text

Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.Data
Imports Cyrinex.Expertis.Engine.BE.EntityInfo
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Obra.TrabajoPresupBE
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Partial Public Class MntoObras
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    ''' <summary>
    ''' WithEvents lets the Handles clauses below bind to these controls; the radio buttons and
    ''' PnlTimeObras join the panel switching done by the CheckedChanged handlers.
    ''' </summary>
    Public WithEvents rbtVerProyectoCompleto As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents pnlTrabajosCompleto As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents txtImpUnitarioVta As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents TvwObraCompleta As System.Windows.Forms.TreeView
    Public WithEvents ImageListTrabajoCompleto As System.Windows.Forms.ImageList
    Public WithEvents PnlTimeObras As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents RdTimeObras As Cyrinex.Expertis.Engine.UI.RadioButton
    ''' <summary>
    ''' Raises UpdateTrabajo, UpdateInsertTrabajo and VerFichaTrabajo, which the handlers of the
    ''' same names below consume.
    ''' </summary>
    Public WithEvents CtrlTimeLineObras1 As Cyrinex.Expertis.Application.ERP.CommonClasses.CtrlTimeLineObras
    ''' <summary>
    ''' Enabled only while chkPeriodificable is checked, together with the other periodification
    ''' inputs.
    ''' </summary>
    Public WithEvents ntxPorcIncrDecrPerido As Cyrinex.Expertis.Engine.UI.NumericTextBox

#Region " Columnas Calculadas (R) "

    ''' <summary>
    ''' Applies the "ImpPrevTrabajoVentaA" rule to a BusinessData built from drTrabajos with the
    ''' typed sale price, then shows the unit cost and margin that the rule returns.
    ''' </summary>
    Protected Overridable Sub txtImpUnitarioVta_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImpUnitarioVta.Validated
        Dim oBrTrabajo As New BusinessData(drTrabajos)
        Dim oBusiness As New ObraTrabajoPresup
        ' The rule returns the recalculated BusinessData, so the variable is replaced and the
        ' following reads see the derived fields.
        oBrTrabajo = oBusiness.ApplyBusinessRule("ImpPrevTrabajoVentaA", _
                                                 txtImpUnitarioVta.Value, _
                                                 oBrTrabajo)
        txtImpUnitario.Value = oBrTrabajo.Item("ImpPrevTrabajoA")
        Me.txtMargenTrabajoFicha.Value = oBrTrabajo.Item("MargenPrevTrabajo")
    End Sub

    ''' <summary>
    ''' Inverse of the sale price handler: a new margin goes through the "MargenPrevTrabajo" rule,
    ''' and both the unit cost and the unit sale price are refreshed from its result.
    ''' </summary>
    Protected Overridable Sub txtMargenTrabajoFicha_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMargenTrabajoFicha.Validated
        Dim oBrTrabajo As New BusinessData(drTrabajos)
        Dim oBusiness As New ObraTrabajoPresup
        oBrTrabajo = oBusiness.ApplyBusinessRule("MargenPrevTrabajo", _
                                                 txtMargenTrabajoFicha.Value, _
                                                 oBrTrabajo)
        Me.txtImpUnitario.Value = oBrTrabajo.Item("ImpPrevTrabajoA")
        Me.txtImpUnitarioVta.Value = oBrTrabajo.Item("ImpPrevTrabajoVentaA")
    End Sub

    ''' <summary>
    ''' All four periodification controls follow the checkbox; the later ones copy
    ''' ntxPeriodoPeriodificacion.Enabled, which has just been set to the same value.
    ''' </summary>
    Protected Overridable Sub chkPeriodificable_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPeriodificable.CheckedChanged
        Me.ntxPeriodoPeriodificacion.Enabled = Me.chkPeriodificable.Checked
        Me.cbxTipoPeriodoPeriodificacion.Enabled = Me.ntxPeriodoPeriodificacion.Enabled
        Me.chkAplicarSobreUltimo.Enabled = Me.ntxPeriodoPeriodificacion.Enabled
        Me.ntxPorcIncrDecrPerido.Enabled = Me.ntxPeriodoPeriodificacion.Enabled
    End Sub

#End Region

    ''' <summary>
    ''' CheckedChanged fires on both checking and unchecking, so every panel's visibility is
    ''' recomputed from all four buttons and the view is loaded only when this button is the checked
    ''' one.
    ''' </summary>
    Protected Overridable Sub rbtVerFicha_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtVerFicha.CheckedChanged
        Me.pnlFichaTrabajo.Visible = Me.rbtVerFicha.Checked
        Me.pnlTrabajosCompleto.Visible = Me.rbtVerProyectoCompleto.Checked
        Me.pnlGridTrabajo.Visible = Me.rbtVerGrid.Checked
        Me.PnlTimeObras.Visible = Me.RdTimeObras.Checked
        If Me.rbtVerFicha.Checked Then
            VerFormatoFicha()
        End If
        ' The jobs tab is forced to the front whichever view was picked.
        Me.TabTrabajos.TabPages("Trabajos").Selected = True
        ' Only the card view reapplies the non-editable field state after switching.
        Me.CamposNoEditables()
    End Sub

    ''' <summary>
    ''' Same panel switching as the card handler; loads the grid format when this button becomes
    ''' checked.
    ''' </summary>
    Protected Overridable Sub rbtVerGrid_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtVerGrid.CheckedChanged
        Me.pnlFichaTrabajo.Visible = Me.rbtVerFicha.Checked
        Me.pnlTrabajosCompleto.Visible = Me.rbtVerProyectoCompleto.Checked
        Me.pnlGridTrabajo.Visible = Me.rbtVerGrid.Checked
        Me.PnlTimeObras.Visible = Me.RdTimeObras.Checked
        If Me.rbtVerGrid.Checked Then
            VerFormatoGrid()
        End If
        Me.TabTrabajos.TabPages("Trabajos").Selected = True
    End Sub

    ''' <summary>
    ''' Same panel switching; builds the full-project tree when this button becomes checked.
    ''' </summary>
    Protected Overridable Sub rbtVerProyectoCompleto_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtVerProyectoCompleto.CheckedChanged
        Me.pnlFichaTrabajo.Visible = Me.rbtVerFicha.Checked
        Me.pnlTrabajosCompleto.Visible = Me.rbtVerProyectoCompleto.Checked
        Me.pnlGridTrabajo.Visible = Me.rbtVerGrid.Checked
        Me.PnlTimeObras.Visible = RdTimeObras.Checked
        If rbtVerProyectoCompleto.Checked Then
            VerDatosTrabajoCompleto()
        End If
        Me.TabTrabajos.TabPages("Trabajos").Selected = True
    End Sub

    ''' <summary>
    ''' Same panel switching; loads the timeline when this button becomes checked.
    ''' </summary>
    Protected Overridable Sub RdTimeObras_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RdTimeObras.CheckedChanged
        Me.pnlFichaTrabajo.Visible = Me.rbtVerFicha.Checked
        Me.pnlTrabajosCompleto.Visible = Me.rbtVerProyectoCompleto.Checked
        Me.pnlGridTrabajo.Visible = Me.rbtVerGrid.Checked
        Me.PnlTimeObras.Visible = Me.RdTimeObras.Checked
        If Me.RdTimeObras.Checked Then
            VerFormatoTimeObras()
        End If
        Me.TabTrabajos.TabPages("Trabajos").Selected = True
    End Sub

    ''' <summary>
    ''' Rebuilds the tree from scratch rooted at the current job, doing nothing when there is no job
    ''' row or its IDTrabajo is empty.
    ''' </summary>
    Protected Overridable Sub VerDatosTrabajoCompleto()
        If Not Me.drTrabajos Is Nothing AndAlso Length(drTrabajos("IDTrabajo")) > 0 Then
            Me.TvwObraCompleta.Nodes.Clear()
            Me.Cursor = Cursors.WaitCursor
            Me.TvwObraCompleta.ImageList = Me.ImageListTrabajoCompleto
            Me.PintarTrabajoCompleto(Me.drTrabajos)
            ' After the tree is built and expanded, the first visible node is selected.
            Me.TvwObraCompleta.SelectedNode = Me.TvwObraCompleta.TopNode
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Feeds the timeline the current work and job ids before loading; IDObra is not checked here,
    ''' so CurrentRow must hold a number for the Integer cast to succeed.
    ''' </summary>
    Protected Overridable Sub VerFormatoTimeObras()
        If Not Me.drTrabajos Is Nothing AndAlso Length(drTrabajos("IDTrabajo")) > 0 Then
            Me.CtrlTimeLineObras1.IDObra = CType(Me.CurrentRow("IDObra"), Integer)
            Me.CtrlTimeLineObras1.IDTrabajo = CType(drTrabajos("IDTrabajo"), Integer)
            Me.CtrlTimeLineObras1.LoadTimeObras()
        End If
    End Sub

    ''' <summary>
    ''' Writes dates and progress from the timeline into the first ndTrabajos row with that
    ''' IDTrabajo; an id with no row changes nothing. TipoAvance 0 fills AvanceEstimado and any
    ''' other value fills AvanceCalculado, so TipoAvance 1 with Avance 0.4 sets AvanceCalculado to
    ''' 0.4.
    ''' </summary>
    Public Sub UpdateTrabajo(ByVal IDTrabajo As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal Avance As Double, ByVal TipoAvance As Integer) Handles CtrlTimeLineObras1.UpdateTrabajo
        Dim oRows() As DataRow = DirectCast(Me.ndTrabajos, NeededData).Data.Select("IDTrabajo = " & IDTrabajo)
        If oRows.Length > 0 Then
            oRows(0).Item("FechaInicio") = StartDate
            oRows(0).Item("FechaFin") = EndDate

            If TipoAvance = 0 Then
                oRows(0).Item("AvanceEstimado") = Avance
            Else
                oRows(0).Item("AvanceCalculado") = Avance
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selects the TvwTrabajos node tagged with IDTrabajo, top level first and then descendants
    ''' through GetNode, and then calls NuevoTrabajo with the new dates and the type fields of
    ''' drTrabajos.
    ''' </summary>
    Public Sub UpdateInsertTrabajo(ByVal IDTrabajo As Integer, ByVal FechaInicio As Date, ByVal FechaFin As Date) Handles CtrlTimeLineObras1.UpdateInsertTrabajo
        For Each oNode As TreeNode In Me.TvwTrabajos.Nodes
            ' Every top-level node must carry a TagTrabajo in its Tag, or the DirectCast throws.
            If DirectCast(oNode.Tag, TagTrabajo).IDTrabajo = IDTrabajo Then
                Me.TvwTrabajos.SelectedNode = oNode
                Exit For
            ElseIf oNode.Nodes.Count > 0 Then
                ' GetNode searches the children and returns True once a match is found, which ends
                ' the loop.
                If GetNode(oNode, IDTrabajo) Then
                    Exit For
                End If
            End If
        Next
        ' drTrabajos is read only after the selection step, and NuevoTrabajo runs even when no
        ' node matched; appending String.Empty turns DBNull fields into empty strings.
        NuevoTrabajo(Me.drTrabajos("IDTrabajo"), Me.drTrabajos("IDTipoTrabajo") & String.Empty, _
            Me.drTrabajos("IDSubTipoTrabajo") & String.Empty, Me.drTrabajos("SubSubTipoTrabajo") & String.Empty, False, FechaInicio, FechaFin)
    End Sub

    ''' <summary>
    ''' Same node search as UpdateInsertTrabajo, then checks the card radio button so the card panel
    ''' is shown through its CheckedChanged handler.
    ''' </summary>
    Public Sub VerFichaTrabajo(ByVal IDTrabajo As Integer) Handles CtrlTimeLineObras1.VerFichaTrabajo
        For Each oNode As TreeNode In Me.TvwTrabajos.Nodes
            If DirectCast(oNode.Tag, TagTrabajo).IDTrabajo = IDTrabajo Then
                Me.TvwTrabajos.SelectedNode = oNode
                Exit For
            ElseIf oNode.Nodes.Count > 0 Then
                If GetNode(oNode, IDTrabajo) Then
                    Exit For
                End If
            End If
        Next
        Me.rbtVerFicha.Checked = True
    End Sub

#Region " DatosTrabajoCompleto "

    ' Pintar Trabajo Completo

    Protected Overridable Sub PintarTrabajoCompleto(ByVal drTrabajos As DataRow, Optional ByVal oNode As TreeNode = Nothing)
        ' Por cada Trabajo de la obra llamamos al procedimiento que inserta el Trabajo
        If Not (dtTrabajos Is Nothing OrElse dtTrabajos.Rows.Count <= 0) Then
            ' The tree is enabled only when there are job rows to paint; an empty or missing
            ' dtTrabajos leaves it as it was.
            If Not Me.TvwObraCompleta.Enabled Then Me.TvwObraCompleta.Enabled = True
            ' The drTrabajos parameter, not the field of the same name, is the root; dtTrabajos is
            ' only passed along through the recursion.
            Me.PintarNodoTrabajoCompleto(drTrabajos, dtTrabajos, oNode)
        End If
        ' Expanding happens once the whole recursion has finished, so every level is visible.
        Me.TvwObraCompleta.ExpandAll()
        Me.TvwObraCompleta.Refresh()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Adds one node for a job under oNode, or at the root when oNode is Nothing, then its resource
    ''' groups, then its child jobs recursively and depth-first.
    ''' </summary>
    Protected Overridable Sub PintarNodoTrabajoCompleto(ByVal drTrabajo As DataRow, ByVal dtTrabajos As DataTable, Optional ByVal oNode As TreeNode = Nothing)
        Dim strTexto As String
        Dim strImporte As String
        ' Mostrar Codigo - Descripcion del Trabajo
        strTexto = drTrabajo("CodTrabajo") & " -> " & drTrabajo("DescTrabajo")
        ' The code and description are cut or padded to exactly 75 characters so the amounts line
        ' up: "T01 -> Muro" (11 chars) gets 64 spaces, and a 90-char text loses its last 15.
        If Length(strTexto) > 75 Then
            strTexto = Microsoft.VisualBasic.Left(strTexto, 75)
        Else
            strTexto &= Space(75 - Length(strTexto))
        End If
        Dim dImporte As Double
        ' Tradicional and Capitulo lines take the accumulated sale amount, any other type takes
        ' the planned quantity times sale price; only the Capitulo branch below prints this value.
        If drTrabajo.Item("TipoLinea") = enumTipoLineaTrabajo.Tradicional OrElse drTrabajo.Item("TipoLinea") = enumTipoLineaTrabajo.Capitulo Then
            dImporte = drTrabajo.Item("ImpAcumuladoVenta")
        Else
            dImporte = drTrabajo.Item("ImpPrevQTrabajoVentaA")
        End If
        ' Chapters show only a total; every other type shows price, quantity and amount.
        If drTrabajo.Item("TipoLinea") = enumTipoLineaTrabajo.Capitulo Then
            strImporte = "  Importe: " & Format(dImporte, "#,##0.00")
        Else

            strImporte = "Precio: " & Format(drTrabajo.Item("ImpPrevTrabajoVentaA"), "#,##0.00") _
                            & " Ctd: " & Format(drTrabajo.Item("QPrev"), "#,##0.00") _
                            & " Importe: " & Format(drTrabajo.Item("ImpPrevQTrabajoVentaA"), "#,##0.00") _
                            & Space(5)

            ' Pintar línea con los datos del Trabajo
        End If
        strTexto = strTexto & Space(5) & strImporte
        ' A job painted with no parent becomes a root node; otherwise it hangs under the parent
        ' job's node.
        If oNode Is Nothing Then
            oNode = Me.TvwObraCompleta.Nodes.Add(strTexto)
        Else
            oNode = oNode.Nodes.Add(strTexto)
        End If
        ' Imagenes de nodos
        If drTrabajo.Item("TipoLinea") = enumTipoLineaTrabajo.Tradicional Then
            ' Tradicional lines get image 1, switched to 10 when ImpPrevQTrabajoA is null or zero,
            ' since Nz maps null to 0.
            oNode.ImageIndex = 1
            ' Nos aseguramos que el cero sale de la Base de Datos en el momento que es importe unitario cero
            If Nz(drTrabajo.Item("ImpPrevQTrabajoA"), 0) = 0 Then
                oNode.ImageIndex = 10
            Else
                oNode.ImageIndex = 1
            End If
        ElseIf drTrabajo.Item("TipoLinea") = enumTipoLineaTrabajo.Covenio Then
            ' Covenio lines share image 10 with zero-amount Tradicional lines.
            oNode.ImageIndex = 10
        ElseIf drTrabajo.Item("TipoLinea") = enumTipoLineaTrabajo.Capitulo Then
            ' Chapters get image 8 and a yellow background; subchapters below get image 9 and an
            ' orange one, and other types keep the tree's default image.
            oNode.ImageIndex = 8
            oNode.BackColor = Color.FromArgb(255, 255, 128)
        ElseIf drTrabajo.Item("TipoLinea") = enumTipoLineaTrabajo.Subcapitulo Then
            oNode.ImageIndex = 9
            oNode.BackColor = Color.FromArgb(255, 192, 128)
        End If
        ' The selected image is set equal so the icon does not change when the node is selected.
        oNode.SelectedImageIndex = oNode.ImageIndex

        Dim strFiltro As String
        ' NumberFilterItem composed with AdoFilterComposer yields a DataTable.Select expression
        ' for this job's IDTrabajo; each set is selected on a copy of its table.
        strFiltro = New NumberFilterItem("IDTrabajo", drTrabajo("IDTrabajo")) _
                            .Compose(New AdoFilterComposer)
        ' Pintar Materiales del Trabajo
        Me.PintarMateriales(DirectCast(ndMateriales, NeededData).Data.Copy.Select(strFiltro), oNode)
        ' Pintar MOD del Trabajo
        Me.PintarMOD(DirectCast(ndMOD, NeededData).Data.Copy.Select(strFiltro), oNode)
        ' Pintar Centros de Coste del Trabajo
        Me.PintarCentros(DirectCast(ndCentros, NeededData).Data.Copy.Select(strFiltro), oNode)
        ' Pintar Gastos del Trabajo
        Me.PintarGastos(DirectCast(ndGastos, NeededData).Data.Copy.Select(strFiltro), oNode)
        ' Pintar Varios del Trabajo
        Me.PintarVarios(DirectCast(ndVarios, NeededData).Data.Copy.Select(strFiltro), oNode)
        ' Pintar Mediciones
        Me.PintarMediciones(DirectCast(ndMediciones, NeededData).Data.Copy.Select(strFiltro), oNode)
        ' Bucle de Trabajos del proyecto que cuelgan de la tarea
        Dim oTrabajo As DataRow
        ' Child jobs are those whose IDTrabajoPadre is this job, ordered by secuencia, so siblings
        ' keep their sequence order and appear after the resource groups.
        strFiltro = New NumberFilterItem("IDTrabajoPadre", drTrabajo("IDTrabajo")) _
                            .Compose(New AdoFilterComposer)
        For Each oTrabajo In DirectCast(ndTrabajos, NeededData).Data.Copy.Select(strFiltro, "secuencia")
            ' Each child becomes a node under this job's node and repeats the whole procedure for
            ' its own children.
            PintarNodoTrabajoCompleto(oTrabajo, dtTrabajos, oNode)
        Next
        oNode = Nothing
    End Sub

    ''' <summary>
    ''' Adds a translated "MATERIALES" group node under oNode, then one leaf per material; oNode
    ''' must be a real node here, since Nodes.Add is called on it directly.
    ''' </summary>
    Protected Overridable Sub PintarMateriales(ByVal drMateriales() As DataRow, Optional ByVal oNode As TreeNode = Nothing)
        ' Por cada material del Trabajo llamamos al procedimiento que inserta el nodo
        If (Not (drMateriales Is Nothing)) AndAlso _
            (drMateriales.Length > 0) Then
            ' Insertar Nodo Materiales
            oNode = oNode.Nodes.Add(ExpertisApp.Traslate("MATERIALES"))
            oNode.ImageIndex = 2
            oNode.SelectedImageIndex = 2
            ' Bucle de Materiales del Trabajo
            Dim oMaterial As DataRow, strTexto As String
            ' Amounts are derived in place: with price 12.5, QUnidad 2 and QPrev 10 the line shows
            ' "Importe UD: 25.00" and "Importe: 125.00", using current culture separators.
            For Each oMaterial In drMateriales
                strTexto = "Artículo: " & oMaterial("IDMaterial") & " - " & oMaterial("DescMaterial") & _
                      Space(0) & " Precio: " & Format(oMaterial("PrecioVentaA"), "#,##0.00") & _
                      Space(0) & " Ctd.UD: " & Format(oMaterial("QUnidad"), "#,##0.00") & _
                      Space(0) & " Importe UD: " & Format(oMaterial("QUnidad") * oMaterial("PrecioVentaA"), "#,##0.00") & _
                      Space(0) & " Ctd.: " & Format(oMaterial("QPrev"), "#,##0.00") & _
                      Space(0) & " Importe: " & Format((oMaterial("QPrev") * oMaterial("PrecioVentaA")), "#,##0.00")
                ' Insertar Nodo Materiales
                PintarNodoMaterial(strTexto, oNode)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Adds one material leaf with image 2, matching its group node, at the root when no parent is
    ''' given.
    ''' </summary>
    Protected Overridable Sub PintarNodoMaterial(ByVal strText As String, Optional ByVal oNode As TreeNode = Nothing)
        If oNode Is Nothing Then
            oNode = Me.TvwObraCompleta.Nodes.Add(strText)
        Else
            oNode = oNode.Nodes.Add(strText)
        End If
        oNode.ImageIndex = 2
        oNode.SelectedImageIndex = 2
        oNode = Nothing
    End Sub

    ''' <summary>
    ''' Same pattern as materials for the "MOD" group with image 3, including the hour type text;
    ''' the amounts use HorasUnidad and HorasPrevMod times PrecioVentaA.
    ''' </summary>
    Protected Overridable Sub PintarMOD(ByVal dtMOD() As DataRow, Optional ByVal oNode As TreeNode = Nothing)
        ' Por cada MOD del Trabajo llamamos al procedimiento que inserta el nodo
        If Not (dtMOD Is Nothing OrElse dtMOD.Length <= 0) Then
            ' Insertar Nodo MOD
            oNode = oNode.Nodes.Add(ExpertisApp.Traslate("MOD"))
            oNode.ImageIndex = 3
            oNode.SelectedImageIndex = 3
            ' Bucle de MOD del Trabajo
            Dim oMod As DataRow, strTexto As String
            For Each oMod In dtMOD
                ' With price 20, HorasUnidad 1.5 and HorasPrevMod 8, the line shows "Importe UD:
                ' 30.00" and "Importe: 160.00".
                strTexto = "Categoría: " & oMod("IDCategoria") & " - " & oMod("DescCategoria") & _
                   "  Tipo Hora: " & oMod("DesHora") & _
                   Space(0) & " Precio: " & Format(oMod("PrecioVentaA"), "#,##0.00") & _
                   Space(0) & " Ctd.UD: " & Format(oMod("HorasUnidad"), "#,##0.00") & _
                   Space(0) & " Importe UD: " & Format(oMod("HorasUnidad") * oMod("PrecioVentaA"), "#,##0.00") & _
                   Space(0) & " Ctd.: " & Format(oMod("HorasPrevMod"), "#,##0.00") & _
                   Space(0) & " Importe: " & Format((oMod("HorasPrevMod") * oMod("PrecioVentaA")), "#,##0.00")
                ' Insertar Nodo MOD
                PintarNodoMOD(strTexto, oNode)
            Next
            oNode = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Adds one MOD leaf with image 3 under its group, or at the root when no parent is given.
    ''' </summary>
    Protected Overridable Sub PintarNodoMOD(ByVal strText As String, Optional ByVal oNode As TreeNode = Nothing)
        If oNode Is Nothing Then
            oNode = Me.TvwObraCompleta.Nodes.Add(strText)
        Else
            oNode = oNode.Nodes.Add(strText)
        End If
        oNode.ImageIndex = 3
        oNode.SelectedImageIndex = 3
        oNode = Nothing
    End Sub

    ''' <summary>
    ''' Same pattern for the "CENTROS" group with image 4; it shows no per-unit amount, only
    ''' HorasPrevCentro times PrecioVentaA, so 5 hours at 40 gives "Importe: 200.00".
    ''' </summary>
    Protected Overridable Sub PintarCentros(ByVal dtCentros() As DataRow, Optional ByVal oNode As TreeNode = Nothing)
        ' Por cada Centro del Trabajo llamamos al procedimiento que inserta el nodo
        If Not (dtCentros Is Nothing OrElse dtCentros.Length <= 0) Then
            ' Insertar Nodo Centros
            oNode = oNode.Nodes.Add(ExpertisApp.Traslate("CENTROS"))
            oNode.ImageIndex = 4
            oNode.SelectedImageIndex = 4
            ' Bucle de Centros del Trabajo
            Dim oCentro As DataRow, strTexto As String
            For Each oCentro In dtCentros
                strTexto = "Centro: " & oCentro("IDCentro") & " - " & oCentro("DescCentro") & _
                              Space(0) & " Ctd.UD: " & Format(oCentro("HorasUnidad"), "#,##0.00") & _
                              Space(0) & " Precio: " & Format(oCentro("PrecioVentaA"), "#,##0.00") & _
                              Space(0) & " Ctd.: " & Format(oCentro("HorasPrevCentro"), "#,##0.00") & _
                              Space(0) & " Importe: " & Format((oCentro("HorasPrevCentro") * oCentro("PrecioVentaA")), "#,##0.00")
                ' Insertar Nodo Centros
                PintarNodoCentros(strTexto, oNode)
            Next
            oNode = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Adds one centre leaf with image 4 under its group, or at the root when no parent is given.
    ''' </summary>
    Protected Overridable Sub PintarNodoCentros(ByVal strText As String, Optional ByVal oNode As TreeNode = Nothing)
        If oNode Is Nothing Then
            oNode = Me.TvwObraCompleta.Nodes.Add(strText)
        Else
            oNode = oNode.Nodes.Add(strText)
        End If
        oNode.ImageIndex = 4
        oNode.SelectedImageIndex = 4
        oNode = Nothing
    End Sub

#End Region

End Class
