' Runs a forecast maintenance form whose type selector, CmbTipoPrevision (stored in the row's
' TipoPrevision), decides which criteria and grid columns apply. Record events from the base form
' keep the grid's add/edit rights, the combo's enabled state and the line grid in step: editing is
' blocked while a header is being added and restored after it is saved or navigated to. On load, a
' master-detail lines item keyed on IDPrevision is attached. Edits to the amount cells spread the
' value over month columns M1 to M12 using _Options. Option Compare Text makes the string matches
' below, such as the Select Case on keys, case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio
Imports System.ComponentModel
Imports Cyrinex.Expertis.Business.BusinessEnum


Partial Public Class MntoPrevisionCTF
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto
#Region " Windows Form Designer generated code "

#End Region


#Region "Filter"

    Private Sub ConsultaGrid(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles FilterExec.Click
        ' Composición del filtro.
        ComposeFilter()
    End Sub

    Private Sub BorrarCriterios(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles FilterDel.Click

        ' Passes -1, the same argument the Adding branch of CmbTipoPrevision_ValueChanged uses,
        ' instead of the current type.
        LimpiarCriterios(-1)

    End Sub

#End Region

#Region "Eventos"

    Private Sub MntoPrevision_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setup is skipped in the designer, because it builds business objects and data items.
        If Not Me.DesignMode Then
            ' The forecast identifier is listed as non-editable, so the user cannot type the key.
            Me.NoEditableControls.Add(FwiIDPrevision)

            Dim prm As New Cyrinex.Expertis.Business.General.Parametro

            ' Without GestionBodegas, the combo list drops the entry whose Value is 5; otherwise
            ' the full enum view is bound.
            If Not prm.GestionBodegas Then
                Dim enumView As DataView = EnumData.EnumView("enumtpTipoPrevision")

                enumView.RowFilter = "Name = 'enumtpTipoPrevision' AND Value <> 5"

                CmbTipoPrevision.DataSource = enumView
            Else
                CmbTipoPrevision.DataSource = EnumData.EnumView("enumtpTipoPrevision")

            End If


            Me.FormActions.Add("Opciones", New ActionProcedure(AddressOf AccionOpciones))
            Me.FormActions.Add("Generar líneas de previsión", New ActionProcedure(AddressOf GenerarLineasPrevision))

            ' Lines are related master-detail on IDPrevision on both sides, so the detail follows
            ' the current header; the secondary fields reuse the same array as the primary ones.
            OPrevLin = New NeededData
            OPrevLin.Name = "PrevLineas"
            OPrevLin.EntityName = "PrevisionLinea"
            OPrevLin.ViewName = "frmMntoPrevisionLineasCTF"
            OPrevLin.RelationMode = RelationMode.MasterDetail
            OPrevLin.PrimaryDataFields = New String() {"IDPrevision"}
            OPrevLin.SecondaryDataFields = OPrevLin.PrimaryDataFields
            Me.AddDataItem(OPrevLin)

            ' Grid shortcuts open the article or client form filtered on the current row's
            ' identifier.
            Grid.Actions.Add("Abrir Artículo", New ActionProcedure(AddressOf AccionAbrirArticulo), ExpertisApp.GetIcon("xArticulos.ico"))
            Grid.Actions.Add("Abrir Cliente", New ActionProcedure(AddressOf AccionAbrirCliente), ExpertisApp.GetIcon("xClientes.ico"))

        End If
    End Sub


    Private Sub AccionAbrirArticulo()
        ' Nothing opens when the row has no article yet.
        If Length(Grid.GetValue("IDArticulo")) > 0 Then
            Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenForm("MARTICULO", New Cyrinex.Expertis.Engine.FilterItem("IDArticulo", Cyrinex.Expertis.Engine.FilterOperator.Equal, Grid.GetValue("IDArticulo")))
        End If
    End Sub

    Private Sub AccionAbrirCliente()
        If Length(Grid.GetValue("IDCliente")) > 0 Then
            Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenForm("MCLIENTE", New Cyrinex.Expertis.Engine.FilterItem("IDCliente", Cyrinex.Expertis.Engine.FilterOperator.Equal, Grid.GetValue("IDCliente")))
        End If
    End Sub

    ''' <summary>
    ''' Runs only for Modified or DataLoaded states. An existing record's type is locked, and the
    ''' grid editing that RecordAdding switched off is turned back on.
    ''' </summary>
    Private Sub MntoPrevisioCTF_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated

        If RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.Modified Or RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.DataLoaded Then
            Me.CmbTipoPrevision.Enabled = False
            DatosGrid()

            ' The guard tests the combo's value, while the three calls use the row's
            ' TipoPrevision; all three receive the same type.
            If Not IsDBNull(CmbTipoPrevision.Value) Then
                LimpiarCriterios(CurrentRow("TipoPrevision"))

                MostrarOculCriterios(CurrentRow("TipoPrevision"))

                MostrarOculColumns(CurrentRow("TipoPrevision"))
            End If

            Me.Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
            Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True

        End If
    End Sub

    ''' <summary>
    ''' Blocks line entry in the grid while the header is still unsaved; RecordUpdated and Navigated
    ''' re-enable it.
    ''' </summary>
    Private Sub MntoPrevisionCTF_RecordAdding(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordAdding
        Me.Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.FwiDescPrevision.Focus()
    End Sub

    Private Sub MntoPrevisionCTF_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordAdded
        ' A new record starts with type 0, set both in the row and in the combo.
        Me.CurrentRow.Item("TipoPrevision") = 0
        Me.CmbTipoPrevision.Value = 0

        ' Unbinding the grid drops the lines still showing from the previously shown record before
        ' DatosGrid runs.
        Me.Grid.DataSource = Nothing
        ' Unlike on navigation, the type can be chosen while adding.
        Me.CmbTipoPrevision.Enabled = True

        MostrarOculColumns(CmbTipoPrevision.Value)

        MostrarOculCriterios(-1)

        DatosGrid()

    End Sub

    Private Sub MntoPrevisionCTF_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordUpdated
        DatosGrid()

        Me.Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True

    End Sub

    Private Sub MntoPrevisionCTF_RecordCanceling(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordCanceling
        ' blnIsCancel is True only between RecordCanceling and RecordCanceled.
        blnIsCancel = True
    End Sub

    Private Sub MntoPrevisionCTF_RecordCanceled(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordCanceled
        blnIsCancel = False
    End Sub

    ''' <summary>
    ''' F11 runs the filter and F12 clears it, reusing the toolbar handlers; the sender and
    ''' arguments passed are not read by them.
    ''' </summary>
    Private Sub MntoPrevisionCTF_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F11 Then
            ConsultaGrid(Me.FilterExec, Nothing)
        ElseIf e.KeyCode = Keys.F12 Then
            BorrarCriterios(Me.FilterExec, Nothing)
        End If
    End Sub


    ''' <summary>
    ''' Every row gets TT in red and the odd months M1, M3 … M11 in yellow.
    ''' </summary>
    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        e.Row.Cells("TT").FormatStyle = Grid.FormatStyles("FrmSRed")

        e.Row.Cells("M1").FormatStyle = Grid.FormatStyles("FrmSYellow")
        e.Row.Cells("M3").FormatStyle = Grid.FormatStyles("FrmSYellow")
        e.Row.Cells("M5").FormatStyle = Grid.FormatStyles("FrmSYellow")
        e.Row.Cells("M7").FormatStyle = Grid.FormatStyles("FrmSYellow")
        e.Row.Cells("M9").FormatStyle = Grid.FormatStyles("FrmSYellow")
        e.Row.Cells("M11").FormatStyle = Grid.FormatStyles("FrmSYellow")
    End Sub


    ''' <summary>
    ''' Lookups opened from grid cells are narrowed by the row's own values. For family or
    ''' subfamily, the IDTipo (and, for subfamily, IDFamilia) column value is used when that column
    ''' is visible; when it is hidden, the header text box is used instead. A visible but null cell
    ''' adds no condition.
    ''' </summary>
    Private Sub Grid_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles Grid.AdvSearchSetPredefinedFilter
        Dim grIDTipo, grIDFamilia As Janus.Windows.GridEX.GridEXColumn

        Select Case e.Key

            Case "IDFamilia"

                grIDTipo = Grid.Columns("IDTipo")


                If grIDTipo.Visible = True Then

                    If Not IsDBNull(Grid.GetValue(grIDTipo)) Then
                        e.Filter.Add("IDTipo", FilterOperator.Equal, Grid.GetValue(grIDTipo))

                    End If
                Else
                    e.Filter.Add("IDTipo", FilterOperator.Equal, fwiTipo.Text)

                End If


            Case "IDSubFamilia"

                grIDTipo = Grid.Columns("IDTipo")

                If grIDTipo.Visible = True Then

                    If Not IsDBNull(Grid.GetValue(grIDTipo)) Then
                        e.Filter.Add("IDTipo", FilterOperator.Equal, Grid.GetValue(grIDTipo))

                    End If
                Else
                    e.Filter.Add("IDTipo", FilterOperator.Equal, fwiTipo.Text)

                End If

                grIDFamilia = Grid.Columns("IDFamilia")

                If grIDFamilia.Visible = True Then
                    If Not IsDBNull(Grid.GetValue(grIDFamilia)) Then
                        e.Filter.Add("IDFamilia", FilterOperator.Equal, Grid.GetValue(grIDFamilia))
                    End If
                Else
                    e.Filter.Add("IDFamilia", FilterOperator.Equal, fwiFamilia.Text)

                End If

            Case "IDArticulo"

                ' Article lookups only offer items flagged both Activo and Venta.
                e.Filter.Add(New BooleanFilterItem("Activo", FilterOperator.Equal, True))
                e.Filter.Add(New BooleanFilterItem("Venta", FilterOperator.Equal, True))
        End Select

    End Sub

    Private Sub Grid_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.AddingRecord

        ' The new grid row is passed to ComprobarRegistro with the cancel arguments, so that check
        ' can stop the add.
        ComprobarRegistro(e)

    End Sub


    ''' <summary>
    ''' TT drives the split for types 0 and 2, and ImporteA drives it for types 1, 3 and 4. A null
    ''' cell leaves the amount at 0, so the months are set to 0. Nothing is split unless
    ''' _Options.lineal is set.
    ''' </summary>
    Private Sub Grid_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.CellUpdated

        Select Case e.Column.Key

            Case "TT"

                Dim ImporteA As Double

                If CInt(Me.CmbTipoPrevision.Value) = 0 OrElse CInt(Me.CmbTipoPrevision.Value) = 2 Then

                    If Not IsDBNull(Grid.GetValue(e.Column.Key)) Then
                        ImporteA = Grid.GetValue(e.Column.Key)
                    End If

                    If _Options.lineal Then

                        ' Proportional mode gives each month a twelfth. For example, TT 1200 sets
                        ' M1 to M12 to 100 each.
                        If _Options.Proporcional Then
                            For intCont As Integer = 1 To 12
                                Grid.SetValue("M" & intCont, ImporteA / 12)
                            Next
                        Else
                            ' Otherwise m holds one percentage per month. With m(0) = 10 and 1200,
                            ' M1 becomes 120. Only as many months as m has entries are written.
                            For intCont As Integer = 0 To _Options.m.Length - 1
                                Grid.SetValue("M" & (intCont + 1), ImporteA * _Options.m(intCont) / 100)
                            Next
                        End If
                    End If
                End If

            Case "ImporteA"

                ' ImporteC holds the value read from the ImporteA column; the split rules match
                ' the TT case.
                Dim ImporteC As Double
                If CInt(Me.CmbTipoPrevision.Value) = 1 OrElse CInt(Me.CmbTipoPrevision.Value) = 3 OrElse CInt(Me.CmbTipoPrevision.Value) = 4 Then

                    If Not IsDBNull(Grid.GetValue(e.Column.Key)) Then
                        ImporteC = Grid.GetValue(e.Column.Key)
                    End If

                    If _Options.lineal Then

                        If _Options.Proporcional Then
                            For intCont As Integer = 1 To 12
                                Grid.SetValue("M" & intCont, ImporteC / 12)
                            Next
                        Else
                            For intCont As Integer = 0 To _Options.m.Length - 1
                                Grid.SetValue("M" & (intCont + 1), ImporteC * _Options.m(intCont) / 100)
                            Next
                        End If
                    End If
                End If

        End Select


    End Sub

#End Region


    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click

        ' Each grid click re-applies the advanced-search state for the current type.
        ActDesactAdvSearchGrid(Me.CmbTipoPrevision.Value)
    End Sub


    '*********************************************
    'Descripción: Pasarle el tipo a las familias
    '*********************************************
    Private Sub fwiFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles fwiFamilia.SetPredefinedFilter

        ' The header family lookup is limited to the typed IDTipo, compared as a number, and only
        ' when a type is entered.
        If Length(fwiTipo.Text) <> 0 Then
            e.Filter.Add("IDTipo", FilterOperator.Equal, fwiTipo.Text, FilterType.Numeric)
        End If
    End Sub

    ''' <summary>
    ''' In Modified state, the criteria and columns follow the new type, and the criteria are then
    ''' cleared for it. In Adding state, the criteria use -1 while the columns follow the chosen
    ''' type. Other states change nothing.
    ''' </summary>
    Private Sub CmbTipoPrevision_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbTipoPrevision.ValueChanged
        If Not IsDBNull(CmbTipoPrevision.Value) Then

            Select Case Me.RecordsState
                Case Cyrinex.Expertis.Engine.UI.RecordsState.Modified

                    MostrarOculCriterios(CmbTipoPrevision.Value)

                    MostrarOculColumns(CmbTipoPrevision.Value)

                    LimpiarCriterios(CmbTipoPrevision.Value)

                Case Cyrinex.Expertis.Engine.UI.RecordsState.Adding
                    MostrarOculCriterios(-1)

                    MostrarOculColumns(CmbTipoPrevision.Value)

                    LimpiarCriterios(-1)
            End Select


        End If
    End Sub

End Class
