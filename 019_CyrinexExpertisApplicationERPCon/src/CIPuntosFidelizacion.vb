' Form for recalculating loyalty points on articles. The user narrows the grid with four
' advanced-search filters: article, type, family and subfamily. Type restricts the family lookup,
' family restricts the subfamily lookup, and picking a parent clears its children. On load, two
' actions are registered. One passes the IDs of the checked rows to
' TPVVale.ActualizarPuntosArticulos as a background task, then clears the checks and calls
' Execute. The other opens the current row's article.
Imports Microsoft.PointOfService
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.TPV

Public Class CIPuntosFidelizacion

#Region "Acciones"

    ''' <summary>
    ''' Called only from the Load handler, so the actions exist before the user can run them.
    ''' </summary>
    Private Sub LoadActions()
        Me.FormActions.Add("Generar Puntos Marketing", New ActionProcedure(AddressOf AccionProcesarPuntos), ExpertisApp.GetIcon("component_replace.ico"))
        Grid.Actions.Add("Abrir Artículo", New ActionProcedure(AddressOf AccionAbrirArticulo), ExpertisApp.GetIcon("xArticulos.ico"))
    End Sub

    Private Sub AccionProcesarPuntos()
        ' Lanzamos el proceso.
        Dim dtArticulos As DataTable = Grid.CheckedRecords

        If Not dtArticulos Is Nothing AndAlso dtArticulos.Rows.Count > 0 Then
            ' The array starts empty, so UBound returns -1 and the first ReDim gives it one slot
            ' at index 0.
            Dim strArticulos As String() = New String() {}

            For Each drArticulo As DataRow In dtArticulos.Rows
                ' The array grows one slot per checked row; with three rows the IDs end up at
                ' indices 0, 1 and 2.
                ReDim Preserve strArticulos(UBound(strArticulos) + 1)
                strArticulos(UBound(strArticulos)) = drArticulo("IDArticulo")
            Next

            ' The confirmation message is shown after ExecuteTask returns, and then the checks are
            ' cleared.
            ExpertisApp.ExecuteTask(Of String())(AddressOf TPVVale.ActualizarPuntosArticulos, strArticulos)
            ExpertisApp.GenerateMessage("Se han recalculado los puntos de los artículos seleccionados.", MessageBoxButtons.OK, MessageBoxIcon.Information)

            UnCheckAllRecords()
            Execute()
        Else
            ExpertisApp.GenerateMessage("No se ha seleccionado ningún artículo.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub AccionAbrirArticulo()
        ' Does nothing when the current row has no IDArticulo value.
        If Length(Grid.GetValue("IDArticulo")) > 0 Then
            ExpertisApp.OpenForm("MARTICULO", New FilterItem("IDArticulo", FilterOperator.Equal, Me.Grid.GetValue("IDArticulo")))
        End If
    End Sub

#End Region

#Region "Eventos"

    Private Sub CIPuntosFidelizacion_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadActions()
    End Sub

    Private Sub CIPuntosFidelizacion_QueryExecuting(sender As Object, ByRef e As QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' The warning only appears when all four filters are empty; answering No sets e.Cancel.
        If Length(AdvArticulo.Value) = 0 AndAlso Length(AdvTipoArticulo.Value) = 0 AndAlso Length(AdvFamArticulo.Value) = 0 AndAlso Length(AdvSubFamArticulo.Value) = 0 Then
            Dim strMessage As String = "No se ha configurado ningún filtro, la consulta podría tardar unos minutos.{0} ¿Desea Continuar?"
            Dim intAnswer As Integer
            intAnswer = ExpertisApp.GenerateMessage(strMessage, MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbCrLf)
            If intAnswer = System.Windows.Forms.DialogResult.No Then e.Cancel = True
        End If

        ' These four filter items are added whether or not the user cancelled above.
        e.Filter.Add("IDArticulo", FilterOperator.Equal, AdvArticulo.Value)
        e.Filter.Add("IDTipo", FilterOperator.Equal, AdvTipoArticulo.Value)
        e.Filter.Add("IDFamilia", FilterOperator.Equal, AdvFamArticulo.Value)
        e.Filter.Add("IDSubFamilia", FilterOperator.Equal, AdvSubFamArticulo.Value)
    End Sub

    ''' <summary>
    ''' Any record update clears every checked row, so a later Generate action uses only rows
    ''' checked after that update.
    ''' </summary>
    Private Sub CIPuntosFidelizacion_RecordUpdating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.RecordUpdating
        UnCheckAllRecords()
    End Sub

    Private Sub AdvFamArticulo_SetPredefinedFilter(sender As Object, e As AdvSearchFilterEventArgs) Handles AdvFamArticulo.SetPredefinedFilter
        ' The family lookup is limited to the chosen type; with no type, a NoRowsFilterItem is
        ' added instead.
        If Length(AdvTipoArticulo.Value) > 0 Then
            e.Filter.Add("IDTipo", FilterOperator.Equal, AdvTipoArticulo.Value)
        Else
            e.Filter.Add(New NoRowsFilterItem)
        End If
    End Sub

    Private Sub AdvFamArticulo_Validated(sender As System.Object, e As System.EventArgs) Handles AdvFamArticulo.Validated
        ' Choosing a family resets the subfamily, which may belong to another family.
        If Length(AdvFamArticulo.Value) > 0 Then
            AdvSubFamArticulo.Text = String.Empty
            AdvSubFamArticulo.Value = Nothing
        End If
    End Sub

    Private Sub AdvSubFamArticulo_SetPredefinedFilter(sender As Object, e As AdvSearchFilterEventArgs) Handles AdvSubFamArticulo.SetPredefinedFilter
        ' The subfamily lookup follows the same rule, keyed on the chosen family.
        If Length(AdvFamArticulo.Value) > 0 Then
            e.Filter.Add("IDFamilia", FilterOperator.Equal, AdvFamArticulo.Value)
        Else
            e.Filter.Add(New NoRowsFilterItem)
        End If
    End Sub

    Private Sub AdvTipoArticulo_Validated(sender As System.Object, e As System.EventArgs) Handles AdvTipoArticulo.Validated
        ' Choosing a type resets both family and subfamily, keeping the chain consistent.
        If Length(AdvTipoArticulo.Value) > 0 Then
            AdvFamArticulo.Value = Nothing
            AdvFamArticulo.Text = String.Empty

            AdvSubFamArticulo.Value = Nothing
            AdvSubFamArticulo.Text = String.Empty
        End If
    End Sub

#End Region
End Class
