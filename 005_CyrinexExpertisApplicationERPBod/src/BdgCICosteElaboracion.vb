' A query form that lists wine deposits matching its header filters and lets the user check grid
' rows to launch or delete elaboration costs and initial unit costs. Load binds the enum lists,
' registers toolbar and grid actions and marks the records state as UnknownChanges. Each toolbar
' action takes the checked rows as a DataTable, gathers parameters from a modal dialog or a
' confirmation, runs the business task through ExpertisApp.ExecuteTask, reports success and
' unchecks the rows. QueryExecuting turns the header controls into the query filter, and the
' occupancy combo decides how Ocupacion is restricted. Option Compare Text makes string
' comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.BodegaCuadernoCampo

Partial Public Class BdgCICosteElaboracion

#Region "Eventos del Formulario"

    Public Sub New()

        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub BdgCICosteElaboracion_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        LoasEnums()
        LoadToolbarActions()
        LoadGridActions()

        Me.RecordsState = RecordsState.UnknownChanges
    End Sub

    ''' <summary>
    ''' The tank-type enum feeds both the header combo and the grid column's value list, so the
    ''' stored numbers show as names. The occupancy combo starts at SinVino, which the query handler
    ''' turns into an IsNull condition on Ocupacion.
    ''' </summary>
    Private Sub LoasEnums()
        cbxTipoDeposito.DataSource = New EnumData(GetType(TipoDeposito))
        EnumData.PopulateValueList(GetType(TipoDeposito), Me.Grid.Columns("TipoDeposito"))

        cbxOcupacion.DataSource = New EnumData("enumConVino")
        cbxOcupacion.Value = CInt(enumConVino.SinVino)
    End Sub

#End Region

#Region "Toolbar Task"
    ''' <summary>
    ''' The separator splits the elaboration-cost pair of actions from the initial-unit-cost pair.
    ''' </summary>
    Private Sub LoadToolbarActions()
        Me.FormActions.Add("Lanzar Coste Elaboración", New ActionProcedure(AddressOf CosteElaboracion), ExpertisApp.GetIcon("disk_blue_ok.ico"))
        Me.FormActions.Add("Borrar Coste Elaboración", New ActionProcedure(AddressOf BorrarCosteElaboracion), ExpertisApp.GetIcon("disk_blue_error.ico"))
        Me.AddSeparator()
        Me.FormActions.Add("Lanzar Coste Unitario Inicial", New ActionProcedure(AddressOf CosteUnitarioInicial), ExpertisApp.GetIcon("disk_blue_ok.ico"))
        Me.FormActions.Add("Borrar Coste Unitario Inicial", New ActionProcedure(AddressOf BorrarCosteUnitarioInicial), ExpertisApp.GetIcon("disk_blue_error.ico"))

    End Sub

    ''' <summary>
    ''' With no checked rows it only shows a message. ComprobarVolumen may ask the user to confirm
    ''' empty deposits first. The dialog's Cancel flag, not its DialogResult, decides whether to go
    ''' on. Every checked row is passed to the task together with the dialog's date, article, unit
    ''' cost and vintage. The grid is not re-queried afterwards, unlike in the initial-unit-cost
    ''' actions.
    ''' </summary>
    Private Sub CosteElaboracion()
        If Me.Grid.CheckedRecordsCount > 0 Then
            Dim dt As DataTable = Me.Grid.CheckedRecords
            If ComprobarVolumen(dt) = True Then
                Dim frmLanzarCosteVendimiaAgrup As New frmLanzarCosteVendimiaAgrup
                With frmLanzarCosteVendimiaAgrup
                    .ShowDialog()
                    If .Cancel = False Then
                        Dim stCrearCosteVendimia As New BdgVinoMaterial.StCrearCosteVendimiaVinoAgrup(.Fecha, .IDArticulo, .CosteUnitario, .Vendimia, dt)
                        ExpertisApp.ExecuteTask(Of BdgVinoMaterial.StCrearCosteVendimiaVinoAgrup, Object)(AddressOf BdgVinoMaterial.CrearCosteVendimiaVinoAgrup, stCrearCosteVendimia)
                        ExpertisApp.GenerateMessage("Operación realizada con éxito.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Grid.UnCheckAllRecords()
                    End If
                End With
            End If

        Else
            ExpertisApp.GenerateMessage("No hay registros seleccionados.")
        End If
    End Sub

    ''' <summary>
    ''' With no checked rows it returns without any message. Only an OK DialogResult runs the
    ''' delete. Any exception from the task is shown as a message, so the success message and the
    ''' uncheck are skipped on failure.
    ''' </summary>
    Private Sub BorrarCosteElaboracion()
        If Me.Grid.CheckedRecordsCount > 0 Then
            Dim dt As DataTable = Me.Grid.CheckedRecords
            Dim frmBorrarCosteVendimiaAgrup As New frmBorrarCosteVendimiaAgrup
            With frmBorrarCosteVendimiaAgrup
                If .ShowDialog = DialogResult.OK Then
                    Try
                        Dim stBorrarCosteVendimia As New BdgVinoMaterial.StBorrarCosteVendimiaVinoAgrup(.Vendimia, .IDArticulo, dt)
                        ExpertisApp.ExecuteTask(Of BdgVinoMaterial.StBorrarCosteVendimiaVinoAgrup)(AddressOf BdgVinoMaterial.BorrarCosteVendimiaVinoAgrup, stBorrarCosteVendimia)
                        ExpertisApp.GenerateMessage("Operación realizada con éxito.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Grid.UnCheckAllRecords()
                    Catch ex As Exception
                        ExpertisApp.GenerateMessage(ex.Message)
                    End Try
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' The dialog's Fecha and FwiCoste values go through CDate and CDbl, so a value they cannot
    ''' convert raises an exception before the task runs. After success, Execute re-runs the query
    ''' so the grid shows the new costs.
    ''' </summary>
    Private Sub CosteUnitarioInicial()
        If Me.Grid.CheckedRecordsCount > 0 Then
            Dim dt As DataTable = Me.Grid.CheckedRecords
            Dim frmLanzarCosteUnitarioInicial As New frmLanzarCosteUnitarioInicial
            With frmLanzarCosteUnitarioInicial
                .ShowDialog()
                If Not .blnCancel Then
                    Dim stCrearCosteUnitarioInicial As New BdgVino.StCrearCosteUnitarioInicial(CDate(.Fecha.Value), CDbl(.FwiCoste.Value), dt)
                    ExpertisApp.ExecuteTask(Of BdgVino.StCrearCosteUnitarioInicial, Object)(AddressOf BdgVino.CrearCosteUnitarioInicial, stCrearCosteUnitarioInicial)
                    ExpertisApp.GenerateMessage("Operación realizada con éxito.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Grid.UnCheckAllRecords()
                    Me.Execute()
                End If
            End With

        Else
            ExpertisApp.GenerateMessage("No hay registros seleccionados.")
        End If
    End Sub

    ''' <summary>
    ''' The user must confirm with OK. The checked-rows DataTable is then passed to the task as it
    ''' is, with no further parameters, and the query is re-run afterwards.
    ''' </summary>
    Private Sub BorrarCosteUnitarioInicial()
        If Me.Grid.CheckedRecordsCount > 0 Then
            If ExpertisApp.GenerateMessage("¿Desea borrar el Coste Unitario Inicial de los registros seleccionados?", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = System.Windows.Forms.DialogResult.OK Then
                Dim dt As DataTable = Me.Grid.CheckedRecords
                ExpertisApp.ExecuteTask(Of DataTable, Object)(AddressOf BdgVino.BorrarCosteUnitarioInicial, dt)
                ExpertisApp.GenerateMessage("Operación realizada con éxito.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Grid.UnCheckAllRecords()
                Me.Execute()
            End If
        Else
            ExpertisApp.GenerateMessage("No hay registros seleccionados.")
        End If
    End Sub

#End Region

#Region "Grid actions"
    ''' <summary>
    ''' These act on the grid's current row, not on the checked rows.
    ''' </summary>
    Private Sub LoadGridActions()
        CType(Me.Grid, GridBase).Actions.Add("Ver Histórico de Coste Elaboración", New ActionProcedure(AddressOf AccionAbrirHistoricoCosteElaboracion), ExpertisApp.GetIcon("data_replace.ico"))
        CType(Me.Grid, GridBase).Actions.Add("Ver Coste del Vino Detallado", New ActionProcedure(AddressOf AccionAbrirDesglose), ExpertisApp.GetIcon("data_replace.ico"))
    End Sub

    ''' <summary>
    ''' A row whose IDVino converts to an empty string is skipped. The value is read through
    ''' GetValue for the guard and through GridBase.Value for the Guid cast.
    ''' </summary>
    Private Sub AccionAbrirHistoricoCosteElaboracion()
        If Length(Me.Grid.GetValue("IDVino").ToString()) > 0 Then
            Dim frmCosteVendimiaHist As New frmCosteVendimiaHist
            frmCosteVendimiaHist.IDVino = CType(CType(Me.Grid, GridBase).Value("IDVino"), Guid)
            frmCosteVendimiaHist.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Closing an open BDGCOSTE instance first means the form always opens afresh, filtered by the
    ''' current row's IDVino.
    ''' </summary>
    Private Sub AccionAbrirDesglose()
        If Length(Me.Grid.GetValue("IDVino").ToString()) > 0 Then
            If ExpertisApp.IsFormOpen("BDGCOSTE") Then
                ExpertisApp.CloseForm("BDGCOSTE")
            End If
            ExpertisApp.OpenForm("BDGCOSTE", New GuidFilterItem("IDVino", FilterOperator.Equal, Me.Grid.GetValue("IDVino")))
        End If
    End Sub
#End Region

#Region " Eventos de la cabecera "

    ''' <summary>
    ''' The base clear runs first and the default occupancy is set afterwards, so the cleared filter
    ''' still shows only rows with an empty Ocupacion, as on load.
    ''' </summary>
    Protected Overrides Sub OnFilterClearing(ByVal e As EventArgs)
        MyBase.OnFilterClearing(e)
        Me.cbxOcupacion.Value = CInt(enumConVino.SinVino)

    End Sub

#End Region

    ''' <summary>
    ''' The deposit range becomes two conditions on IDDeposito, greater-or-equal to Desde and
    ''' less-or-equal to Hasta. TipoDeposito is the only combo sent as numeric.
    ''' </summary>
    Private Sub BdgCIDepositos_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        e.Filter.Add("IDNave", FilterOperator.Equal, Me.cbxIDNave.Value, FilterType.None)
        e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.AdvIDArticulo.Text, FilterType.None)
        e.Filter.Add("IDDeposito", FilterOperator.GreaterThanOrEqual, Me.cbxIDDepositoDesde.Value, FilterType.None)
        e.Filter.Add("IDDeposito", FilterOperator.LessThanOrEqual, Me.cbxIDDepositoHasta.Value, FilterType.None)
        e.Filter.Add("TipoDeposito", FilterOperator.Equal, Me.cbxTipoDeposito.Value, FilterType.Numeric)
        e.Filter.Add("NOperacion", FilterOperator.Equal, Me.advNOperacion.Text, FilterType.None)
        e.Filter.Add("IdTipo", FilterOperator.Equal, Me.AdvTipo.Text, FilterType.None)
        e.Filter.Add("IdFamilia", FilterOperator.Equal, Me.AdvFamilia.Text, FilterType.None)
        e.Filter.Add("IdSubFamilia", FilterOperator.Equal, Me.advSubFamilia.Text, FilterType.None)
        e.Filter.Add("IDEstadoVino", FilterOperator.Equal, Me.advIDEstadoVino.Text, FilterType.None)
        e.Filter.Add("Lote", FilterOperator.Equal, Me.txtLote.Text, FilterType.None)
        ' ConVino adds no occupancy condition at all. SinVino adds an IsNull condition, and any
        ' other value adds Ocupacion = 0.
        If cbxOcupacion.Value <> enumConVino.ConVino Then
            If cbxOcupacion.Value = enumConVino.SinVino Then
                e.Filter.Add("Ocupacion", FilterOperator.IsNull, 0, FilterType.Numeric)
            Else
                e.Filter.Add("Ocupacion", FilterOperator.Equal, 0, FilterType.Numeric)
            End If
        End If
    End Sub

#Region "Comprobaciones"

    Private Sub Grid_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid.MouseUp

    End Sub

    ''' <summary>
    ''' Restricts the family search to the selected type, when one is entered.
    ''' </summary>
    Private Sub AdvFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvFamilia.SetPredefinedFilter
        If Length(Me.AdvTipo.Text) > 0 Then
            e.Filter.Add("IdTipo", FilterOperator.Equal, Me.AdvTipo.Text)
        End If
    End Sub

    ''' <summary>
    ''' Restricts the subfamily search by whichever of type and family are entered.
    ''' </summary>
    Private Sub AdvSubFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advSubFamilia.SetPredefinedFilter
        If Length(Me.AdvTipo.Text) > 0 Then
            e.Filter.Add("IdTipo", FilterOperator.Equal, Me.AdvTipo.Text)
        End If
        If Length(Me.AdvFamilia.Text) > 0 Then
            e.Filter.Add("IdFamilia", FilterOperator.Equal, Me.AdvFamilia.Text)
        End If
    End Sub
    ''' <summary>
    ''' Returns True straight away when no checked row has a null or zero Ocupacion. Otherwise the
    ''' distinct IDDeposito values of such rows are listed, and the result is True only if the user
    ''' answers OK. Example: rows D1 (0), D1 (null) and D2 (500) give the list {D1}, so the message
    ''' names only D1.
    ''' </summary>
    Private Function ComprobarVolumen(ByVal dt As DataTable) As Boolean
        Dim blnNext As Boolean = False
        Dim VacioList As List(Of Object) = (From row As DataRow In dt.AsEnumerable
                                            Where (row.IsNull("Ocupacion") OrElse row("Ocupacion") = 0)
                                            Select row("IDDeposito")).Distinct.ToList
        If VacioList Is Nothing OrElse VacioList.Count = 0 Then
            blnNext = True
        End If

        If blnNext = True Then
            ComprobarVolumen = True
        Else
            ' Join separates the deposit IDs with " - ", so two empty deposits read "D1 - D2" in
            ' the message.
            Dim strDepositos As String = Join(VacioList.ToArray, " - ")
            'Los depósitos { } están vacíos.
            If ExpertisApp.GenerateMessage("Los depósitos {0} están vacíos. ¿Desea continuar?", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation, strDepositos) = System.Windows.Forms.DialogResult.OK Then
                ComprobarVolumen = True
            Else
                ComprobarVolumen = False
            End If
        End If

    End Function

    ''' <summary>
    ''' Looks up BdgCosteVendimiaHist rows for the given vintage whose IdDeposito is among the
    ''' deposits of the passed rows. If any exist, an error naming those deposits is raised through
    ''' ApplicationService.GenerateError; otherwise it returns True.
    ''' </summary>
    Private Function ComprobarHistorico(ByVal dt As DataTable, ByVal Vendimia As Double) As Boolean
        Dim blnNext As Boolean = False
        Dim objCosteVendimiaHist As New BdgCosteVendimiaHist
        Dim arrDepositos() As String = {}
        Dim flFiltro As New Filter
        For Each dr As DataRow In dt.Rows
            ' The array starts empty with UBound -1, so the first row grows it to one slot at
            ' index 0. Duplicate deposits are kept.
            ReDim Preserve arrDepositos(UBound(arrDepositos) + 1)
            arrDepositos(UBound(arrDepositos)) = dr("IDDeposito")
        Next
        flFiltro.Clear()
        flFiltro.Add("Vendimia", FilterOperator.Equal, Vendimia)
        flFiltro.Add(New InListFilterItem("IdDeposito", arrDepositos, FilterType.None))
        Dim dtHist As DataTable = objCosteVendimiaHist.Filter(flFiltro)
        If dtHist.Rows.Count > 0 Then
            ' With history rows for D1 and D2, the message text becomes "- D1 - D2 - ".
            Dim strDepositos As String = "- "
            For Each dr As DataRow In dtHist.Rows
                strDepositos = strDepositos & dr("IDDeposito") & " - "
            Next
            ApplicationService.GenerateError("Ya existe una entrada en el historico de coste vendimia para los Depositos " & strDepositos & ".")
            blnNext = False
        Else
            blnNext = True
        End If

        Return blnNext
    End Function

#End Region

End Class
