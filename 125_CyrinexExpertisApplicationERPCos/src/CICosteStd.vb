' A search form over articles' standard costs: the user filters by article, type, family and
' active flag, checks rows in the grid and runs one of two bulk actions on them. Load wires the
' boolean combo, the toolbar actions, the grid actions and the default filter, and the default
' filter is reapplied whenever the filter is cleared. Both bulk actions confirm with the user and
' hand the checked rows to ArticuloCosteEstandar through ExpertisApp.ExecuteTask. They then
' uncheck all rows and rerun the query before showing errors or results. Opening the article or
' its standard-cost sheet uses the IDArticulo of the grid's current row, not the checked rows.
Option Compare Text

Imports System.Collections.Generic
Imports Janus.Windows
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio

Public Class CICosteStd

#Region "Atributos y Constructores"

    Public Sub New()


        ' Llamada obligatoria para el Diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

#End Region

#Region "Form"

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadEnums()
        LoadToolBarActions()
        LoadGridActions()
        ' Runs after LoadEnums, so the combo already holds its enumBoolean items when its default
        ' value is set.
        LoadInitFilterCriteria()
    End Sub

    Private Sub LoadEnums()
        Me.cboActivo.DataSource = New EnumData("enumBoolean")
    End Sub

    Private Sub LoadToolBarActions()
        FormActions.Add("Cálculo Coste Ultimo", AddressOf AccionCalcularCosteUltimo)
        FormActions.Add("Paso de Coste Ultimo a Coste Estándar", AddressOf AccionCosteUltimoACosteStd)
    End Sub

    Private Sub LoadGridActions()
        With Grid
            .Actions.Add("Ver Artículo", AddressOf AbrirArticulo, ExpertisApp.GetIcon("xArticulos.ico", Nothing))
            .Actions.Add("Ficha Coste Estándar", AddressOf AbrirFichaCosteEstandar, ExpertisApp.GetIcon("xCosteEstandar.ico", Nothing))
        End With
    End Sub

#End Region

#Region "CalculoCostes"

    Private Sub AccionCalcularCosteUltimo()

        ' Both the grid having been queried and at least one checked row are required; otherwise
        ' only the "no records" message is shown.
        If Not Grid.DataSource Is Nothing AndAlso Grid.CheckedRecordsCount > 0 Then
            If ExpertisApp.GenerateMessage("Se procederá al cálculo del Coste último de los registros seleccionados. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Me.Cursor = Cursors.WaitCursor

                ' Only the IDArticulo of each checked row is sent to the calculation, as a list of
                ' strings.
                Dim data As List(Of String) = (From c As DataRow In Grid.CheckedRecords
                                      Select CStr(c("IDArticulo"))).ToList

                Dim message As String = "El Proceso de cálculo de costes se está procesando."
                Dim title As String = "Proceso Calculo Costes"

                Dim funcion As LanzarCalculoCostes = AddressOf CalculoCosteUltimo
                Dim objProgreso As New FrmProgresoProceso
                ' The list is wrapped in a one-element object array because the progress form
                ' invokes the delegate with that array as its argument list, matching the single
                ' parameter of LanzarCalculoCostes.
                Dim procesoLog As LogProcess = objProgreso.Start(funcion, New Object() {data}, message, title)

                Me.Cursor = Cursors.Default

                ' Unchecking and re-executing the query refreshes the grid with the new costs and
                ' leaves no stale selection for the next action.
                Me.UncheckAll.InvokeOnClick()
                Me.ExecuteQuery.InvokeOnClick()

                ' Any logged error opens the error window; otherwise success is reported,
                ' including when no log came back at all.
                If Not procesoLog Is Nothing AndAlso Not procesoLog.Errors Is Nothing AndAlso procesoLog.Errors.Count > 0 Then
                    Dim ObjfrmMostrarErrores As New frmMostrarErrores
                    ObjfrmMostrarErrores.Errores = procesoLog.Errors.ToArray()
                    ObjfrmMostrarErrores.Abrir(procesoLog.Errors.ToArray(), "Proceso finalizado con errores.", False)
                Else
                    ExpertisApp.GenerateMessage("Proceso finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If

        Else
            ExpertisApp.GenerateMessage("No se han seleccionado registros.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Its signature matches CalculoCosteUltimo so the progress form can call it with the packed
    ''' argument array.
    ''' </summary>
    Private Delegate Function LanzarCalculoCostes(ByVal data As List(Of String)) As LogProcess
    Private Function CalculoCosteUltimo(ByVal articulos As List(Of String)) As LogProcess
        ' ExecuteTask is typed with a List(Of String) input and a LogProcess result, the same
        ' types as the delegate.
        Return ExpertisApp.ExecuteTask(Of List(Of String), LogProcess)(AddressOf ArticuloCosteEstandar.CosteEstandarMasivo, articulos)
    End Function

    ''' <summary>
    ''' Overridable, so a derived form can replace this action while the toolbar entry keeps
    ''' pointing to it.
    ''' </summary>
    Protected Overridable Sub AccionCosteUltimoACosteStd()
        If Not Grid.DataSource Is Nothing AndAlso Grid.CheckedRecordsCount > 0 Then
            If ExpertisApp.GenerateMessage("Se pasarán a Coste estándar los datos del Coste último de los registros seleccionados. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Dim dtArticulos As DataTable = Me.Grid.CheckedRecords
                Me.Cursor = Cursors.WaitCursor
                ' Unlike the cost calculation, the whole checked DataTable is sent rather than
                ' just the IDs, and the call runs without the progress form, under the wait
                ' cursor.
                Dim data As ArticuloCosteEstandar.DataCosteUltimoACosteStdMasivo = New ArticuloCosteEstandar.DataCosteUltimoACosteStdMasivo(dtArticulos, Date.MinValue, "")
                Dim logProceso As ArticuloCosteEstandar.DataCosteUltimoACosteStdLog = ExpertisApp.ExecuteTask(Of ArticuloCosteEstandar.DataCosteUltimoACosteStdMasivo, ArticuloCosteEstandar.DataCosteUltimoACosteStdLog)(AddressOf ArticuloCosteEstandar.CosteUltimoACosteStdMasivo, data)
                Me.Cursor = Cursors.Default

                Me.UncheckAll.InvokeOnClick()
                Me.ExecuteQuery.InvokeOnClick()

                ' Errors and the update count are reported independently, so both can appear; with
                ' neither, nothing is shown.
                If Not logProceso Is Nothing Then
                    If Not logProceso.Errores Is Nothing AndAlso logProceso.Errores.Count > 0 Then
                        Dim errores As New frmMostrarErrores
                        errores.Errores = logProceso.Errores.ToArray
                        errores.ShowDialog()
                    End If
                    If Not logProceso.ArticulosActualizados Is Nothing AndAlso logProceso.ArticulosActualizados.Count > 0 Then
                        ' The two trailing arguments are passed in the same order as the two |
                        ' marks in the message text.
                        ExpertisApp.GenerateMessage("Actualización Terminada.|Se han actualizado | artículos .", MessageBoxButtons.OK, MessageBoxIcon.Information, System.Environment.NewLine, logProceso.ArticulosActualizados.Count)
                    End If
                End If
            End If
        Else
            ExpertisApp.GenerateMessage("No se han seleccionado registros.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

#End Region

#Region "Expertis"
    Private Sub AbrirArticulo()
        ' The filter opens the article form on the grid row that is current, regardless of which
        ' rows are checked.
        ExpertisApp.OpenForm("MARTICULO", New StringFilterItem("IDArticulo", FilterOperator.Equal, Grid.Value("IDArticulo")), Nothing, Nothing)
    End Sub
    Private Sub AbrirFichaCosteEstandar()
        ExpertisApp.OpenForm("MCSTD", New StringFilterItem("IDArticulo", FilterOperator.Equal, Me.Grid.Value("IDArticulo")), Nothing, Nothing)
    End Sub
#End Region

#Region "Filtros"

    Private Sub LoadInitFilterCriteria()
        Me.cboActivo.Value = enumBoolean.True
    End Sub

    Private Sub CICosteStd_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        LoadInitFilterCriteria()
    End Sub

    Private Sub MntoFacturacionVenta_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' The three search boxes always add equality filters. Activo is added only when the combo
        ' is not All, and Nz treats an empty combo as All.
        e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.AdvArticulo.Text, FilterType.String)
        e.Filter.Add("IDTipo", FilterOperator.Equal, Me.AdvTipo.Text, FilterType.String)
        e.Filter.Add("IDFamilia", FilterOperator.Equal, Me.AdvFamilia.Text, FilterType.String)
        If (Nz(Me.cboActivo.Value, enumBoolean.All) <> enumBoolean.All) Then
            e.Filter.Add("Activo", FilterOperator.Equal, Me.cboActivo.Value, FilterType.Boolean)
        End If
    End Sub

#End Region

#Region " Grid "
    ''' <summary>
    ''' Only clicks on a cell or row selector in the column keyed AbrirFicha act, opening the
    ''' standard-cost sheet for that row.
    ''' </summary>
    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        With Grid
            Dim area As GridEX.GridArea = .HitTest()
            If (area = GridEX.GridArea.Cell Or area = GridEX.GridArea.RowSelector) Then
                Dim columna As GridEX.GridEXColumn = .ColumnFromPoint
                If Not columna Is Nothing Then
                    Dim sKey As String = columna.Key
                    ' Option Compare Text makes this key match without regard to case.
                    Select Case sKey
                        Case "AbrirFicha"
                            AbrirFichaCosteEstandar()
                    End Select
                End If
            End If
        End With
    End Sub
#End Region

    Private Sub AdvTipo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdvTipo.TextChanged
        ' Clearing the family when the type changes keeps the family consistent with the type
        ' restriction applied by AdvFamilia_SetPredefinedFilter.
        AdvFamilia.Text = String.Empty
    End Sub

    Private Sub AdvFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvFamilia.SetPredefinedFilter
        ' The family search is narrowed to the chosen type only when a type has been entered.
        If Length(AdvTipo.Value) > 0 Then
            e.Filter.Add("IDTipo", FilterOperator.Equal, AdvTipo.Value, FilterType.String)
        End If
    End Sub

End Class
