' Runs a filterable query window over a grid of deposit rows. On load it fills the filter combos
' and one grid column from enumerations, then registers one toolbar action and several row
' actions, and leaves the records state undefined. Each query run builds its filter from the
' search controls in QueryExecuting. Row actions read the current grid row and open related forms,
' closing any open instance first so the new filter applies. Option Compare Text makes the string
' comparisons in this file ignore case.
Option Compare Text


Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.UI.General
Imports Cyrinex.Expertis.Engine.Global

Public Class BdgCIDepositos

#Region "Propieties"

#Region "Consts"
    ''' <summary>
    ''' This caption is also the key Grid_MouseUp uses to find the command and show or hide it, so
    ''' both uses must stay identical.
    ''' </summary>
    Private Const cnABRIRANALISISVINO As String = "Abrir Análisis Vino"
#End Region

#End Region

#Region "Constructor"
    Public Sub New()
        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()
        ' Añada cualquier inicialización después de la llamada a InitializeComponent()
    End Sub

#End Region

    Private Sub BdgCIDepositos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Cargar Enumerados
        LoasEnums()

        ' Cargar las acciones
        Me.LoadToolbarActions()

        ' Grid actions are added after the enums are loaded, so the TipoDeposito column already
        ' has its value list when the grid's commands are built.
        Me.LoadGridActions()

        Me.RecordsState = RecordsState.NoDefined
    End Sub


#Region "TOOLBAR. Final de Temporada y Nuevas Aguas"
    Private Sub LoasEnums()

        cbxTipoDeposito.DataSource = New EnumData(GetType(TipoDeposito))
        ' Gives the grid's TipoDeposito column the same enumeration as the filter combo, so stored
        ' numeric values show as enumeration text.
        EnumData.PopulateValueList(GetType(TipoDeposito), Grid.Columns("TipoDeposito"))
        cbxOcupacion.DataSource = New EnumData("enumConVino")
        ' Occupancy starts at 0, the same value OnFilterClearing restores, so a fresh form and a
        ' cleared filter behave alike.
        cbxOcupacion.Value = 0

        cbxActivo.DataSource = New EnumData("enumBoolean")
    End Sub

    Private Sub LoadToolbarActions()
        FormActions.Add("Cierre de Bodega", New ActionProcedure(AddressOf CierreBodega), ExpertisApp.GetIcon("disk_blue_ok.ico"))
    End Sub


    Private Sub LoadGridActions()
        Grid.Actions.Add("Abrir Depósito", New ActionProcedure(AddressOf AccionAbrirDeposito), ExpertisApp.GetIcon("xConfigFormula.ico"))
        Grid.Actions.Add("Abrir Operación", New ActionProcedure(AddressOf AccionAbrirOperacion), ExpertisApp.GetIcon("data_replace.ico"))
        Grid.Actions.Add(cnABRIRANALISISVINO, New ActionProcedure(AddressOf AccionAbrirAnalisisVino), ExpertisApp.GetIcon("xConfigFormula.ico"))
        Grid.Actions.Add("Abrir Trazabilidad", New ActionProcedure(AddressOf AccionAbrirTrazabilidad), ExpertisApp.GetIcon("xConsultaMovim.ico"))
        Grid.AddSeparator()
        Grid.Actions.Add("Ver Histórico de Coste Elaboración", New ActionProcedure(AddressOf AccionAbrirHistoricoCosteElaboracion), ExpertisApp.GetIcon("data_replace.ico"))
        Grid.Actions.Add("Ver Coste del Vino Detallado", New ActionProcedure(AddressOf AccionAbrirDesglose), ExpertisApp.GetIcon("data_replace.ico"))
    End Sub

    Private Sub CierreBodega()

        'Preguntamos si es realmente lo que se quiere hacer
        Dim bucleCierreBodega As Boolean = ExpertisApp.GenerateMessage("Se archivará la información de los Depósitos con vino. ¿Desea continuar?.", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes
        ' The same flag holds the answer to the confirmation and then the result of the date
        ' dialog; the process runs only if both are accepted.
        If bucleCierreBodega = True Then

            'Mostramos el formulario frmConfiguracionCierreBodega y solicitamos que nos indique la fecha de cierre
            Dim frmConfiguracionCierreBodega As New frmConfigCierreBodega
            bucleCierreBodega = frmConfiguracionCierreBodega.ShowDialog() = Windows.Forms.DialogResult.OK
            If bucleCierreBodega = True Then
                Me.Cursor = Cursors.WaitCursor

                Dim bdgcierrebodegaCab As New BdgCierreBodegaCabecera
                ' The closing date is read with CDate from the dialog's date combo and paired with
                ' the entered description in the structure passed to the business process.
                Dim StcierreBodega As New BdgCierreBodegaCabecera.StCierreBodega(CDate(frmConfiguracionCierreBodega.cbxlFechaCierre.Value), frmConfiguracionCierreBodega.txtDescCierreBodega.Text)


                ' The closing process runs through ExecuteTask with the structure as its argument,
                ' and the wait cursor stays on around the call.
                ExpertisApp.ExecuteTask(Of BdgCierreBodegaCabecera.StCierreBodega)(AddressOf bdgcierrebodegaCab.CierreBodega, StcierreBodega)

                Me.Cursor = Cursors.Default

                ' The completion message appears whenever ExecuteTask returns; either refusal
                ' leads to the same cancellation message instead.
                ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Else
                ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub


    Private Sub AccionAbrirDeposito()
        ' Closing an already open instance forces the form to reopen with the current row's
        ' IDDeposito filter.
        If ExpertisApp.IsFormOpen("MNTODEPT") Then ExpertisApp.CloseForm("MNTODEPT")
        ExpertisApp.OpenForm("MNTODEPT", New Engine.StringFilterItem("IDDeposito", Grid.GetValue("IDDeposito")))
    End Sub
    Private Sub AccionAbrirOperacion()
        ' Rows without an operation number are skipped, so no form opens with a DBNull filter.
        If Not IsDBNull(Grid.GetValue("NOperacion")) Then
            If ExpertisApp.IsFormOpen("BDGOPERCN") Then ExpertisApp.CloseForm("BDGOPERCN")
            ExpertisApp.OpenForm("BDGOPERCN", New Engine.StringFilterItem("NOperacion", Grid.GetValue("NOperacion")))
        End If
    End Sub
    Private Sub AccionAbrirAnalisisVino()

        ' The wine analysis form opens only when the row has a last analysis number, which becomes
        ' the NVinoAnalisis filter.
        If Not IsDBNull(Grid.GetValue("UltimoAnalisis")) Then
            If ExpertisApp.IsFormOpen("BDGVA") Then ExpertisApp.CloseForm("BDGVA")
            ExpertisApp.OpenForm("BDGVA", New Engine.StringFilterItem("NVinoAnalisis", Grid.GetValue("UltimoAnalisis")))
        End If

    End Sub
    Private Sub AccionAbrirTrazabilidad()
        Dim Params As New Hashtable
        Params.Add("IDArticulo", Grid.GetValue("IDArticulo"))
        Params.Add("Lote", Grid.GetValue("Lote"))
        Params.Add("Producto", True)
        ' IDArticulo, Lote and Producto are always passed; IDVinos is added as a one-element array
        ' only when IDVino is not Nothing, not DBNull and not Guid.Empty.
        If Not Grid.GetValue("IDVino") Is Nothing AndAlso Not IsDBNull(Grid.GetValue("IDVino")) AndAlso Not Grid.GetValue("IDVino").Equals(Guid.Empty) Then
            Params.Add("IDVinos", New Guid() {Grid.GetValue("IDVino")})
        End If
        General.AbrirConsultaTrazabilidad(Params)
    End Sub

    Private Sub AccionAbrirHistoricoCosteElaboracion()
        ' IDVino is cast to Guid only after the DBNull check; the history dialog is then shown
        ' modally with that value.
        If Not IsDBNull(Grid.Value("IDVino")) Then
            Dim f As New frmCosteVendimiaHist()
            f.IDVino = CType(Grid.Value("IDVino"), Guid)
            f.ShowDialog()
        End If
    End Sub

    Private Sub AccionAbrirDesglose()

        ' DBNull.ToString returns an empty string, so a row with no IDVino has length 0 and opens
        ' nothing.
        If Length(Grid.GetValue("IDVino").ToString) > 0 Then
            If ExpertisApp.IsFormOpen("BDGCOSTE") Then ExpertisApp.CloseForm("BDGCOSTE")
            ExpertisApp.OpenForm("BDGCOSTE", New Engine.GuidFilterItem("IDVino", Engine.FilterOperator.Equal, Grid.GetValue("IDVino")))
        End If
    End Sub

#End Region

    Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
        MyBase.OnFilterClearing(e)
        ' Runs after the base clearing, so the occupancy combo gets 0 back instead of staying
        ' empty.
        Me.cbxOcupacion.Value = 0
    End Sub

    Private Sub BdgCIDepositos_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        e.Filter.Add("IDNave", FilterOperator.Equal, Me.cbxIDNave.Value, FilterType.String)
        e.Filter.Add("TipoDeposito", FilterOperator.Equal, Me.cbxTipoDeposito.Value, FilterType.Numeric)
        e.Filter.Add("NOperacion", FilterOperator.Equal, Me.advNOperacion.Text, FilterType.String)
        ' The two IDDeposito conditions form an inclusive range, for example Desde "D01" and Hasta
        ' "D05" keeps D01 through D05.
        e.Filter.Add("IDDeposito", FilterOperator.GreaterThanOrEqual, Me.cbxIDDepositoDesde.Value, FilterType.String)
        e.Filter.Add("IDDeposito", FilterOperator.LessThanOrEqual, Me.cbxIDDepositoHasta.Value, FilterType.String)
        If Me.cbxOcupacion.Value <> EnumConVino.Todos Then
            If (Me.cbxOcupacion.Value = EnumConVino.ConVino) Then
                e.Filter.Add("Ocupacion", FilterOperator.GreaterThan, 0, FilterType.Numeric)
            Else
                e.Filter.Add("Ocupacion", FilterOperator.Equal, 0, FilterType.Numeric)
            End If
        End If
        e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.AdvIDArticulo.Text, FilterType.String)
        e.Filter.Add("Lote", FilterOperator.Equal, Me.txtLote.Text, FilterType.String)
        e.Filter.Add("IDEstadoVino", FilterOperator.Equal, Me.advIDEstadoVino.Text, FilterType.String)
        e.Filter.Add("IdTipo", FilterOperator.Equal, Me.AdvTipo.Text, FilterType.String)
        e.Filter.Add("IdFamilia", FilterOperator.Equal, Me.AdvFamilia.Text, FilterType.String)
        e.Filter.Add("IdSubFamilia", FilterOperator.Equal, Me.advSubFamilia.Text, FilterType.String)
        e.Filter.Add("IDEstado", FilterOperator.Equal, Me.cbxEstado.Value, FilterType.String)
        If Nz(Me.cbxActivo.Value, enumBoolean.Todos) <> enumBoolean.Todos Then
            e.Filter.Add("Activo", FilterOperator.Equal, Me.cbxActivo.Value, FilterType.Boolean)
        End If
        e.Filter.Add("IDAnada", FilterOperator.Equal, Me.advAnada.Text, FilterType.String)
        e.Filter.Add("IDColorVino", FilterOperator.Equal, Me.advColor.Text, FilterType.String)
        e.Filter.Add("IDMarcaComercial", FilterOperator.Equal, Me.advMarca.Text, FilterType.String)
        e.Filter.Add("IDCategoriaVino", FilterOperator.Equal, Me.advCategoria.Text, FilterType.String)
        e.Filter.Add("IDFormato", FilterOperator.Equal, Me.advFormato.Text, FilterType.String)
        e.Filter.Add("IDEmpresa", FilterOperator.Equal, Me.advEmpresa.Text, FilterType.String)
    End Sub

    Private Sub Grid_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid.MouseUp

        ' On a right click, the visibility of the analysis command is set before the context menu
        ' shows, based on the current row's UltimoAnalisis.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If Not IsNothing(Grid) AndAlso Grid.RowCount > 0 Then
                ' A row with an empty or missing last analysis hides the Abrir Análisis Vino
                ' command; any non-empty value shows it.
                If Length(Grid.Value("UltimoAnalisis")) > 0 Then
                    Grid.UiCommandManager1.Commands(cnABRIRANALISISVINO).Visible = Janus.Windows.UI.InheritableBoolean.True
                Else
                    Grid.UiCommandManager1.Commands(cnABRIRANALISISVINO).Visible = Janus.Windows.UI.InheritableBoolean.False
                End If
            End If

        End If

    End Sub

    Private Sub AdvFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvFamilia.SetPredefinedFilter
        ' The family search lists only families of the type already entered; an empty type leaves
        ' it unrestricted.
        If Length(AdvTipo.Text) > 0 Then e.Filter.Add("IdTipo", FilterOperator.Equal, AdvTipo.Text)
    End Sub
    Private Sub AdvSubFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advSubFamilia.SetPredefinedFilter
        ' Subfamily search narrows by type and by family, each only when that control has text, so
        ' either one can be set alone.
        If Length(AdvTipo.Text) > 0 Then e.Filter.Add("IdTipo", FilterOperator.Equal, AdvTipo.Text)
        If Length(AdvFamilia.Text) > 0 Then e.Filter.Add("IdFamilia", FilterOperator.Equal, AdvFamilia.Text)
    End Sub

End Class
