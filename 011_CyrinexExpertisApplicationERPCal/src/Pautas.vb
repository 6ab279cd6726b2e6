' Maintains the quality inspection guidelines of one article for either reception or final-product
' inspection, chosen by the program alias at load time. The selected tab, and for the revision tab
' its sub-tab, decides which grid becomes CIPrimaryObject. QueryExecuting checks that the article
' exists, clears the grids and builds that tab's filter. QueryExecuted copies the single
' annotation row into free text boxes, and leaving each box writes it back into that row.
' MIntTipoPauta feeds every filter and new-row default. Option Compare Text makes every string
' comparison here case-insensitive, including the alias, the tab keys and the comment change
' check.
Option Compare Text

Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Business.Calidad
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Partial Public Class Pautas
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

#Region "Declaraciones"

    ' Variables Tipo de Pauta
    Protected MIntTipoPauta As Cyrinex.Expertis.Business.BusinessEnum.enumTipoPautaCalidad = Nothing

    ' Id de Ruta y Ruta
    Protected MIntIDRutaOp As Int32
    ''' <summary>
    ''' Passed to the copy form as the destination route, together with MIntIDRutaOp.
    ''' </summary>
    Protected MStrIDRuta As String

    ' Indica si los componentes estan visibles 
    Protected MBlnVisible As Boolean = False

#End Region

#Region "Limpiar"

    ''' <summary>
    ''' Unbinds the data grids and blanks the annotation boxes so nothing from a previous article or
    ''' tab stays visible; GridComentario keeps its DataSource. Runs before every query and on each
    ''' article change.
    ''' </summary>
    Public Sub LimpiarTabs()

        If Not GridPauta.DataSource Is Nothing Then
            GridPauta.DataSource = Nothing
        End If

        If Not GridRef.DataSource Is Nothing Then
            GridRef.DataSource = Nothing
        End If

        If Not GridNRPauta.DataSource Is Nothing Then
            GridNRPauta.DataSource = Nothing
        End If

        If Not GridNRArticulo.DataSource Is Nothing Then
            GridNRArticulo.DataSource = Nothing
        End If

        If Not GridControlEntrega.DataSource Is Nothing Then
            GridControlEntrega.DataSource = Nothing
        End If

        ' Niveles de Revisión
        TxtTexto.Text = String.Empty
        TxtTexto1.Text = String.Empty
        TxtTexto2.Text = String.Empty
        TxtTexto3.Text = String.Empty
        TxtTexto4.Text = String.Empty
        ' Only the print date's text is cleared here; Limpiar also resets its Value.
        ClbFechaImpresion.Text = String.Empty

    End Sub

    ''' <summary>
    ''' Full reset used when the filter is cleared: the article search control loses both text and
    ''' value, the description label is blanked, and then the tab contents are cleared.
    ''' </summary>
    Public Sub Limpiar()

        ' Control de Articulo
        AdvArticulo.Text = String.Empty
        AdvArticulo.Value = Nothing

        ULblArticulo.Text = String.Empty

        ' Observaciones 
        TxtTexto.Text = String.Empty

        ' Notas 1
        TxtTexto1.Text = String.Empty

        ' Notas 2
        TxtTexto2.Text = String.Empty

        ' Notas 3
        TxtTexto3.Text = String.Empty

        ' Notas 4
        TxtTexto4.Text = String.Empty

        ClbFechaImpresion.Text = String.Empty
        ClbFechaImpresion.Value = String.Empty

        ' LimpiarTabs blanks the annotation boxes a second time, which is harmless, and also
        ' unbinds the grids.
        LimpiarTabs()

    End Sub

#End Region

#Region "Load Titulo"

    ''' <summary>
    ''' The same form serves two programs and picks the guideline type from the program alias. The
    ''' type has to be set before the grids are formatted, because GridReferenciaLoadFormat reads it
    ''' to decide which columns to show.
    ''' </summary>
    Private Sub ConfiguracionPorPrograma()

        Dim strAlias As String = Me.ProgramInfo.Alias
        Select Case strAlias
            Case "CCPAUTAREC"
                MIntTipoPauta = Cyrinex.Expertis.Business.BusinessEnum.enumTipoPautaCalidad.Recepcion

            Case "CCPAUTAFIN"
                MIntTipoPauta = Cyrinex.Expertis.Business.BusinessEnum.enumTipoPautaCalidad.ProductoFinal
        End Select

        GridPautaLoadFormat()
        GridReferenciaLoadFormat()

    End Sub

#End Region

#Region "Load"

    ''' <summary>
    ''' Each lookup builds a new business object and returns its unfiltered Filter() result as a
    ''' drop-down source.
    ''' </summary>
    Private Function ObtenerMedios() As DataTable
        Dim busMedioControl As New MedioControl
        Return busMedioControl.Filter()
    End Function

    Private Function ObtenerResponsable() As DataTable
        Dim busResponsable As New Responsable
        Return busResponsable.Filter()
    End Function

    Private Function ObtenerMuestra() As DataTable
        Dim busMuestra As New Muestra
        Return busMuestra.Filter()
    End Function

    ''' <summary>
    ''' Binds the lookup drop-downs to their columns and makes those columns combo editors. One
    ''' sample table serves both IDMuestra1 and IDMuestra2. GridNRPauta queries the responsible list
    ''' a second time instead of reusing the GridPauta table.
    ''' </summary>
    Protected Sub GridPautaLoadFormat()

        With GridPauta
            .DropDowns("jngDDMedioControl").DataSource = ObtenerMedios()
            .Columns("IDMedioControl").DropDown = .DropDowns("jngDDMedioControl")
            .Columns("IDMedioControl").EditType = EditType.Combo

            .DropDowns("jngDDResponsable").DataSource = ObtenerResponsable()
            .Columns("IDResponsable").DropDown = .DropDowns("jngDDResponsable")
            .Columns("IDResponsable").EditType = EditType.Combo

            .DropDowns("jngDDMuestra").DataSource = ObtenerMuestra()
            .Columns("IDMuestra1").DropDown = .DropDowns("jngDDMuestra")
            .Columns("IDMuestra1").EditType = EditType.Combo
            .Columns("IDMuestra2").DropDown = .DropDowns("jngDDMuestra")
            .Columns("IDMuestra2").EditType = EditType.Combo
        End With

        With GridNRPauta
            .DropDowns("jngDDResponsable").DataSource = ObtenerResponsable()
            .Columns("IDResponsable").DropDown = .DropDowns("jngDDResponsable")
            .Columns("IDResponsable").EditType = EditType.Combo
        End With

    End Sub

    ''' <summary>
    ''' Shows either the supplier columns or the client columns of GridRef; for example, Recepcion
    ''' gives supplier True and client False. Both flags stay False when the type matches neither
    ''' case.
    ''' </summary>
    Private Sub GridReferenciaLoadFormat()
        Dim blnVisibleProveedor As Boolean
        Dim blnVisibleCliente As Boolean
        Select Case MIntTipoPauta
            Case Cyrinex.Expertis.Business.BusinessEnum.enumTipoPautaCalidad.Recepcion
                blnVisibleProveedor = True
                blnVisibleCliente = False

            Case Cyrinex.Expertis.Business.BusinessEnum.enumTipoPautaCalidad.ProductoFinal
                blnVisibleProveedor = False
                blnVisibleCliente = True
        End Select

        GridRef.Columns("IDProveedor").Visible = blnVisibleProveedor
        GridRef.Columns("DescProveedor").Visible = blnVisibleProveedor
        GridRef.Columns("RefProveedor").Visible = blnVisibleProveedor

        GridRef.Columns("IDCliente").Visible = blnVisibleCliente
        GridRef.Columns("DescCliente").Visible = blnVisibleCliente
        GridRef.Columns("RefCliente").Visible = blnVisibleCliente
    End Sub

#End Region

#Region "Actions"

    ''' <summary>
    ''' Adds a "Variables" action on the guideline grid, the same handler the IconoVariables cell
    ''' click uses.
    ''' </summary>
    Protected Sub LoadGridActions()
        GridPauta.Actions.Add("Variables", AddressOf AccionAbrirVariables)
    End Sub

    ''' <summary>
    ''' When the form is opened with an IDArticulo parameter, it fills the article control and runs
    ''' Execute at once. That run goes through the same existence check in QueryExecuting as a
    ''' manual search.
    ''' </summary>
    Protected Sub LoadParams()

        Dim hsh As Hashtable = Me.Params
        If Not (hsh Is Nothing) Then
            If hsh.ContainsKey("IDArticulo") = True Then
                AdvArticulo.Value = hsh("IDArticulo")
                AdvArticulo.Text = hsh("IDArticulo")
                Execute()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the variables form only when the current row has both IDPauta and IDCaracteristica; a
    ''' new row with no key yet does nothing. Especificacion is concatenated with String.Empty so a
    ''' DBNull value is passed as an empty string, and the last argument is passed as 0.
    ''' </summary>
    Private Sub AccionAbrirVariables()

        With GridPauta
            If Not IsDBNull(.GetValue("IDPauta")) AndAlso _
               Not IsDBNull(.GetValue("IDCaracteristica")) Then
                Dim varfrmPautaVariable As New frmPautaVariable()
                varfrmPautaVariable.AbrirPautaVariable(.GetValue("IDCaracteristica"), .GetValue("IDPauta"), .GetValue("Especificacion") & String.Empty, 0)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Registers the form-level copy action.
    ''' </summary>
    Private Sub LoadFormActions()

        Me.FormActions.Add("Copiar Pauta", AddressOf AccionCopiaPauta)

    End Sub

    ''' <summary>
    ''' A copy needs a chosen article and an empty guideline grid. For example, an article that
    ''' already shows 3 rows only gets the information message. After the copy form returns, Execute
    ''' reloads the grid so the copied rows appear.
    ''' </summary>
    Private Sub AccionCopiaPauta()

        If Length(AdvArticulo.Value) > 0 Then
            If GridPauta.RecordCount = 0 Then
                Dim varfrmCopiaPauta As New frmCopiaPauta()
                With varfrmCopiaPauta
                    .ObjetosVisible = MBlnVisible
                    .TipoPauta = MIntTipoPauta
                    .ArticuloDestino = AdvArticulo.Value & String.Empty
                    .RutaDestino = MStrIDRuta & String.Empty
                    ' Concatenation turns the integer into text, so 0 is passed as "0".
                    .IDRutaOpDestino = MIntIDRutaOp & String.Empty
                    .AbrirFrmCopiaPauta()
                    Me.Execute()
                End With

            Else
                ExpertisApp.GenerateMessage("El artículo de destino ya tiene una lista de pautas. Para copiar otra lista debe eliminar previamente la lista actual.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            ExpertisApp.GenerateMessage("El artículo es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

#End Region

#Region "Metodos"

    ''' <summary>
    ''' Only row 0 of the comment grid is read, so each article and type has one annotation row. The
    ''' print date is assigned only when it has content, so a null date leaves the control as it
    ''' was.
    ''' </summary>
    Public Sub EnlazarControles()

        Dim tbl As DataTable
        If Not GridComentario.DataSource Is Nothing AndAlso GridComentario.RecordCount > 0 Then
            tbl = GridComentario.DataSource

            TxtTexto.Text = tbl.Rows(0)("Texto") & String.Empty
            TxtTexto1.Text = tbl.Rows(0)("Texto1") & String.Empty
            TxtTexto2.Text = tbl.Rows(0)("Texto2") & String.Empty
            TxtTexto3.Text = tbl.Rows(0)("Texto3") & String.Empty
            TxtTexto4.Text = tbl.Rows(0)("Texto4") & String.Empty
            If Length(tbl.Rows(0)("FechaImpresion")) > 0 Then
                ClbFechaImpresion.Value = tbl.Rows(0)("FechaImpresion")
            End If
        End If
    End Sub


    ''' <summary>
    ''' Writes a text box into the matching column of the single annotation row, creating that row
    ''' with the article and type keys if the table is empty. Nothing happens while the comment grid
    ''' has no DataSource, for example before the annotations tab has been queried.
    ''' </summary>
    Public Overridable Sub ActualizarComentario(ByVal TxtObject As Cyrinex.Expertis.Engine.UI.TextBox, ByVal StrNomCol As String)
        'Inserta el registro en el grid 
        Dim tblComentario As DataTable
        Dim drComentario As DataRow

        ' Concatenating with String.Empty makes null and DBNull compare as empty text. Under
        ' Option Compare Text a change only in letter case, such as "abc" to "ABC", counts as no
        ' change and is not stored.
        If TxtObject.Text & String.Empty <> GridComentario.GetValue(StrNomCol) & String.Empty Then
            tblComentario = GridComentario.DataSource
            If Not tblComentario Is Nothing Then
                If tblComentario.Rows.Count = 0 Then
                    drComentario = tblComentario.NewRow()
                    drComentario("IDArticulo") = AdvArticulo.Value
                    drComentario("TipoPauta") = CInt(MIntTipoPauta)

                    tblComentario.Rows.Add(drComentario)
                End If

                tblComentario.Rows(0)(StrNomCol) = TxtObject.Text
                ' Reassigning the DataSource makes the grid pick up the changed row.
                GridComentario.DataSource = tblComentario
            End If
        End If
    End Sub

#End Region

#Region "Page Events"

    ''' <summary>
    ''' The order matters: the type and grid formats must exist before any query, and GridPauta must
    ''' be the primary object before LoadParams can trigger Execute.
    ''' </summary>
    Public Overridable Sub Pautas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If Not Me.DesignMode Then
            ConfiguracionPorPrograma()
            LoadGridActions()
            LoadFormActions()
            CIPrimaryObject = GridPauta

            LoadParams()
        End If

    End Sub

    ''' <summary>
    ''' Stops any query when the article is empty or not found, and disables the tabs so no tab can
    ''' be used without a valid article. On success it clears the old tab data and adds the filter
    ''' for the visible tab or sub-tab.
    ''' </summary>
    Protected Overridable Sub Pautas_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting

        'solo permitira entrar en los tab siempre y cuando se encuentre el articulo
        If Length(AdvArticulo.Text) > 0 Then
            Dim busArticulo As Cyrinex.Expertis.Business.Negocio.Articulo = New Cyrinex.Expertis.Business.Negocio.Articulo()
            Dim dt As DataTable = busArticulo.SelOnPrimaryKey(New Object() {AdvArticulo.Text})
            If dt Is Nothing OrElse dt.Rows.Count <= 0 Then
                ' El artículo no existe
                ' Deshabilitamos el TabControl y no dejamos ejecutar la consulta
                ExpertisApp.GenerateMessage("El Artículo introducido no existe, por favor revise el artículo.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                TbcPauta.Enabled = False
                e.Cancel = True
                Return
            Else
                ' El artículo existe
                TbcPauta.Enabled = True
            End If
        Else
            ' No se ha introducido artículo
            ' Deshabilitamos el TabControl y no dejamos ejecutar la consulta
            TbcPauta.Enabled = False
            e.Cancel = True
            Return
        End If

        Me.LimpiarTabs()

        ' Falls back to the guideline grid if no tab click has chosen a primary object yet.
        If IsNothing(Me.CIPrimaryObject) Then
            Me.CIPrimaryObject = GridPauta
        End If

        Select Case TbcPauta.SelectedTab.Key

            Case "Caracteristicas"
                e.Filter.Add("IDArticulo", FilterOperator.Equal, AdvArticulo.Text)
                e.Filter.Add("TipoPauta", FilterOperator.Equal, CInt(MIntTipoPauta))

            ' This tab does not use e.Filter; GridRef is filled directly with the result of the
            ' ObtenerArticuloReferencia task for the article and type.
            Case "Referencias"
                If Length(AdvArticulo.Text) > 0 Then
                    Dim dpp As New PautaCalidad.DataPauta
                    dpp.TipoPauta = CInt(MIntTipoPauta)
                    dpp.Articulo = AdvArticulo.Text
                    Me.GridRef.DataSource = ExpertisApp.ExecuteTask(Of PautaCalidad.DataPauta, DataTable)(AddressOf PautaCalidad.ObtenerArticuloReferencia, dpp)
                End If

            Case "NivelesRevision"
                Select Case TbcRevision.SelectedTab.Key
                    Case "Anotaciones"
                        e.Filter.Add("IDArticulo", FilterOperator.Equal, AdvArticulo.Text)
                        e.Filter.Add("TipoPauta", FilterOperator.Equal, CInt(MIntTipoPauta))

                    Case "RevArticulo"
                        ' Article revisions are filtered by article alone, without the guideline
                        ' type.
                        e.Filter.Add("IDArticulo", FilterOperator.Equal, AdvArticulo.Text)

                    Case "RevPauta"
                        e.Filter.Add("IDArticulo", FilterOperator.Equal, AdvArticulo.Text)
                        e.Filter.Add("TipoPauta", FilterOperator.Equal, CInt(MIntTipoPauta))
                        ' Also adds a null filter on IDRutaOp for the guideline revisions.
                        e.Filter.Add(New IsNullFilterItem("IDRutaOp", True))
                End Select

            Case "ControlEntregas"
                e.Filter.Add("IDArticulo", FilterOperator.Equal, AdvArticulo.Text)
                e.Filter.Add("TipoPauta", FilterOperator.Equal, CInt(MIntTipoPauta))
        End Select


    End Sub

    ''' <summary>
    ''' Only the annotations sub-tab needs work after a query, because its text boxes are not bound
    ''' to the grid and must be filled from the loaded row.
    ''' </summary>
    Private Sub Pautas_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles Me.QueryExecuted
        Select Case TbcPauta.SelectedTab.Key
            Case "NivelesRevision"
                Select Case TbcRevision.SelectedTab.Key
                    Case "Anotaciones"
                        EnlazarControles()
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Clearing the filter resets the article and all tabs through Limpiar.
    ''' </summary>
    Protected Overridable Sub Pautas_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterClearing
        Limpiar()
    End Sub

    ''' <summary>
    ''' Acts only when the click lands on a cell or row and a column can be found under the pointer.
    ''' The reaction text is edited in a dialog and written back only on OK. The dialog is disposed
    ''' explicitly because ShowDialog does not dispose it.
    ''' </summary>
    Private Sub GridPauta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridPauta.Click
        With GridPauta
            Select Case .HitTest()
                Case GridArea.Cell, GridArea.Row
                    Dim objColumn As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint()
                    If Not IsNothing(objColumn) Then
                        Select Case objColumn.Key
                            ' abre el formulario de reaccion
                            Case "IconoReaccion"
                                Dim frmText As New FormularioTexto()
                                frmText.Text = "Reacción"
                                frmText.Texto = .GetValue("Reaccion") & String.Empty
                                If frmText.ShowDialog() = DialogResult.OK Then
                                    .SetValue("Reaccion", frmText.Texto & String.Empty)
                                End If
                                frmText.Dispose()

                            Case "IconoVariables"
                                AccionAbrirVariables()
                        End Select
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Same pattern as the guideline grid, editing the delivery control's Texto column through the
    ''' text dialog.
    ''' </summary>
    Private Sub GridControlEntrega_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridControlEntrega.Click
        With GridControlEntrega
            Select Case .HitTest()
                Case GridArea.Cell, GridArea.Row
                    Dim objColumn As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint()
                    If Not IsNothing(objColumn) Then
                        Select Case objColumn.Key
                            Case "IconoObservaciones"
                                Dim frmText As New FormularioTexto()

                                frmText.Texto = .GetValue("Texto") & String.Empty
                                If frmText.ShowDialog() = DialogResult.OK Then
                                    .SetValue("Texto", frmText.Texto & String.Empty)
                                End If
                                frmText.Dispose()
                        End Select
                    End If
            End Select
        End With
    End Sub

#End Region

#Region "Grid Events"

    ''' <summary>
    ''' Defaults for new guideline rows. IDArticulo falls back to the typed text when the search
    ''' control has no Value. Secuencia steps by 10, so with 4 existing records a new row gets 50.
    ''' </summary>
    Public Overridable Sub GridPauta_FormattingColumns() Handles GridPauta.FormattingColumns
        With GridPauta
            .Columns("IDArticulo").DefaultValue = Nz(AdvArticulo.Value, AdvArticulo.Text) & String.Empty
            .Columns("Secuencia").DefaultValue = (Me.GridPauta.RecordCount + 1) * 10
            .Columns("TipoPauta").DefaultValue = MIntTipoPauta
        End With
    End Sub

    ''' <summary>
    ''' Same defaults for delivery control rows, with the sequence also counted in steps of 10 from
    ''' its own record count.
    ''' </summary>
    Public Overridable Sub GridControlEntrega_FormattingColumns() Handles GridControlEntrega.FormattingColumns
        With GridControlEntrega
            .Columns("IDArticulo").DefaultValue = Nz(AdvArticulo.Value, AdvArticulo.Text) & String.Empty
            .Columns("Secuencia").DefaultValue = (Me.GridControlEntrega.RecordCount + 1) * 10
            .Columns("TipoPauta").DefaultValue = MIntTipoPauta
        End With
    End Sub

    ''' <summary>
    ''' Revision rows get only the article and type defaults, with no sequence.
    ''' </summary>
    Private Sub GridNRPauta_FormattingColumns() Handles GridNRPauta.FormattingColumns
        With GridNRPauta
            .Columns("IDArticulo").DefaultValue = Nz(AdvArticulo.Value, AdvArticulo.Text) & String.Empty
            .Columns("TipoPauta").DefaultValue = MIntTipoPauta
        End With
    End Sub

    ''' <summary>
    ''' Keeps Seguridad and Significativa opposite and copies Seguridad into PlanControl. Ticking
    ''' Seguridad gives Significativa False and PlanControl True; ticking Significativa gives
    ''' Seguridad False and PlanControl False.
    ''' </summary>
    Private Sub GridPauta_CellValueChanged(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridPauta.CellValueChanged
        ' Solo permite tener un valor el campo "Seguridad" y "Significativa" y 
        ' el valor de "PlanControl" depende del valor del Campo "Seguridad"
        With GridPauta
            Select Case e.Column.Key
                Case "Seguridad"
                    .SetValue("Significativa", Not .GetValue("Seguridad"))
                    .SetValue("PlanControl", .GetValue("Seguridad"))
                Case "Significativa"
                    .SetValue("Seguridad", Not .GetValue("Significativa"))
                    .SetValue("PlanControl", .GetValue("Seguridad"))
            End Select
        End With
    End Sub

#End Region

#Region "Controls"

    ''' <summary>
    ''' Each annotation box pushes its text into its own column of the annotation row when it loses
    ''' focus.
    ''' </summary>
    Private Sub TxtTexto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTexto.LostFocus
        ActualizarComentario(TxtTexto, "Texto")
    End Sub
    Private Sub TxtTexto1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTexto1.LostFocus
        ActualizarComentario(TxtTexto1, "Texto1")
    End Sub
    Private Sub TxtTexto2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTexto2.LostFocus
        ActualizarComentario(TxtTexto2, "Texto2")
    End Sub
    Private Sub TxtTexto3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTexto3.LostFocus
        ActualizarComentario(TxtTexto3, "Texto3")
    End Sub
    Private Sub TxtTexto4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTexto4.LostFocus
        ActualizarComentario(TxtTexto4, "Texto4")
    End Sub

    ''' <summary>
    ''' If the base form reports records that are not in the existing state and Ok is enabled, it
    ''' asks before switching; OK saves through UpdateData and any other answer skips the save. It
    ''' then points CIPrimaryObject at the new tab's grid.
    ''' </summary>
    Private Sub TbcPauta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbcPauta.Click
        If Not RecordsState = Engine.UI.RecordsState.Exisiting AndAlso UiCommandManager1.Commands("Ok").IsEnabled Then
            If ExpertisApp.GenerateMessage("Se perderan los cambios realizados. ¿Desea guardalos?.", MessageBoxButtons.OKCancel, _
            MessageBoxIcon.Information) = DialogResult.OK Then
                UpdateData(True)
            End If
        End If
        Select Case TbcPauta.SelectedTab.Key

            Case "Caracteristicas"
                CIPrimaryObject = GridPauta

            Case "Referencias"
                CIPrimaryObject = GridRef

            Case "NivelesRevision"
                CIPrimaryObject = GridComentario
                ' For the revision tab, the sub-tab handler runs too, so the primary object ends
                ' up as the grid of the selected sub-tab rather than GridComentario.
                TbcRevision_Click(TbcPauta, New System.EventArgs())

            Case "ControlEntregas"
                CIPrimaryObject = GridControlEntrega
        End Select
    End Sub

    ''' <summary>
    ''' Same unsaved-changes prompt as the main tabs, then selects the grid of the chosen revision
    ''' sub-tab.
    ''' </summary>
    Private Sub TbcRevision_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbcRevision.Click

        If Not RecordsState = Engine.UI.RecordsState.Exisiting AndAlso UiCommandManager1.Commands("Ok").IsEnabled Then
            If ExpertisApp.GenerateMessage("Se perderan los cambios realizados. ¿Desea guardalos?.", MessageBoxButtons.OKCancel, _
            MessageBoxIcon.Information) = DialogResult.OK Then
                UpdateData(True)
            End If
        End If

        Select Case TbcRevision.SelectedTab.Key

            Case "Anotaciones"
                CIPrimaryObject = GridComentario

            Case "RevArticulo"
                CIPrimaryObject = GridNRArticulo

            Case "RevPauta"
                CIPrimaryObject = GridNRPauta

        End Select

    End Sub

    ''' <summary>
    ''' On a new article it clears the old data, sets the current tab's grid as primary object
    ''' through SetCIPrimaryObject, and runs Execute, which validates the article again in
    ''' QueryExecuting.
    ''' </summary>
    Public Overridable Sub AdvArticulo_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvArticulo.SelectionChanged
        LimpiarTabs()

        Select Case TbcPauta.SelectedTab.Key

            Case "Caracteristicas"
                SetCIPrimaryObject(GridPauta, True)

            Case "Referencias"
                SetCIPrimaryObject(GridRef, True)

            Case "NivelesRevision"
                Select Case TbcRevision.SelectedTab.Key
                    Case "Anotaciones"
                        SetCIPrimaryObject(GridComentario, True)

                    Case "RevArticulo"
                        SetCIPrimaryObject(GridNRArticulo, True)

                    Case "RevPauta"
                        SetCIPrimaryObject(GridNRPauta, True)

                End Select
            Case "ControlEntregas"
                SetCIPrimaryObject(GridControlEntrega, True)
        End Select

        Execute()
    End Sub

    ''' <summary>
    ''' Runs the same existence check as QueryExecuting but only enables or disables the tabs
    ''' without cancelling anything. It also shows the article description, which QueryExecuting
    ''' does not.
    ''' </summary>
    Public Overridable Sub AdvArticulo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvArticulo.Validated
        'solo permitira entrar en los tab siempre y cuando se encuentre el articulo
        If Length(AdvArticulo.Text) > 0 Then
            Dim busArticulo As Cyrinex.Expertis.Business.Negocio.Articulo = New Cyrinex.Expertis.Business.Negocio.Articulo()
            Dim dt As DataTable = busArticulo.SelOnPrimaryKey(New Object() {AdvArticulo.Text})
            If dt Is Nothing OrElse dt.Rows.Count <= 0 Then
                ' El artículo no existe
                ' Deshabilitamos el TabControl
                ExpertisApp.GenerateMessage("El Artículo introducido no existe, por favor revise el artículo.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                TbcPauta.Enabled = False
            Else
                ' El artículo existe
                ' Habilitamos el TabControl
                ULblArticulo.Text = dt.Rows(0)("DescArticulo")
                TbcPauta.Enabled = True
            End If
        Else
            ' No se ha introducido artículo
            ' Deshabilitamos el TabControl
            TbcPauta.Enabled = False
        End If
    End Sub

#End Region

End Class
