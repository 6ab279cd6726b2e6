' Lists farm work reports in a grid and lets the user generate new ones. The grid query filters by
' an inclusive date range, operator, work subtype, farm and sub-farm. A toolbar action opens a
' dialog and can delete the reports already on the chosen date. It then runs the generation task
' and narrows the date range to that date so the new rows show. Grid context actions open the
' related work, farm, sub-farm or operator, and right-clicking shows only the ones whose key
' column has a value in the current row. Text comparison mode also makes the Select Case on lookup
' keys case-insensitive.
Option Compare Text
#Region " Imports "

Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Bodega.BdgPartesTrabajoFinca.dataGenerarPartesTrabajoFinca
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
#End Region

Public Class BdgCIPartesTrabajoFinca
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto


    ''' <summary>
    ''' The translated captions are both the names the grid actions are registered under and the
    ''' keys looked up in UiCommandManager1.Commands in Grid_MouseUp, so both places must use these
    ''' same fields.
    ''' </summary>
    Private mABRIROBRAFINCA As String = ExpertisApp.Traslate("Abrir Obra Finca")
    Private mABRIRFINCA As String = ExpertisApp.Traslate("Abrir Finca")
    Private mABRIRFINCAHIJA As String = ExpertisApp.Traslate("Abrir Finca Hija")
    Private mABRIROPERARIO As String = ExpertisApp.Traslate("Abrir Operario")

#Region " Private Methods "

    ''' <summary>
    ''' Actions and defaults are set up first, then RecordsState NoData opens the form with an empty
    ''' grid until the user runs a query.
    ''' </summary>
    Private Sub BdgCIPartesTrabajoFinca_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadToolbarActions()
        Me.LoadGridActions()
        Me.LoadDefaultValues()
        Me.RecordsState = UI.RecordsState.NoData
    End Sub

    Private Sub LoadToolbarActions()

        ' Añadir botón para generar partes de trabajo de fincas
        Me.FormActions.Add("Generar Partes", New ActionProcedure(AddressOf AccionGenerarPartes), ExpertisApp.GetIcon("xPrepExpediciones.ico"))
    End Sub

    Private Sub LoadGridActions()
        ' Añadir acciones para algunos elementos del grid
        Me.Grid.AddSeparator()
        Me.Grid.Actions.Add(mABRIROBRAFINCA, New ActionProcedure(AddressOf AccionAbrirObrasFincas), ExpertisApp.GetIcon("component_new.ico"))
        Me.Grid.Actions.Add(Me.mABRIRFINCA, New ActionProcedure(AddressOf AccionAbrirFinca), ExpertisApp.GetIcon("xElementosAmort.ico"))
        Me.Grid.Actions.Add(Me.mABRIRFINCAHIJA, New ActionProcedure(AddressOf AccionAbrirFincaHija), ExpertisApp.GetIcon("xElementosAmort.ico"))
        Me.Grid.AddSeparator()
        Me.Grid.Actions.Add(Me.mABRIROPERARIO, New ActionProcedure(AddressOf AccionAbrirOperario), ExpertisApp.GetIcon("xPartesTrabajo.ico"))
    End Sub

    Private Sub LoadDefaultValues()
        ' New rows start at zero in these numeric columns instead of being empty.
        Me.Grid.Columns("Gasto").DefaultValue = 0
        Me.Grid.Columns("Bono").DefaultValue = 0
        Me.Grid.Columns("HorasTrabajadas").DefaultValue = 0
        Me.Grid.Columns("HorasExtra").DefaultValue = 0
        Me.Grid.Columns("CantidadTrabajada").DefaultValue = 0
    End Sub


#Region " Acciones Toolbar "

    Private Sub AccionGenerarPartes()
        Dim frm As New frmGenerarParte
        If frm.ShowDialog = DialogResult.OK Then
            ' Bundles the dialog's choices (date, group, work type triple, farm, sub-farm,
            ' objective) into the task parameter.
            Dim data As New dataGenerarPartesTrabajoFinca(CDate(frm.cbxFecha.Value), frm.advIDGrupo.Text, frm.IDTipoObra, frm.IDTipoTrabajo, frm.IDSubTipoTrabajo, frm.advIDFinca.Value, frm.advIDFincaHija.Value, frm.advIDObjetivoCampo.Text)

            ' ¿Ya existen partes para esa fecha?
            Dim dtExistentes As DataTable = New BdgPartesTrabajoFinca().Filter(New DateFilterItem("Fecha", data.Fecha), , "Fecha")
            If dtExistentes.Rows.Count > 0 Then
                If ExpertisApp.GenerateMessage("¿Desea borrar los partes existentes para la fecha '{0}'?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, frm.cbxFecha.Value) = DialogResult.Yes Then
                    data.BorrarPartesExistentes = True

                End If
            End If

            ' After the task, both date bounds are set to the generated date, so Execute narrows
            ' the grid to that single day. The other search controls still apply through
            ' QueryExecuting.
            ExpertisApp.ExecuteTask(Of dataGenerarPartesTrabajoFinca)(AddressOf BdgPartesTrabajoFinca.GenerarPartesTrabajoFinca, data)
            ' Buscar el registro sobre el grid
            Me.cbxFechaDesde.Value = frm.cbxFecha.Value
            Me.cbxFechaHasta.Value = frm.cbxFecha.Value
            Me.Execute()
        Else
            ' Cancelling the dialog only shows this message; nothing is generated.
            ExpertisApp.GenerateMessage("Proceso cancelado.")
        End If
    End Sub


#End Region

#Region " Acciones Grid "

    Private Sub AccionAbrirObrasFincas()
        ' Each filter type matches its key column: IDObra is numeric, the farm keys are Guids and
        ' IDOperario is a string.
        ExpertisApp.OpenForm("OBRAFINCA", New NumberFilterItem("IDObra", Me.Grid.Value("IDObra")))
    End Sub

    Private Sub AccionAbrirFinca()
        ExpertisApp.OpenForm("MntoFinca", New GuidFilterItem("IDFinca", Me.Grid.Value("IDFinca")))
    End Sub

    Private Sub AccionAbrirFincaHija()
        ' A sub-farm opens in the same farm form, matched on IDFinca with the row's IDFincaHija
        ' value.
        ExpertisApp.OpenForm("MntoFinca", New GuidFilterItem("IDFinca", Me.Grid.Value("IDFincaHija")))
    End Sub

    Private Sub AccionAbrirOperario()
        ExpertisApp.OpenForm("MNTOOPER", New StringFilterItem("IDOperario", Me.Grid.Value("IDOperario")))

    End Sub

#End Region

#End Region

    Private Sub BdgCIPartesTrabajoFinca_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' Both date bounds are inclusive, so a range from one date to the same date returns that
        ' day.
        e.Filter.Add("Fecha", FilterOperator.MoreEqualThan, cbxFechaDesde.Value, FilterType.DateTime)
        e.Filter.Add("Fecha", FilterOperator.LessEqualThan, cbxFechaHasta.Value, FilterType.DateTime)
        e.Filter.Add("IDOperario", FilterOperator.Equal, advIDOperario.Text, FilterType.String)
        ' A subtype only identifies a row together with its work type and obra type, so those two
        ' are taken from the lookup's selected row and all three keys are filtered.
        If Length(advIDSubTipoTrabajo.Text) > 0 Then
            e.Filter.Add("IDTipoObra", FilterOperator.Equal, advIDSubTipoTrabajo.SelectedRow.Item("IDTipoObra"), FilterType.String)
            e.Filter.Add("IDTipoTrabajo", FilterOperator.Equal, advIDSubTipoTrabajo.SelectedRow.Item("IDTipoTrabajo"), FilterType.String)
            e.Filter.Add("IDSubtipoTrabajo", FilterOperator.Equal, advIDSubTipoTrabajo.Text, FilterType.String)
        End If
        e.Filter.Add("IDFinca", FilterOperator.Equal, advIDFinca.Value, FilterType.Guid)
        e.Filter.Add("IDFincaHija", FilterOperator.Equal, advIDFincaHija.Value, FilterType.Guid)
    End Sub


    Private Sub Grid_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles Grid.AdvSearchSetPredefinedFilter
        ' Keeps each cell lookup consistent with the current row. Work types are narrowed by the
        ' row's obra type, and subtypes by both obra type and work type, when those values are
        ' present.
        Select Case e.Key
            Case "IDTipoTrabajo"
                If Length(Me.Grid.Value("IDTipoObra")) > 0 Then
                    e.Filter.Add("IDTipoObra", Me.Grid.Value("IDTipoObra"))
                End If
            Case "IDSubTipoTrabajo"
                If Length(Me.Grid.Value("IDTipoObra")) > 0 Then
                    e.Filter.Add("IDTipoObra", Me.Grid.Value("IDTipoObra"))
                End If
                If Length(Me.Grid.Value("IDTipoTrabajo")) > 0 Then
                    e.Filter.Add("IDTipoTrabajo", Me.Grid.Value("IDTipoTrabajo"))
                End If
            Case "CFinca"
                ' Uses the same parent condition as advIDFinca's lookup and adds an IDObraCampaña
                ' condition with the opposite flag.
                e.Filter.Add(New IsNullFilterItem("IDFincaPadre", True))
                e.Filter.Add(New IsNullFilterItem("IDObraCampaña", False))
            Case "CFincaHija"
                ' When the row has no farm (an empty Guid), NoRowsFilterItem makes the sub-farm
                ' lookup show nothing instead of every sub-farm.
                If Not CType(Me.Grid.Value("IDFinca"), Guid).Equals(Guid.Empty) Then
                    e.Filter.Add(New GuidFilterItem("IDFincaPadre", Me.Grid.Value("IDFinca")))
                Else
                    e.Filter.Add(New NoRowsFilterItem())
                End If
        End Select
    End Sub

    Private Sub Grid_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Grid.MouseUp
        ' Runs on right-click with a non-empty grid. All four actions are hidden first and then
        ' shown again one by one, so a row with IDFinca but no IDFincaHija offers Abrir Finca but
        ' not Abrir Finca Hija.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If Not IsNothing(Me.Grid) AndAlso Me.Grid.RowCount > 0 Then
                With Me.Grid
                    .UiCommandManager1.Commands(mABRIROBRAFINCA).Visible = Janus.Windows.UI.InheritableBoolean.False
                    .UiCommandManager1.Commands(mABRIRFINCA).Visible = Janus.Windows.UI.InheritableBoolean.False
                    .UiCommandManager1.Commands(mABRIRFINCAHIJA).Visible = Janus.Windows.UI.InheritableBoolean.False
                    .UiCommandManager1.Commands(mABRIROPERARIO).Visible = Janus.Windows.UI.InheritableBoolean.False
                    If Length(.Value("IDObra")) > 0 Then
                        .UiCommandManager1.Commands(mABRIROBRAFINCA).Visible = Janus.Windows.UI.InheritableBoolean.True
                    End If
                    If Length(.Value("IDFinca")) > 0 Then
                        .UiCommandManager1.Commands(mABRIRFINCA).Visible = Janus.Windows.UI.InheritableBoolean.True
                    End If
                    If Length(.Value("IDFincaHija")) > 0 Then
                        .UiCommandManager1.Commands(mABRIRFINCAHIJA).Visible = Janus.Windows.UI.InheritableBoolean.True
                    End If
                    If Length(.Value("IDOperario")) > 0 Then
                        .UiCommandManager1.Commands(mABRIROPERARIO).Visible = Janus.Windows.UI.InheritableBoolean.True
                    End If
                End With
            End If
        End If
    End Sub

    Private Sub advIDFinca_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles advIDFinca.SetPredefinedFilter
        ' The farm search uses the same parent-field condition as the grid's CFinca lookup.
        e.Filter.Add(New IsNullFilterItem("IDFincaPadre", True))
    End Sub

    Private Sub advIDFincaHija_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles advIDFincaHija.SetPredefinedFilter
        ' Sub-farm search is limited to children of the chosen farm; with no farm chosen it is
        ' left unrestricted.
        If Length(advIDFinca.Value) > 0 Then
            e.Filter.Add(New GuidFilterItem("IDFincaPadre", advIDFinca.Value))
        End If

    End Sub
End Class
