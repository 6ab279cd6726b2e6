''' <summary>
''' A user control that shows one article's cost data: a header of identifiers and two frames of
''' cost figures, the standard frame and the last frame. Assigning DataSource wraps the table's
''' first row in a BindingRow. It then binds the header, the standard frame and the last frame to
''' that row. The AdvFecha date search is limited to the shown article. After the user confirms, the
''' chosen date's historical figures are written straight into the last frame, the totals are
''' recomputed and the panel's four grids are reloaded. The search value is cleared after every
''' attempt.
''' </summary>
Public Class UsrGroup
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Binding source shared by every AddBinding call; it is Nothing until a non-empty assignment
    ''' to DataSource.
    ''' </summary>
    Dim mDataSource As Object
    ''' <summary>
    ''' Table that was last assigned, returned as-is by the DataSource getter.
    ''' </summary>
    Dim mTable As DataTable
#Region " Windows Form Designer generated code "
    Public Sub new()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub
#End Region
    Public Property DataSource() As DataTable
        Get
            Return mTable
        End Get
        Set(ByVal Value As DataTable)
            ' Assigning Nothing is ignored, so the earlier table and its bindings stay in place.
            If Not (Value Is Nothing) Then
                ' Only row 0 is ever bound, so the table must hold at least one row.
                Me.mDataSource = New Cyrinex.Expertis.Engine.UI.BindingRow(Value.Rows(0))
                Me.mTable = Value

                ' Each Binding call clears and rebinds its controls, so assigning a new table
                ' points every control at the new row.
                Me.BindingCabecera()
                Me.BindingFrameCosteEstandar()
                Me.BindingFrameCosteUltimo()

            End If
        End Set
    End Property


#Region " Controls "

    ''' <summary>
    ''' Binds one control property to one column of mDataSource.
    ''' </summary>
    Private Sub AddBinding(ByVal control As Control, ByVal propertyName As String, ByVal dataMember As String)
        ' Clearing first matters because WinForms rejects a second binding on the same property,
        ' and DataSource can be assigned more than once.
        control.DataBindings.Clear()
        ' With no source the control is disabled and left unbound. Nothing here re-enables it
        ' later.
        If IsNothing(mDataSource) Then control.Enabled = False : Exit Sub
        control.DataBindings.Add(propertyName, mDataSource, dataMember)
    End Sub
#End Region


#Region " Cabecera "

    Private Sub BindingCabecera()
        ' The Text of txtIDArticulo also drives the AdvFecha filter and the history query below.
        AddBinding(Me.txtIDArticulo, "Text", "IDArticulo")
        AddBinding(Me.ulbDescArticulo, "Text", "DescArticulo")
        AddBinding(Me.txtIDEstructura, "Text", "IDEstructura")
        AddBinding(Me.txtIDRuta, "Text", "IDRuta")
        AddBinding(Me.txtIDTipoEstructura, "Text", "IDTipoEstructura")
        AddBinding(Me.txtIdTipoRuta, "Text", "IDTipoRuta")

    End Sub
#End Region

#Region " Primer Frame de la pestaña "

    Private Sub BindingFrameCosteEstandar()
        With Me.UsrGroupPanel1
            ' The standard frame binds the Value property of the panel's controls to the ...StdA
            ' columns.
            AddBinding(.cbxFechaCalculoStd, "Value", "FechaEstandar")

            AddBinding(.txtCosteEstandarStd, "Value", "CosteStdA")
            AddBinding(.txtMaterialesPNStd, "Value", "CosteMatStdA")
            AddBinding(.txtProcesosPNStd, "Value", "CosteOpeStdA")
            AddBinding(.txtSubcontratacionesPNStd, "Value", "CosteExtStdA")
            AddBinding(.txtVariosPNStd, "Value", "CosteVarStdA")
            AddBinding(.txtMaterialesAcuStd, "Value", "CosteAcuMatStdA")
            AddBinding(.txtProcesosAcuStd, "Value", "CosteAcuOpeStdA")
            AddBinding(.txtSubcontratacionesAcuStd, "Value", "CosteAcuExtStdA")
            AddBinding(.txtVariosAcuStd, "Value", "CosteAcuVarStdA")

            AddBinding(.txtCostesDirectosStd, "Value", "CosteDirectoStdA")
            AddBinding(.txtCostesIndirectosStd, "Value", "CosteIndirectoStdA")
            AddBinding(.txtCostesFijosStd, "Value", "CosteFijoStdA")
            AddBinding(.txtCostesVariablesStd, "Value", "CosteVariableStdA")
        End With

    End Sub
#End Region


#Region "Segundo Frame de la pestaña"

    Private Sub BindingFrameCosteUltimo()

        With Me.UsrGroupPanel1
            ' The last frame binds to the ...UltA columns. GetDatosHitoricos later writes
            ' historical ...StdA values into these same controls.
            AddBinding(.cbxFechaCalculoUlt, "Value", "FechaUltimo")

            AddBinding(.txtCosteEstandarUlt, "Value", "CosteUltimoA")
            AddBinding(.txtMaterialesPNUlt, "Value", "CosteMatUltA")
            AddBinding(.txtProcesosPNUlt, "Value", "CosteOpeUltA")
            AddBinding(.txtSubcontratacionesPNUlt, "Value", "CosteExtUltA")
            AddBinding(.txtVariosPNUlt, "Value", "CosteVarUltA")
            AddBinding(.txtMaterialesAcuUlt, "Value", "CosteAcuMatUltA")
            AddBinding(.txtProcesosAcuUlt, "Value", "CosteAcuOpeUltA")
            AddBinding(.txtSubcontratacionesAcuUlt, "Value", "CosteAcuExtUltA")
            AddBinding(.txtVariosAcuUlt, "Value", "CosteAcuVarUltA")

            AddBinding(.txtCostesDirectosUlt, "Value", "CosteDirectoUltA")
            AddBinding(.txtCostesIndirectosUlt, "Value", "CosteIndirectoUltA")
            AddBinding(.txtCostesFijosUlt, "Value", "CosteFijoUltA")
            AddBinding(.txtCostesVariablesUlt, "Value", "CosteVariableUltA")
        End With

    End Sub
#End Region

#Region "Obtener datos históricos"

    ''' <summary>
    ''' Before the date search runs, it restricts results to the shown article as IDArticuloPadre.
    ''' With no article shown, no filter is added.
    ''' </summary>
    Private Sub AdvFecha_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles AdvFecha.SetPredefinedFilter
        If Engine.Global.Length(Me.txtIDArticulo.Text) > 0 Then
            e.Filter.Add(New Engine.StringFilterItem("IDArticuloPadre", Me.txtIDArticulo.Text))
        End If
    End Sub

    Private Sub AdvFecha_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvFecha.SelectionChanged
        ' Runs only when a date is actually selected, not when the value is empty.
        If Engine.Global.Length(Me.AdvFecha.Value) > 0 Then
            GetDatosHitoricos()
        End If
    End Sub

    ''' <summary>
    ''' If the user answers Yes, it queries history for the article and the selected date. It fills
    ''' the last frame from the first result row, or zeroes that frame when there is none, and then
    ''' reloads the grids. If the user answers No, it only reports the cancellation.
    ''' </summary>
    Private Sub GetDatosHitoricos()
        Dim dtHistorico As DataTable
        If Engine.UI.ExpertisApp.GenerateMessage("Se recuperarán los datos históricos de la Fecha de Cálculo seleccionada. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Dim filter As New Engine.Filter
            If Engine.Global.Length(Me.txtIDArticulo.Text) > 0 Then
                ' The same article code is added under both IDArticuloPadre and IDComponente.
                filter.Add(New Engine.StringFilterItem("IDArticuloPadre", Me.txtIDArticulo.Text))
                filter.Add(New Engine.StringFilterItem("IDComponente", Me.txtIDArticulo.Text))
            End If

            If Engine.Global.Length(Me.AdvFecha.Value) > 0 Then
                filter.Add(New Engine.DateFilterItem("FechaCalculo", Me.AdvFecha.Value))
            End If

            ' Wraps the filter, with Nothing as the first argument, for HistoricoMaterialFilter,
            ' which ExecuteTask runs on the next line.
            Dim DataHistFilter As New Business.Negocio.ArticuloCosteEstandar.DataHistFilter(Nothing, filter)

            dtHistorico = Engine.UI.ExpertisApp.ExecuteTask(Of Business.Negocio.ArticuloCosteEstandar.DataHistFilter, DataTable)(AddressOf Business.Negocio.ArticuloCosteEstandar.HistoricoMaterialFilter, DataHistFilter)

            ' Only the first returned row is read. Its standard-cost (...StdA) columns go into the
            ' last-frame (...Ult) controls, and the frame date becomes the selected date.
            If Not IsNothing(dtHistorico) AndAlso dtHistorico.Rows.Count > 0 Then
                With Me.UsrGroupPanel1
                    .cbxFechaCalculoUlt.Value = Me.AdvFecha.Value
                    .txtCosteEstandarUlt.Text = dtHistorico.Rows(0)("CosteStdA")
                    .txtMaterialesPNUlt.Text = dtHistorico.Rows(0)("CosteMatStdA")
                    .txtMaterialesAcuUlt.Text = dtHistorico.Rows(0)("CosteAcuMatStdA")
                    .txtProcesosPNUlt.Text = dtHistorico.Rows(0)("CosteOpeStdA")
                    .txtProcesosAcuUlt.Text = dtHistorico.Rows(0)("CosteAcuOpeStdA")
                    .txtSubcontratacionesPNUlt.Text = dtHistorico.Rows(0)("CosteExtStdA")
                    .txtSubcontratacionesAcuUlt.Text = dtHistorico.Rows(0)("CosteAcuExtStdA")
                    .txtVariosPNUlt.Text = dtHistorico.Rows(0)("CosteVarStdA")
                    .txtVariosAcuUlt.Text = dtHistorico.Rows(0)("CosteAcuVarStdA")
                    .txtCostesDirectosUlt.Text = dtHistorico.Rows(0)("CosteDirectoStdA")
                    .txtCostesIndirectosUlt.Text = dtHistorico.Rows(0)("CosteIndirectoStdA")
                    .txtCostesFijosUlt.Text = dtHistorico.Rows(0)("CosteFijoStdA")
                    .txtCostesVariablesUlt.Text = dtHistorico.Rows(0)("CosteVariableStdA")
                    ' The totals are not bound to any column, so they must be recomputed after the
                    ' fields change.
                    CostesTotales()
                End With
            Else
                ' With no history, the frame still takes the selected date, but every figure
                ' becomes 0.
                InitializeFrameUltimos()
            End If

            ' The grids are reloaded whether or not any history was found.
            Me.UsrGroupPanel1.LoadGridsMateriales()
            Me.UsrGroupPanel1.LoadGridsOpExternas()
            Me.UsrGroupPanel1.LoadGridsOpInternas()
            Me.UsrGroupPanel1.LoadGridsVarios()

        Else
            Engine.UI.ExpertisApp.GenerateMessage("Proceso cancelado.")
        End If

        ' Cleared on both the Yes and No paths, so each search starts from an empty value.
        Me.AdvFecha.Value = Nothing
    End Sub

    ''' <summary>
    ''' Each total is the sum of four categories: materials, processes, subcontracting and various.
    ''' This is done for the PN and Acu rows of both frames. For example, 10 + 5 + 0 + 2.5 gives a
    ''' total of 17.5. The cost, direct, indirect, fixed and variable fields are not included in
    ''' these sums.
    ''' </summary>
    Sub CostesTotales()
        With Me.UsrGroupPanel1
            .txtTotalPNStd.Value = .txtMaterialesPNStd.Value + .txtProcesosPNStd.Value + .txtSubcontratacionesPNStd.Value + .txtVariosPNStd.Value
            .txtTotalAcuStd.Value = .txtMaterialesAcuStd.Value + .txtProcesosAcuStd.Value + .txtSubcontratacionesAcuStd.Value + .txtVariosAcuStd.Value
            .txtTotalPNUlt.Value = .txtMaterialesPNUlt.Value + .txtProcesosPNUlt.Value + .txtSubcontratacionesPNUlt.Value + .txtVariosPNUlt.Value
            .txtTotalAcuUlt.Value = .txtMaterialesAcuUlt.Value + .txtProcesosAcuUlt.Value + .txtSubcontratacionesAcuUlt.Value + .txtVariosAcuUlt.Value
        End With

    End Sub
#End Region


#Region "Frame Últimos datos"
    ''' <summary>
    ''' Resets the last frame to the selected date with every figure set to 0. Afterwards the
    ''' last-frame totals come out as 0, while the standard totals are recomputed from their current
    ''' values.
    ''' </summary>
    Private Sub InitializeFrameUltimos()
        With Me.UsrGroupPanel1
            .cbxFechaCalculoUlt.Value = Me.AdvFecha.Value
            .txtCosteEstandarUlt.Text = 0
            .txtMaterialesPNUlt.Text = 0
            .txtMaterialesAcuUlt.Text = 0
            .txtProcesosPNUlt.Text = 0
            .txtProcesosAcuUlt.Text = 0
            .txtSubcontratacionesPNUlt.Text = 0
            .txtSubcontratacionesAcuUlt.Text = 0
            .txtVariosPNUlt.Text = 0
            .txtVariosAcuUlt.Text = 0
            .txtCostesDirectosUlt.Text = 0
            .txtCostesIndirectosUlt.Text = 0
            .txtCostesFijosUlt.Text = 0
            .txtCostesVariablesUlt.Text = 0
            CostesTotales()
        End With

    End Sub


#End Region


End Class
