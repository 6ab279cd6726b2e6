' Shows the real cost of one record at a time. The record's cost lines sit on three tabs:
' materials, operations and subcontracting. The form adds order and per-unit totals for the
' selected tab, plus an analysis grid that compares standard, last and real costs and their
' deviations. The Load handler must run first, because it builds the analysis table and fetches
' the currency info that cost formatting relies on. Each navigation then recalculates the totals
' and rebuilds the analysis, and each tab change recalculates only the totals. Actions open
' related forms filtered by the current record, or recalculate its costs and requery.
Option Compare Text

Imports Microsoft.VisualBasic.ControlChars

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.DB
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.Calidad
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Business.Mnto
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Application.ERP.Bodega

''' <summary>
''' Relies on the base form's CurrentRow, Requery and the Navigated and SetPredefinedFilter events
''' to drive every calculation below.
''' </summary>
Public Class MntoCosteRealOF
   Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    ''' <summary>
    ''' Holds preformatted text, not numbers, so every column is String. Analisis clears and refills
    ''' it, then binds it to GridAnalisis.
    ''' </summary>
    Private mAnalisis As DataTable
    ''' <summary>
    ''' Currency info fetched once at load for today's date. Its NDecimalesImporte sets the rounding
    ''' in FormatearCoste, so this field must be set before Analisis runs.
    ''' </summary>
    Private mMonedaA As MonedaInfo

    ''' <summary>
    ''' Actions appear in the order added, with a separator after the first one that keeps the cost
    ''' update apart from the navigation actions.
    ''' </summary>
    Private Sub LoadActions()
        FormActions.Add("Actualizar Coste Real", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AccionActualizarCoste))
        AddSeparator()
        FormActions.Add("Abrir Artículo", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AccionAbrirArticulo))
        FormActions.Add("Abrir Orden", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AccionAbrirOrden))
        FormActions.Add("Abrir Control OF's por Operación", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AccionAbrirControlOFOperacion))
        FormActions.Add("Abrir Movimientos Asociados a la OF", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AccionAbrirMvtosOF))
    End Sub

    ''' <summary>
    ''' Hides the new, delete, ok, cancel and print commands from the command bar.
    ''' </summary>
    Private Sub LoadBarButtons()
        UiCommandManager1.Commands("NewRow").Visible = Janus.Windows.UI.InheritableBoolean.False
        UiCommandManager1.Commands("Delete").Visible = Janus.Windows.UI.InheritableBoolean.False
        UiCommandManager1.Commands("Ok").Visible = Janus.Windows.UI.InheritableBoolean.False
        UiCommandManager1.Commands("Cancel").Visible = Janus.Windows.UI.InheritableBoolean.False
        UiCommandManager1.Commands("Print").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    ''' <summary>
    ''' Column order and names match the parameters of NuevoDataRowAnalisis, which fills them by
    ''' name.
    ''' </summary>
    Private Sub CrearDataTableAnalisis()
        mAnalisis = New DataTable
        mAnalisis.Columns.Add("Caption", GetType(String))
        mAnalisis.Columns.Add("PorcentajeStd", GetType(String))
        mAnalisis.Columns.Add("CosteStd", GetType(String))
        mAnalisis.Columns.Add("PorcentajeUlt", GetType(String))
        mAnalisis.Columns.Add("CosteUltimo", GetType(String))
        mAnalisis.Columns.Add("PorcentajeReal", GetType(String))
        mAnalisis.Columns.Add("CosteReal", GetType(String))
        mAnalisis.Columns.Add("DesviacionRealStd", GetType(String))
        mAnalisis.Columns.Add("PorcentajeDesv1", GetType(String))
        mAnalisis.Columns.Add("DesviacionRealUltimo", GetType(String))
        mAnalisis.Columns.Add("PorcentajeDesv2", GetType(String))
    End Sub

    ''' <summary>
    ''' Resets all six total boxes to zero, then fills only the pair for the selected tab, so the
    ''' other tabs show 0 until they are selected. The per-unit figure is the order total divided by
    ''' the manufactured quantity, so 1500 over 300 units gives 5. With an empty or zero quantity,
    ''' the per-unit box stays at 0 and no division happens.
    ''' </summary>
    Private Sub CalculaTotalesGrid()
        Dim cantidad As Double = 0
        Dim Total As Double
        ' The length check skips converting an empty quantity, leaving cantidad at 0.
        If Length(TxtQFabricada.Value) > 0 Then cantidad = TxtQFabricada.Value
        NtbTotalMatOF.Value = 0
        NtbTotalMatUd.Value = 0
        NtbTotalOpeOF.Value = 0
        NtbTotalOpeUd.Value = 0
        NtbTotalSubUd.Value = 0
        NtbTotalSubOF.Value = 0
        If TabCoste.TabPages("Mat").Selected AndAlso _
           GridMat.RecordCount > 0 Then
            Total = GridMat.GetTotal(GridMat.Columns("Total"), Janus.Windows.GridEX.AggregateFunction.Sum)
            NtbTotalMatOF.Value = Total
            If cantidad > 0 Then
                NtbTotalMatUd.Value = Total / cantidad
            End If
        End If
        Total = 0
        ' Operations are summed over the CosteOpe column, while materials use Total and
        ' subcontracting uses ImporteA.
        If TabCoste.TabPages("Ope").Selected AndAlso GridOper.RowCount > 0 Then
            Total = GridOper.GetTotal(GridOper.Columns("CosteOpe"), Janus.Windows.GridEX.AggregateFunction.Sum)
            NtbTotalOpeOF.Value = Total
            If cantidad > 0 Then
                NtbTotalOpeUd.Value = Total / cantidad
            End If
        End If
        Total = 0
        If TabCoste.TabPages("Sub").Selected AndAlso GridSub.RecordCount > 0 Then
            Total = GridSub.GetTotal(GridSub.Columns("ImporteA"), Janus.Windows.GridEX.AggregateFunction.Sum)
            NtbTotalSubOF.Value = Total
            If cantidad > 0 Then
                NtbTotalSubUd.Value = Total / cantidad
            End If
        End If
    End Sub

    ''' <summary>
    ''' Asks the business layer for the cost analysis of the current record's IDOrden and writes
    ''' five rows: materials, operations, subcontracting, miscellaneous and totals. If the result is
    ''' Nothing, the cleared table is still bound, so the grid shows no rows.
    ''' </summary>
    Private Sub Analisis()
        mAnalisis.Clear()
        Dim oAnalisis As Cyrinex.Lornezo.Business.Produccion.Analisis
        oAnalisis = ExpertisApp.ExecuteTask(Of Integer, Cyrinex.Lornezo.Business.Produccion.Analisis)(AddressOf Cyrinex.Expertis.Business.Produccion.OrdenFabricacion.AnalisisDeCostes, CInt(CurrentRow("IDOrden")))
        If Not oAnalisis Is Nothing Then
            If Not oAnalisis.Real Is Nothing Then
                ' For each deviation pair, the cost value is passed before the percentage,
                ' matching the DesviacionRealStd/PorcentajeDesv1 parameter order.
                NuevoDataRowAnalisis("Materiales:", CStr(oAnalisis.Std.PorcentajeMat), CStr(oAnalisis.Std.CosteMat), CStr(oAnalisis.Ultimo.PorcentajeMat), CStr(oAnalisis.Ultimo.CosteMat), CStr(oAnalisis.Real.PorcentajeMat), CStr(oAnalisis.Real.CosteMat), CStr(oAnalisis.DesviacionRealStd.CosteMat), CStr(oAnalisis.DesviacionRealStd.PorcentajeMat), CStr(oAnalisis.DesviacionRealUltimo.CosteMat), CStr(oAnalisis.DesviacionRealUltimo.PorcentajeMat))
                NuevoDataRowAnalisis("Operaciones:", CStr(oAnalisis.Std.PorcentajeOpe), CStr(oAnalisis.Std.CosteOpe), CStr(oAnalisis.Ultimo.PorcentajeOpe), CStr(oAnalisis.Ultimo.CosteOpe), CStr(oAnalisis.Real.PorcentajeOpe), CStr(oAnalisis.Real.CosteOpe), CStr(oAnalisis.DesviacionRealStd.CosteOpe), CStr(oAnalisis.DesviacionRealStd.PorcentajeOpe), CStr(oAnalisis.DesviacionRealUltimo.CosteOpe), CStr(oAnalisis.DesviacionRealUltimo.PorcentajeOpe))
                NuevoDataRowAnalisis("SubContra.:", CStr(oAnalisis.Std.PorcentajeExt), CStr(oAnalisis.Std.CosteExt), CStr(oAnalisis.Ultimo.PorcentajeExt), CStr(oAnalisis.Ultimo.CosteExt), CStr(oAnalisis.Real.PorcentajeExt), CStr(oAnalisis.Real.CosteExt), CStr(oAnalisis.DesviacionRealStd.CosteExt), CStr(oAnalisis.DesviacionRealStd.PorcentajeExt), CStr(oAnalisis.DesviacionRealUltimo.CosteExt), CStr(oAnalisis.DesviacionRealUltimo.PorcentajeExt))
                NuevoDataRowAnalisis("Varios.:", CStr(oAnalisis.Std.PorcentajeVar), CStr(oAnalisis.Std.CosteVar), CStr(oAnalisis.Ultimo.PorcentajeVar), CStr(oAnalisis.Ultimo.CosteVar), CStr(oAnalisis.Real.PorcentajeVar), CStr(oAnalisis.Real.CosteVar), CStr(oAnalisis.DesviacionRealStd.CosteVar), CStr(oAnalisis.DesviacionRealStd.PorcentajeVar), CStr(oAnalisis.DesviacionRealUltimo.CosteVar), CStr(oAnalisis.DesviacionRealUltimo.PorcentajeVar))
                ' The totals row passes empty strings for the percentage columns; these are not
                ' numeric, so FormatearPorcentaje leaves those cells blank.
                NuevoDataRowAnalisis("Totales:", "", CStr(oAnalisis.Std.CosteTotal), "", CStr(oAnalisis.Ultimo.CosteTotal), "", CStr(oAnalisis.Real.CosteTotal), CStr(oAnalisis.DesviacionRealStd.CosteTotal), CStr(oAnalisis.DesviacionRealStd.PorcentajeTotal), CStr(oAnalisis.DesviacionRealUltimo.CosteTotal), CStr(oAnalisis.DesviacionRealUltimo.PorcentajeTotal))
            Else
                ' With no real figures, the real cost and percentage cells show zero, while
                ' deviations are still read from the result.
                NuevoDataRowAnalisis("Materiales:", CStr(oAnalisis.Std.PorcentajeMat), CStr(oAnalisis.Std.CosteMat), CStr(oAnalisis.Ultimo.PorcentajeMat), CStr(oAnalisis.Ultimo.CosteMat), CStr(0), CStr(0), CStr(oAnalisis.DesviacionRealStd.CosteMat), CStr(oAnalisis.DesviacionRealStd.PorcentajeMat), CStr(oAnalisis.DesviacionRealUltimo.CosteMat), CStr(oAnalisis.DesviacionRealUltimo.PorcentajeMat))
                NuevoDataRowAnalisis("Operaciones:", CStr(oAnalisis.Std.PorcentajeOpe), CStr(oAnalisis.Std.CosteOpe), CStr(oAnalisis.Ultimo.PorcentajeOpe), CStr(oAnalisis.Ultimo.CosteOpe), CStr(0), CStr(0), CStr(oAnalisis.DesviacionRealStd.CosteOpe), CStr(oAnalisis.DesviacionRealStd.PorcentajeOpe), CStr(oAnalisis.DesviacionRealUltimo.CosteOpe), CStr(oAnalisis.DesviacionRealUltimo.PorcentajeOpe))
                NuevoDataRowAnalisis("SubContra.:", CStr(oAnalisis.Std.PorcentajeExt), CStr(oAnalisis.Std.CosteExt), CStr(oAnalisis.Ultimo.PorcentajeExt), CStr(oAnalisis.Ultimo.CosteExt), CStr(0), CStr(0), CStr(oAnalisis.DesviacionRealStd.CosteExt), CStr(oAnalisis.DesviacionRealStd.PorcentajeExt), CStr(oAnalisis.DesviacionRealUltimo.CosteExt), CStr(oAnalisis.DesviacionRealUltimo.PorcentajeExt))
                NuevoDataRowAnalisis("Varios.:", CStr(oAnalisis.Std.PorcentajeVar), CStr(oAnalisis.Std.CosteVar), CStr(oAnalisis.Ultimo.PorcentajeVar), CStr(oAnalisis.Ultimo.CosteVar), CStr(0), CStr(0), CStr(oAnalisis.DesviacionRealStd.CosteVar), CStr(oAnalisis.DesviacionRealStd.PorcentajeVar), CStr(oAnalisis.DesviacionRealUltimo.CosteVar), CStr(oAnalisis.DesviacionRealUltimo.PorcentajeVar))
                NuevoDataRowAnalisis("Totales:", "", CStr(oAnalisis.Std.CosteTotal), "", CStr(oAnalisis.Ultimo.CosteTotal), "", CStr(0), CStr(oAnalisis.DesviacionRealStd.CosteTotal), CStr(oAnalisis.DesviacionRealStd.PorcentajeTotal), CStr(oAnalisis.DesviacionRealUltimo.CosteTotal), CStr(oAnalisis.DesviacionRealUltimo.PorcentajeTotal))
            End If
        End If
        GridAnalisis.DataSource = mAnalisis
    End Sub

    ''' <summary>
    ''' Receives values already turned into strings with CStr. Each formatter converts a numeric
    ''' string back with CDbl and reformats it, and any non-numeric text becomes an empty cell.
    ''' </summary>
    Public Sub NuevoDataRowAnalisis(ByVal Caption As String, _
             ByVal PorcentajeStd As String, _
             ByVal CosteStd As String, _
             ByVal PorcentajeUlt As String, _
             ByVal CosteUltimo As String, _
             ByVal PorcentajeReal As String, _
             ByVal CosteReal As String, _
             ByVal DesviacionRealStd As String, _
             ByVal PorcentajeDesv1 As String, _
             ByVal DesviacionRealUltimo As String, _
             ByVal PorcentajeDesv2 As String)
        Dim nr As DataRow
        nr = mAnalisis.NewRow
        nr("Caption") = Caption
        nr("PorcentajeStd") = FormatearPorcentaje(PorcentajeStd)
        nr("CosteStd") = FormatearCoste(CosteStd)
        nr("PorcentajeUlt") = FormatearPorcentaje(PorcentajeUlt)
        nr("CosteUltimo") = FormatearCoste(CosteUltimo)
        nr("PorcentajeReal") = FormatearPorcentaje(PorcentajeReal)
        nr("CosteReal") = FormatearCoste(CosteReal)
        nr("DesviacionRealStd") = FormatearCoste(DesviacionRealStd)
        nr("PorcentajeDesv1") = FormatearPorcentaje(PorcentajeDesv1)
        nr("DesviacionRealUltimo") = FormatearCoste(DesviacionRealUltimo)
        nr("PorcentajeDesv2") = FormatearPorcentaje(PorcentajeDesv2)
        mAnalisis.Rows.Add(nr)
    End Sub

    ''' <summary>
    ''' Rounds to the currency's amount decimals, then formats with thousands grouping and one to
    ''' four decimals. For example, 1234.5 with two decimals shows as 1,234.5, and 0 shows as 0.0.
    ''' </summary>
    Private Function FormatearCoste(ByVal coste As String) As String
        If IsNumeric(coste) Then
            Return Format(xRound(CDbl(coste), mMonedaA.NDecimalesImporte), "#,0.0###")
        Else
            Return String.Empty
        End If
    End Function

    ''' <summary>
    ''' Rounds to two decimals with xRound and always shows exactly two, so 7.5 becomes 7.50%.
    ''' </summary>
    Private Function FormatearPorcentaje(ByVal porcentaje As String) As String
        If IsNumeric(porcentaje) Then
            Return Format(xRound(CDbl(porcentaje), 2), "#,0.00") & "%"
        Else
            Return String.Empty
        End If
    End Function

    ''' <summary>
    ''' Runs only for a current row with a non-zero IDOrden. The DataTable returned by
    ''' ActualizarCostesOF is not used. After the message, clicking Requery reloads the record so
    ''' the recalculated costs become visible.
    ''' </summary>
    Private Sub AccionActualizarCoste()
        If Not CurrentRow Is Nothing AndAlso Nz(CurrentRow("IDOrden"), 0) <> 0 Then
            Dim oOF As New Cyrinex.Expertis.Business.Produccion.OrdenFabricacion
            ExpertisApp.ExecuteTask(Of Integer, DataTable)(AddressOf Cyrinex.Expertis.Business.Produccion.OrdenFabricacion.ActualizarCostesOF, CInt(CurrentRow("IDOrden")))
            ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Requery.InvokeOnClick()
        End If
    End Sub

    ''' <summary>
    ''' Any open article form is closed first, so the form opens again with this row's article
    ''' filter instead of staying as it was.
    ''' </summary>
    Private Sub AccionAbrirArticulo()
        If Not CurrentRow Is Nothing AndAlso Length(CurrentRow("IDArticulo")) > 0 Then
            If ExpertisApp.IsFormOpen("MARTICULO") Then
                ExpertisApp.CloseForm("MARTICULO")
            End If
            ExpertisApp.OpenForm("MARTICULO", New StringFilterItem("IDArticulo", CurrentRow("IDArticulo")), Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Same close-then-open pattern, filtering the order form numerically by IDOrden.
    ''' </summary>
    Private Sub AccionAbrirOrden()
        If Not CurrentRow Is Nothing AndAlso Nz(CurrentRow("IDOrden"), 0) <> 0 Then
            If ExpertisApp.IsFormOpen("MORDFABR") Then
                ExpertisApp.CloseForm("MORDFABR")
            End If
            ExpertisApp.OpenForm("MORDFABR", New NumberFilterItem("IDOrden", CurrentRow("IDOrden")), Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Same close-then-open pattern for the per-operation control form, filtered by IDOrden.
    ''' </summary>
    Private Sub AccionAbrirControlOFOperacion()
        If Not CurrentRow Is Nothing AndAlso Nz(CurrentRow("IDOrden"), 0) <> 0 Then
            If ExpertisApp.IsFormOpen("MNTOCTLPOR") Then
                ExpertisApp.CloseForm("MNTOCTLPOR")
            End If
            ExpertisApp.OpenForm("MNTOCTLPOR", New NumberFilterItem("IDOrden", CurrentRow("IDOrden")), Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-empty NOrden rather than an IDOrden. The value is passed in a Hashtable in
    ''' the third OpenForm argument, not as a filter item.
    ''' </summary>
    Private Sub AccionAbrirMvtosOF()
        If Not CurrentRow Is Nothing AndAlso Length(CurrentRow("NOrden")) > 0 Then
            Dim oHT As Hashtable

            oHT = New Hashtable
            oHT("NOrden") = CurrentRow("NOrden")

            If ExpertisApp.IsFormOpen("CIOFCTRLE") Then ExpertisApp.CloseForm("CIOFCTRLE")
            ExpertisApp.OpenForm("CIOFCTRLE", Nothing, oHT, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Skipped at design time. The analysis table and currency info are created here, and Analisis
    ''' and FormatearCoste depend on both.
    ''' </summary>
    Private Sub MntoCosteRealOF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadActions()
            LoadBarButtons()
            CrearDataTableAnalisis()
            mMonedaA = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Today.Date)
        End If
    End Sub

    ''' <summary>
    ''' Adds a fixed Estado value of 4 to the default search filter, so records with any other
    ''' Estado are not included unless the filter is changed.
    ''' </summary>
    Private Sub MntoCosteRealOF_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles Me.SetPredefinedFilter
        e.Filter.Add(New NumberFilterItem("Estado", 4))
    End Sub

    ''' <summary>
    ''' Recalculates on every record change, totals first and then the analysis grid.
    ''' </summary>
    Private Sub MntoCosteRealOF_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        CalculaTotalesGrid()
        Analisis()
    End Sub

    ''' <summary>
    ''' Only the totals depend on the selected tab, so the analysis is not rebuilt here.
    ''' </summary>
    Private Sub TabCoste_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles TabCoste.SelectedTabChanged
        CalculaTotalesGrid()
    End Sub
End Class
