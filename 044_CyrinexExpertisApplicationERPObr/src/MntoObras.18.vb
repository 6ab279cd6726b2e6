' Builds and checks the project hierarchy shown on the project maintenance form.
' PintarNodoEstructuraObra recursively draws the structure tree from IDObraPadre links, and
' PintarNodoCostesObra draws cost links read from vMntoObrasCosteObras. Both add amounts into the
' shared mdblTotal* fields and record each drawn ID as an "*id*" token in mstrListaObrasEstructura
' or mstrListaObrasCoste. The validation handlers search those lists to reject a parent or cost
' child already in the tree. The remaining handlers edit resource text, require fields on new cost
' and supplier rows, and derive evaluation totals from the forecast sale amount.
Option Compare Text

#Region " Imports "

Imports System.ComponentModel
Imports System.Data.SqlTypes
Imports Janus.Windows.GridEX
Imports Janus.Windows.UI.CommandBars
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.XCalendar
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Compra
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI

#End Region

Partial Public Class MntoObras
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Declarations "

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can bind to these controls and menu items.
    ''' </summary>
    Public WithEvents GridProveedores As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents GridCostes As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents AdvIDObraPadre As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents txtURLContrato As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents MnuVerObras As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents MenuEstructura As Janus.Windows.UI.CommandBars.UIContextMenu

#End Region

#Region "Arbol de Estructura"

    ''' <summary>
    ''' Recursion stops at projects that have no children; AdvIDObraPadre_Validating rejects a
    ''' parent already in this tree, which keeps the IDObraPadre chain from looping back.
    ''' </summary>
    Protected Overridable Sub PintarNodoEstructuraObra(ByVal tvwTreeViewObj As TreeView, ByVal intIdObra As Integer, ByVal strNObra As String, ByVal strDescObra As String, _
     ByVal dblTotalQPrevA As Double, ByVal dblTotalQPrevVentaA As Double, ByVal dblTotalQRealA As Double, ByVal dblTotalQFactA As Double, ByVal oNode As TreeNode)

        Dim strTexto As String

        ' Crear cadena del texto del Nodo
        strTexto = "Proyecto: " & strNObra & " - " & strDescObra
        ' Amounts use the "#,##0.00" pattern, so 1234.5 shows as 1,234.50 with the current
        ' culture's separators.
        strTexto &= " (**IMPORTES** : " & "PREVISTO: " & Format(dblTotalQPrevA, "#,##0.00") & Space(5)
        strTexto &= " PREVISTO VENTA: " & Format(dblTotalQPrevVentaA, "#,##0.00") & Space(5)
        strTexto &= " REAL: " & Format(dblTotalQRealA, "#,##0.00") & Space(5)
        strTexto &= " FACTURADO: " & Format(dblTotalQFactA, "#,##0.00") & ")"

        ' Totales
        mdblTotalPrev += dblTotalQPrevA
        ' The totals are shared with PintarNodoCostesObra, so they sum every node drawn: structure
        ' nodes and the cost nodes hung under them.
        mdblTotalPrevVenta += dblTotalQPrevVentaA
        mdblTotalReal += dblTotalQRealA
        mdblTotalFact += dblTotalQFactA

        ' Tokens are comma-separated and wrapped in asterisks, e.g. IDs 12 then 7 give "*12*,*7*",
        ' so a search for "*1*" cannot match 12.
        If Engine.Global.Length(mstrListaObrasEstructura) > 0 Then mstrListaObrasEstructura &= ","
        mstrListaObrasEstructura &= "*" & CStr(intIdObra) & "*"

        ' Crear Nodo
        If oNode Is Nothing Then
            ' With no parent node the project becomes a root; otherwise it is added under the
            ' parent passed in by the recursive call.
            oNode = tvwTreeViewObj.Nodes.Add(strTexto)
        Else
            oNode = oNode.Nodes.Add(strTexto)
        End If
        ' The tag carries the ID and amounts that tvwEstructura_AfterSelect and
        ' tvwEstructura_MouseDown read back.
        oNode.Tag = New TagObra(intIdObra, dblTotalQPrevA, dblTotalQPrevVentaA, dblTotalQRealA, dblTotalQFactA)
        oNode.ImageIndex = 2
        oNode.SelectedImageIndex = 7
        oNode.Expand()

        Dim dtCostesObra As DataTable
        Dim drCoste As DataRow
        Dim aCoste() As DataRow

        ' Each row links this project to one cost child, with its amounts and percentage.
        dtCostesObra = New DataEngine().Filter("vMntoObrasCosteObras", _
            New NumberFilterItem("IDObra", intIdObra), _
            "IDObraHija , NObraHija, TotalPrevA, TotalPrevVentaA, TotalRealA, TotalFactA, Porcentaje")

        aCoste = dtCostesObra.Select()

        For Each drCoste In aCoste

            ' False limits this to direct cost children, unlike PintarNodoCostesObra's default.
            ' Their IDs still go into mstrListaObrasCoste and their amounts into the totals.
            PintarNodoCostesObra(tvwTreeViewObj, drCoste("IDObraHija"), drCoste("NObraHija"), _
             drCoste("TotalPrevA"), drCoste("TotalPrevVentaA"), drCoste("TotalRealA"), drCoste("TotalFactA"), drCoste("Porcentaje"), oNode, False)

        Next

        ' Trabajos
        Dim dtTrabajo As DataTable

        ' Works are drawn only while the checkbox is ticked.
        If chkVerTrabajos.Checked Then
            dtTrabajo = New ObraTrabajo().Filter(New FilterItem("IDObra", FilterOperator.Equal, intIdObra))
            PintarTrabajos(tvwTreeViewObj, dtTrabajo.DefaultView, oNode)
        End If

        ' obtengo las obras de menor nivel
        Dim dtObras As DataTable
        Dim drObras As DataRow
        ' Child projects are those whose IDObraPadre is this project. Each one is drawn through
        ' the same method, one tree level down.
        dtObras = New ObraCabecera().Filter(New NumberFilterItem("IDObraPadre", intIdObra), , "IDObra, NObra, DescObra, ImpPrevA, ImpPrevVentaA, ImpRealA, ImpFactA")

        For Each drObras In dtObras.Rows
            ' Concatenating String.Empty turns a null DescObra into an empty string before it
            ' reaches the String parameter.
            PintarNodoEstructuraObra(tvwTreeViewObj, drObras("IDObra"), drObras("NObra"), drObras("DescObra") & String.Empty, _
             drObras("ImpPrevA"), drObras("ImpPrevVentaA"), drObras("ImpRealA"), drObras("ImpFactA"), oNode)
        Next

    End Sub

    ''' <summary>
    ''' Shows the selected node's stored amounts. Nodes whose tag is not TagObra leave the four
    ''' boxes unchanged.
    ''' </summary>
    Protected Overridable Sub tvwEstructura_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvwEstructura.AfterSelect

        e.Node.EnsureVisible()

        If TypeOf e.Node.Tag Is TagObra Then
            txtTotalPrevTree.Value = CType(e.Node.Tag, TagObra).TotalPrev
            txtTotalPrevVentaTree.Value = CType(e.Node.Tag, TagObra).TotalPrevVenta
            txtTotalRealTree.Value = CType(e.Node.Tag, TagObra).TotalReal
            txtTotalFacturadoTree.Value = CType(e.Node.Tag, TagObra).TotalFact
        End If

    End Sub

    ''' <summary>
    ''' A right-click starts with the menu item hidden. The menu opens only when the node under the
    ''' cursor belongs to a project other than the current record.
    ''' </summary>
    Protected Overridable Sub tvwEstructura_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tvwEstructura.MouseDown

        Dim oNodo As TreeNode

        If e.Button = Windows.Forms.MouseButtons.Right Then

            oNodo = Me.tvwEstructura.GetNodeAt(e.X, e.Y)
            MnuVerObras.Visible = Janus.Windows.UI.InheritableBoolean.False

            If Not IsNothing(oNodo) Then
                If TypeOf (oNodo.Tag) Is TagObra Then
                    ' Project nodes and work nodes both carry an IDObra. A tag of any other type
                    ' leaves mintIDObraSeleccionado at its previous value.
                    mintIDObraSeleccionado = CType(oNodo.Tag, TagObra).IDObra
                ElseIf TypeOf (oNodo.Tag) Is TagTrabajo Then
                    mintIDObraSeleccionado = CType(oNodo.Tag, TagTrabajo).IDObra
                End If

                If Me.CurrentRow("IDObra") <> mintIDObraSeleccionado Then
                    MnuVerObras.Visible = Janus.Windows.UI.InheritableBoolean.True
                    MenuEstructura.Show()
                End If
            End If

        End If

    End Sub

    Protected Overridable Sub MnuVerObras_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles MnuVerObras.Click

        ' Moves the form to the project chosen from the tree through a search on IDObra.
        If mintIDObraSeleccionado > 0 Then GotoRecord(DataProviderActions.Search, New NumberFilterItem("IDObra", mintIDObraSeleccionado), Nothing)

    End Sub

#End Region

#Region "Arbol de Costes"

    ''' <summary>
    ''' Draws one cost node and, unless blnPintarSubNodos is False, recurses into that project's own
    ''' cost children.
    ''' </summary>
    Protected Overridable Sub PintarNodoCostesObra(ByVal tvwTreeViewObj As TreeView, ByVal intIdObra As Integer, ByVal strNObra As String, ByVal dblTotalPrevA As Double, ByVal dblTotalPrevVentaA As Double, _
     ByVal dblTotalRealA As Double, ByVal dblTotalFactA As Double, ByVal dblPorcentaje As Double, ByVal oNode As TreeNode, Optional ByVal blnPintarSubNodos As Boolean = True)

        Dim strTexto As String
        Dim intImageIndex As Integer = 4

        ' Crear cadena del texto del Nodo
        strTexto = "Proyecto: " & strNObra
        ' A non-zero percentage switches the icon from 4 to 5 and is appended unformatted: 12.5
        ' gives " ( 12.5% )".
        If dblPorcentaje <> 0 Then
            intImageIndex = 5
            strTexto &= " ( " & dblPorcentaje & "% )"
        End If
        strTexto &= Space(2)
        strTexto &= " PREVISTO: " & Format(dblTotalPrevA, "#,##0.00") & Space(5)
        strTexto &= " PREVISTO VENTA: " & Format(dblTotalPrevVentaA, "#,##0.00") & Space(5)
        strTexto &= " REAL: " & Format(dblTotalRealA, "#,##0.00") & Space(5)
        strTexto &= " FACTURADO: " & Format(dblTotalFactA, "#,##0.00")

        ' Totales
        mdblTotalPrev += dblTotalPrevA
        mdblTotalPrevVenta += dblTotalPrevVentaA
        mdblTotalReal += dblTotalRealA
        mdblTotalFact += dblTotalFactA

        ' Tokens here are appended without commas, e.g. "*3**9*". The asterisks alone keep IDs
        ' apart for ExisteEnArbolCostes.
        mstrListaObrasCoste &= "*" & CStr(intIdObra) & "*"

        ' Crear Nodo
        If oNode Is Nothing Then
            oNode = tvwTreeViewObj.Nodes.Add(strTexto)
        Else
            oNode = oNode.Nodes.Add(strTexto)
        End If
        oNode.Tag = New TagObra(intIdObra, dblTotalPrevA, dblTotalPrevVentaA, dblTotalRealA, dblTotalFactA)
        oNode.ImageIndex = intImageIndex
        oNode.SelectedImageIndex = intImageIndex
        oNode.Expand()

        ' Descent ends at projects with no cost rows; GridCostes_UpdatingCell rejects a cost child
        ' already in the tree.
        If blnPintarSubNodos Then

            Dim dtCostesObra As DataTable
            Dim aCoste() As DataRow
            Dim drCoste As DataRow

            dtCostesObra = New DataEngine().Filter("vMntoObrasCosteObras", _
                New FilterItem("IDObra", FilterOperator.Equal, intIdObra), _
                "IDObraHija, NObraHija, TotalPrevA, TotalPrevVentaA, TotalRealA, TotalFactA, Porcentaje")

            aCoste = dtCostesObra.Select()

            For Each drCoste In aCoste

                PintarNodoCostesObra(tvwTreeViewObj, drCoste("IDObraHija"), drCoste("NObraHija"), _
                 drCoste("TotalPrevA"), drCoste("TotalPrevVentaA"), drCoste("TotalRealA"), drCoste("TotalFactA"), drCoste("Porcentaje"), oNode)

            Next

        End If

    End Sub

#End Region

#Region "Formularios"

    Protected Overridable Sub GridRecursos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridRecursos.Click

        With Me.GridRecursos
            ' Acts only when Row is not -1 and HitTest returns 9 or 13.
            If .Row <> -1 Then
                Select Case .HitTest()
                    Case 9, 13
                        Dim col As Janus.Windows.GridEX.GridEXColumn
                        col = .ColumnFromPoint()

                        If Not col Is Nothing Then
                            Select Case col.Key
                                Case "Texto"
                                    Dim oFormularioTexto As New FormularioTexto()
                                    oFormularioTexto.Texto = .Value("Texto") & String.Empty
                                    oFormularioTexto.ShowDialog()
                                    ' Writes back only on an ordinal difference, so an unchanged
                                    ' text leaves the cell untouched. The form is disposed after
                                    ' its text has been read.
                                    If Not String.Equals(.Value("Texto") & String.Empty, oFormularioTexto.Texto, System.StringComparison.Ordinal) Then .SetValue("Texto", oFormularioTexto.Texto)
                                    oFormularioTexto.Dispose()
                            End Select
                        End If
                End Select
            End If
        End With
    End Sub

#End Region

#Region "Validación de Datos"

    ''' <summary>
    ''' Cancelling keeps focus on the parent search until a project outside the current structure is
    ''' chosen. The "|" in the message is replaced with the project number.
    ''' </summary>
    Protected Overridable Sub AdvIDObraPadre_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles AdvIDObraPadre.Validating

        If Engine.Global.Length(AdvIDObraPadre.Text) > 0 Then
            If ExisteEnArbolEstructura() Then
                ExpertisApp.GenerateMessage("La Obra seleccionada ya forma parte de la estructura de la obra |.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, CurrentRow("NObra"))
                e.Cancel = True
            End If
        End If

    End Sub

    Protected Overridable Function ExisteEnArbolEstructura() As Boolean

        ExisteEnArbolEstructura = False
        ' The tree is rebuilt only when the list is empty; otherwise the list from the last
        ' drawing pass is reused.
        If Engine.Global.Length(mstrListaObrasEstructura) = 0 Then PintarArbolObras(tvwEstructura, eTipoArbol.enumtipoEstructura)
        ' The typed text is wrapped in asterisks so only a whole token matches. A non-zero InStr
        ' position converts to True.
        If InStr(1, mstrListaObrasEstructura, "*" & AdvIDObraPadre.Text & "*", CompareMethod.Text) Then ExisteEnArbolEstructura = True

    End Function

    Protected Overridable Function ExisteEnArbolCostes(ByVal intIDObra As Integer) As Boolean

        ExisteEnArbolCostes = False
        If Engine.Global.Length(mstrListaObrasCoste) = 0 Then PintarArbolObras(tvwCostes, eTipoArbol.enumtipoCoste)
        ' Same lookup against the cost list, rebuilding tvwCostes first when the list is empty.
        If InStr(1, mstrListaObrasCoste, "*" & intIDObra & "*", CompareMethod.Text) Then ExisteEnArbolCostes = True

    End Function

#End Region

#Region "Factura Compra"

    Protected Overridable Sub CmbUrlContrato_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbUrlContrato.Click

        ' The dialog opens in the application folder. An empty file name leaves the contract path
        ' unchanged.
        OpenDialog1.InitialDirectory = ExpertisApp.Path()
        OpenDialog1.ShowDialog()
        If Not OpenDialog1.FileName = String.Empty Then txtURLContrato.Text = OpenDialog1.FileName

    End Sub

#End Region

#Region "GridCostes"

    Protected Overridable Sub GridCostes_UpdatingCell(ByVal sender As Object, ByVal e As UpdatingCellEventArgs) Handles GridCostes.UpdatingCell

        With Me.GridCostes
            Select Case e.Column.Key
                Case "NObraHija"
                    ' Under Option Compare Text this comparison ignores case. Choosing the current
                    ' project itself is refused and the cell reverts to its initial value.
                    If e.Value <> Me.CurrentRow("NObra") Then
                        If Engine.Global.Length(.Value("IDObraHija")) > 0 Then
                            ' Otherwise the row's IDObraHija is looked up in the cost list, and a
                            ' match cancels the edit.
                            e.Cancel = Me.ExisteEnArbolCostes(.Value("IDObraHija"))
                            If e.Cancel Then
                                ExpertisApp.GenerateMessage("El Proyecto seleccionado ya forma parte del coste del Proyecto '|'.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, Me.CurrentRow("NObra"))
                            End If
                        End If
                    Else
                        ExpertisApp.GenerateMessage("El Proyecto seleccionado ya forma parte del coste del Proyecto '|'.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, Me.CurrentRow("NObra"))
                        e.Cancel = True
                        e.Value = e.InitialValue
                    End If
            End Select
        End With

    End Sub

    Protected Overridable Sub GridCostes_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As GridAdvSearchFilterEventArgs) Handles GridCostes.AdvSearchSetPredefinedFilter

        Select Case e.Key
            Case "NObraHija"
                ' The search for a cost child lists every project except the one being edited.
                Call e.Filter.Add(New NumberFilterItem("IDObra", FilterOperator.NotEqual, Me.CurrentRow("IDObra")))
        End Select

    End Sub

    Protected Overridable Sub GridCostes_AddingRecord(ByVal sender As Object, ByVal e As CancelEventArgs) Handles GridCostes.AddingRecord

        ' A cost row without a child project number is not added.
        If Engine.Global.Length(GridCostes.Value("NObraHija")) = 0 Then
            e.Cancel = True
            ExpertisApp.GenerateMessage("El Proyecto Hijo es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

#End Region

#Region "Evaluaciones"

    Protected Overridable Sub txtGastosGenerales_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGastosGenerales.LostFocus

        ' Example: ImpPrevVentaA 10000 and 13% give 1300.
        txtTotalGastosGenerales.Value = (txtImpPrevVentaA.Value * txtGastosGenerales.Value) / 100

    End Sub

    Protected Overridable Sub txtBeneficioIndustrial_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBeneficioIndustrial.LostFocus

        ' Example: ImpPrevVentaA 10000 and 6% give 600.
        txtTotalBeneficioIndustrial.Value = (txtImpPrevVentaA.Value * txtBeneficioIndustrial.Value) / 100

    End Sub

    Protected Overridable Sub txtCoefBaja_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCoefBaja.LostFocus

        ' Uses the two totals already computed on LostFocus, so they must be current. Math.Abs
        ' ignores the entered sign: (10000 + 600 + 1300) × 15 / 100 gives −1785 whether 15 or −15
        ' is typed.
        txtTotalCoefBaja.Value = -(((txtImpPrevVentaA.Value + txtTotalBeneficioIndustrial.Value + txtTotalGastosGenerales.Value) * Math.Abs(txtCoefBaja.Value)) / 100)

    End Sub

#End Region

#Region "GridProveedores"

    Protected Overridable Sub GridProveedores_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridProveedores.GotFocus

        With Me.GridProveedores
            ' Defaults are set again on every focus, so each new row starts with ProTodos and
            ' ImpuestoResidual.
            .Columns("TipoRetencion").DefaultValue = enumTipoRetencion.ProTodos
            .Columns("Impuestos").DefaultValue = TipoRetencionImpuestos.ImpuestoResidual
        End With

    End Sub

    Protected Overridable Sub GridProveedores_EditingCell(ByVal sender As Object, ByVal e As EditingCellEventArgs) Handles GridProveedores.EditingCell

        With Me.GridProveedores
            Select Case e.Column.Key
                Case "IDProveedor"
                    ' The supplier is editable, with an ellipsis button, only on Row -1; editing
                    ' is cancelled on any other row, so saved rows keep their supplier.
                    If .Row = -1 Then
                        e.Column.EditType = EditType.TextBox
                        e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                    Else
                        e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                        e.Cancel = True
                    End If
            End Select
        End With

    End Sub

    Protected Overridable Sub GridProveedores_AddingRecord(ByVal sender As Object, ByVal e As CancelEventArgs) Handles GridProveedores.AddingRecord

        With Me.GridProveedores

            ' Checks run in order: a supplier is required, then dates, then duplicates. The first
            ' failure cancels with its message.
            If Engine.Global.Length(.Value("IDProveedor")) = 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("El Proveedor es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf Engine.Global.Length(.Value("FechaRetencion")) = 0 AndAlso (Engine.Global.Length(.Value("Periodo")) = 0 OrElse Engine.Global.Length(.Value("TipoPeriodo")) = 0) Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("Debe indicar la Fecha de Retención, o bien, el Período.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf CType(Me.GridProveedores.DataSource, DataTable).AsEnumerable().Where(Function(dr As DataRow) dr.RowState <> DataRowState.Deleted AndAlso Engine.Global.Eq(dr("IDProveedor"), .Value("IDProveedor"))).Count > 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("El Proveedor ya está en esta obra.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        End With

    End Sub

#End Region

End Class
