' Shows and maintains the quality controls recorded against the route operations of a navigated
' record. On navigation the form fetches the control rows for every operation in grdAvance into
' dtControlProceso. The operation selected in grdAvance is reduced to its distinct (IDOrdenRuta,
' NumControl, FechaControl) controls in grdControlProceso. The control selected there is split
' into attribute rows and variable rows for grdAtributos and grdVariables. Generate, edit and
' delete actions open dialogs or run a task and then invoke Requery. Text comparison mode makes
' string comparisons in this file case-insensitive, including the Select Case on column keys.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Calidad
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class MntoProcesoCalidad

    ''' <summary>
    ''' Captions of the grid context actions registered in LoadGridActions.
    ''' </summary>
    Private Const TextoAccionGenerarControlProceso As String = "Generar Control de Proceso"
    Private Const TextoAccionEditarControlProceso As String = "Editar Control de Proceso"
    Private Const TextoAccionEliminarControlProceso As String = "Eliminar Control de Proceso"

    ''' <summary>
    ''' State enum view sorted by Value so that DataView.Find can search it by the stored state
    ''' code.
    ''' </summary>
    Private mEstados As DataView

    ''' <summary>
    ''' Raw control rows for all operations, replaced on each navigation and filtered in memory
    ''' afterwards.
    ''' </summary>
    Dim dtControlProceso As DataTable
    ''' <summary>
    ''' Built once at Load, then cleared and refilled for each selected operation; it is the data
    ''' source of grdControlProceso.
    ''' </summary>
    Dim dtControlProcesoAgrupado As DataTable

#Region "Funciones Nombradas"

    Private Sub LoadEnums()

        mEstados = EnumData.EnumView("enumofEstado")
        mEstados.Sort = "Value"

        ' Both result grids share the same state value list, so a state code shows the same text
        ' in either grid.
        EnumData.PopulateValueList("EstadoControlOperacion", grdAtributos.Columns("Estado"))
        EnumData.PopulateValueList("EstadoControlOperacion", grdVariables.Columns("Estado"))

    End Sub

    Private Sub LoadDropDown()

        Dim oMntoMedioControl As New MedioControl
        Dim Muestra1 As Muestra
        Dim dtMediosControl As DataTable
        Dim dtMuestras As DataTable

        ' Each lookup table is fetched once and the same instance is bound to every matching
        ' drop-down in both grids.
        dtMediosControl = oMntoMedioControl.Filter()

        Muestra1 = New Muestra
        dtMuestras = Muestra1.Filter()

        With grdAtributos
            DirectCast(.Columns("IDMedioControl").DropDown, Janus.Windows.GridEX.GridEX).SetDataBinding(dtMediosControl, String.Empty)

            DirectCast(.Columns("IDMuestra1").DropDown, Janus.Windows.GridEX.GridEX).SetDataBinding(dtMuestras, String.Empty)
            DirectCast(.Columns("IDMuestra2").DropDown, Janus.Windows.GridEX.GridEX).SetDataBinding(dtMuestras, String.Empty)
            DirectCast(.Columns("IDMuestraReal").DropDown, Janus.Windows.GridEX.GridEX).SetDataBinding(dtMuestras, String.Empty)
        End With

        With grdVariables
            DirectCast(.Columns("IDMedioControl").DropDown, Janus.Windows.GridEX.GridEX).SetDataBinding(dtMediosControl, String.Empty)

            DirectCast(.Columns("IDMuestra1").DropDown, Janus.Windows.GridEX.GridEX).SetDataBinding(dtMuestras, String.Empty)
            DirectCast(.Columns("IDMuestra2").DropDown, Janus.Windows.GridEX.GridEX).SetDataBinding(dtMuestras, String.Empty)
            DirectCast(.Columns("IDMuestraReal").DropDown, Janus.Windows.GridEX.GridEX).SetDataBinding(dtMuestras, String.Empty)
        End With

    End Sub

    Private Sub LoadGridActions()

        ' Generate hangs off the operation grid; edit and delete hang off the control grid,
        ' because they need an existing NumControl.
        grdAvance.Actions.Add(TextoAccionGenerarControlProceso, New ActionProcedure(AddressOf GenerarControlProceso), ExpertisApp.GetIcon("gear_preferences.ico", Nothing))
        grdControlProceso.Actions.Add(TextoAccionEditarControlProceso, New ActionProcedure(AddressOf EditarControlProceso), ExpertisApp.GetIcon("gear_preferences.ico", Nothing))
        grdControlProceso.AddSeparator()
        grdControlProceso.Actions.Add(TextoAccionEliminarControlProceso, New ActionProcedure(AddressOf EliminarControlProceso), ExpertisApp.GetIcon("gear_delete.ico", Nothing))

    End Sub

    Private Sub GenerarControlProceso()

        Dim frmControlProceso As New frmControlPautaProceso

        With frmControlProceso
            ' A new control is built from the selected operation, flagged as new and dated today.
            .SetIDOrdenRuta = grdAvance.GetValue("IDOrdenRuta")
            .SetArticulo = txtArticulo.Text
            .SetRuta = txtRuta.Text & String.Empty
            .SetOperacion = grdAvance.GetValue("Secuencia") & " - " & grdAvance.GetValue("DescOperacion")
            .SetGenerarControl = True
            .SetFechaControl = Today

            .AbrirFormulario()

        End With

        ' Requery is invoked whatever the dialog returns, unlike the edit path, which invokes it
        ' only on OK.
        Requery.InvokeOnClick()

    End Sub

    Private Sub EditarControlProceso()

        Dim frmControlProceso As New frmControlPautaProceso

        With frmControlProceso
            ' IDOrdenRuta comes from the control row while the operation text comes from
            ' grdAvance. They agree because grdControlProceso only lists controls of the operation
            ' selected in grdAvance.
            .SetIDOrdenRuta = grdControlProceso.GetValue("IDOrdenRuta")
            .SetArticulo = txtArticulo.Text
            .SetRuta = txtRuta.Text & String.Empty
            .SetOperacion = grdAvance.GetValue("Secuencia") & " - " & grdAvance.GetValue("DescOperacion")

            .SetNumControl = grdControlProceso.GetValue("NumControl")
            .SetFechaControl = grdControlProceso.GetValue("FechaControl")

            If .AbrirFormulario = Windows.Forms.DialogResult.OK Then
                Requery.InvokeOnClick()
            End If

        End With

    End Sub

    Private Sub EliminarControlProceso()

        Dim strMessage As String
        ' Each | marks a slot that ParseFormatString fills, in order, with the control number, the
        ' short date ("d" format) and a line break.
        Dim msgConfirmation As String = "Se va a eliminar el control número | realizado el |.|¿Desea continuar?"

        strMessage = ParseFormatString(msgConfirmation, grdControlProceso.GetValue("NumControl"), CDate(grdControlProceso.GetValue("FechaControl")).ToString("d"), Environment.NewLine)
        If ExpertisApp.GenerateMessage(ExpertisApp.Traslate(strMessage), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' Only NumControl is passed to the delete task; the date in the message is only shown
            ' for confirmation.
            ExpertisApp.ExecuteTask(Of Integer)(New Task(Of Integer)(AddressOf OrdenRutaPauta.EliminarControlDeProceso), CInt(grdControlProceso.GetValue("NumControl")))
            Requery.InvokeOnClick()
        End If

    End Sub

#End Region

#Region "Auxiliar"

    Private Sub RecuperarDescripcionEstado()

        Dim intIndexTextoEstado As Integer

        ' Find returns -1 when the state code is not in the enum. In that case txtEstado keeps
        ' whatever text it already had.
        intIndexTextoEstado = mEstados.Find(CurrentRow("Estado"))
        If intIndexTextoEstado >= 0 Then
            txtEstado.Text = CStr(mEstados.Item(intIndexTextoEstado).Row("Text"))
        End If

    End Sub

    Private Sub RecuperarDatosControlProceso()

        Dim ofRuta As DataRow
        Dim filRuta As New Filter(FilterUnionOperator.Or)

        ' The filter ORs one equality per operation row. For example, operations 10, 11 and 12
        ' give IDOrdenRuta = 10 OR 11 OR 12.
        If grdAvance.RowCount > 0 Then
            For Each ofRuta In CType(grdAvance.DataSource, DataTable).Rows
                filRuta.Add("IDOrdenRuta", FilterOperator.Equal, ofRuta("IDOrdenRuta"), FilterType.String)
            Next
        Else
            ' With no operations, a NoRowsFilterItem is added in place of the per-row conditions,
            ' so the filter is not left empty.
            filRuta.Add(New NoRowsFilterItem)
        End If
        ' The table holds the rows for every operation in grdAvance at navigation time.
        ' Later grid selections filter this table and do not query again.
        dtControlProceso = New DataEngine().Filter("vCTLCIControlPautaProceso", filRuta, Nothing, Nothing, False, False)

    End Sub

    Private Sub CargarDatosControlProceso()

        Dim filToShow As New Filter
        Dim filPremises As New Filter

        ' Conditions are built only for a selected control with both NumControl and FechaControl.
        ' Otherwise NoRowsFilterItem leaves both result grids bound to a view of no rows.
        If grdControlProceso.RowCount > 0 Then

            If grdControlProceso.Row <> -1 AndAlso _
                Length(grdControlProceso.GetValue("NumControl")) > 0 AndAlso _
                Length(grdControlProceso.GetValue("FechaControl")) > 0 Then

                ' TipoPauta restricts the rows to process-control rules, because the raw table is
                ' matched on key values only.
                filPremises.Add("TipoPauta", FilterOperator.Equal, enumTipoPautaCalidad.ControlPautaProceso, FilterType.Numeric)
                filPremises.Add(New NumberFilterItem("NumControl", FilterOperator.Equal, grdControlProceso.GetValue("NumControl")))
                filPremises.Add(New DateFilterItem("FechaControl", FilterOperator.Equal, grdControlProceso.GetValue("FechaControl")))

            Else
                filPremises.Add(New NoRowsFilterItem)
            End If
        Else
            filPremises.Add(New NoRowsFilterItem)
        End If

        ' The same premises are combined with Variables = False here and Variables = True below.
        ' Each control's rows are split between the two grids by that flag.
        filToShow.Add(filPremises)
        filToShow.Add("Variables", FilterOperator.Equal, False, FilterType.Boolean)

        grdAtributos.CancelData()
        ' The filter is composed into an ADO row-filter string, so the DataView filters the cached
        ' table in memory.
        grdAtributos.DataSource = New DataView(dtControlProceso, filToShow.Compose(New AdoFilterComposer), String.Empty, DataViewRowState.CurrentRows)

        ' Clear empties only filToShow; filPremises keeps its conditions and is added again.
        filToShow.Clear()
        filToShow.Add(filPremises)
        filToShow.Add("Variables", FilterOperator.Equal, True, FilterType.Boolean)

        grdVariables.CancelData()
        grdVariables.DataSource = New DataView(dtControlProceso, filToShow.Compose(New AdoFilterComposer), String.Empty, DataViewRowState.CurrentRows)

    End Sub

    Private Sub CargarDatosControlProcesoAgrupados()
        Dim aControlProcesoAgr As Object
        Dim items As Object
        Dim drNuevo As DataRow

        ' Cleared first so that controls of the previously selected operation do not remain. This
        ' call needs CrearDtControlProceso to have run at Load, or the table is Nothing.
        dtControlProcesoAgrupado.Clear()

        If Not dtControlProceso Is Nothing Then
            ' The null checks come first and short-circuit. Because of that, Field(Of Integer) and
            ' Field(Of DateTime) never read a null key. Only rows of the operation currently
            ' selected in grdAvance pass the Where clause.
            items = (From drControlProceso As DataRow In dtControlProceso
                         Where Not (drControlProceso.IsNull("IDOrdenRuta") OrElse _
                                    drControlProceso.IsNull("NumControl") OrElse _
                                    drControlProceso.IsNull("FechaControl")) AndAlso _
                                    drControlProceso("IDOrdenRuta") = grdAvance.GetValue("IDOrdenRuta")
                         Select IDOrdenRuta = drControlProceso.Field(Of Integer)("IDOrdenRuta"), _
                                     NumControl = drControlProceso.Field(Of Integer)("NumControl"), _
                                     FechaControl = drControlProceso.Field(Of DateTime)("FechaControl")).Distinct.ToList
            ' items is typed Object, so the property reads below are late-bound on the anonymous
            ' type.
            For Each aControlProcesoAgr In items
                drNuevo = dtControlProcesoAgrupado.NewRow
                drNuevo("IDOrdenRuta") = aControlProcesoAgr.IDOrdenRuta
                drNuevo("NumControl") = aControlProcesoAgr.NumControl
                drNuevo("FechaControl") = aControlProcesoAgr.FechaControl

                dtControlProcesoAgrupado.Rows.Add(drNuevo)
            Next
            ' The grid is rebound to the same table instance each time; only its rows change.
            grdControlProceso.DataSource = dtControlProcesoAgrupado
        Else
            grdControlProceso.DataSource = Nothing
        End If

    End Sub

    Private Sub CrearDtControlProceso()

        dtControlProcesoAgrupado = New DataTable
        ' Column types match the Field(Of ...) types projected in
        ' CargarDatosControlProcesoAgrupados.
        dtControlProcesoAgrupado.Columns.Add("IDOrdenRuta", GetType(System.Int32))
        dtControlProcesoAgrupado.Columns.Add("NumControl", GetType(System.Int32))
        dtControlProcesoAgrupado.Columns.Add("FechaControl", GetType(System.DateTime))

    End Sub

    Private Sub ManejoObservaciones(ByRef GridObv As Grid)
        Dim hitOrden As Janus.Windows.GridEX.GridArea
        Dim gridexColumn As Janus.Windows.GridEX.GridEXColumn
        Dim frmTextoObservaciones As CommonClasses.FormularioTexto
        Dim frmVarEnasayo As frmVariablesEnsayo

        With GridObv
            hitOrden = .HitTest()
            ' Only clicks that land on a data cell are handled; clicks elsewhere on the grid do
            ' nothing.
            If hitOrden = Janus.Windows.GridEX.GridArea.Cell AndAlso hitOrden <> Janus.Windows.GridEX.GridArea.RecordSelectorArea Then
                gridexColumn = .ColumnFromPoint

                If Not gridexColumn Is Nothing Then
                    Select Case gridexColumn.Key

                        Case "Texto"
                            frmTextoObservaciones = New CommonClasses.FormularioTexto
                            frmTextoObservaciones.Text = "Observaciones"
                            frmTextoObservaciones.SoloLectura = True
                            ' Concatenating String.Empty turns a null cell into an empty string
                            ' for the text box.
                            frmTextoObservaciones.Texto = .GetValue("Texto") & String.Empty
                            frmTextoObservaciones.ShowDialog()

                        Case "Ensayo"
                            ' The read-only test dialog needs both the rule line and the
                            ' characteristic, so it is skipped when either is empty.
                            If Length(.GetValue("IDLineaPautaOF")) > 0 AndAlso _
                               Length(.GetValue("IDCaracteristica")) > 0 Then

                                frmVarEnasayo = New frmVariablesEnsayo(.GetValue("IDLineaPautaOF"), .GetValue("IDCaracteristica"))
                                frmVarEnasayo.lblEspecificacion.Text = .GetValue("Especificacion") & String.Empty
                                frmVarEnasayo.SetSoloLectura = True
                                frmVarEnasayo.ShowDialog()
                            End If

                    End Select
                End If
            End If
        End With
    End Sub

#End Region

#Region "Manejadores de Eventos"

    Private Sub MntoProcesoCalidad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Data loading is skipped in the designer. CrearDtControlProceso must run here, before any
        ' navigation fills the grouped table.
        If Not Me.DesignMode Then
            Me.LoadEnums()
            Me.LoadDropDown()
            Me.LoadGridActions()
            Me.CrearDtControlProceso()
        End If

    End Sub

    Private Sub MntoProcesoCalidad_Navigated(ByVal sender As Object, ByVal e As NavigatedEventArgs) Handles MyBase.Navigated

        ' The order matters: the raw rows must be fetched before they are grouped for the selected
        ' operation.
        Me.RecuperarDescripcionEstado()
        Me.RecuperarDatosControlProceso()
        Me.CargarDatosControlProcesoAgrupados()

    End Sub

    Private Sub grdControlProceso_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdControlProceso.SelectionChanged

        ' Only re-filters the cached rows; no new query is made.
        Me.CargarDatosControlProceso()

    End Sub

    Private Sub grdAvance_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdAvance.SelectionChanged
        ' A different operation regroups the cached rows without querying again.
        Me.CargarDatosControlProcesoAgrupados()
    End Sub

    Private Sub grdAtributos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdAtributos.Click
        ' Both result grids share one click handler, so read-only observation and test dialogs
        ' open the same way from either grid.
        Me.ManejoObservaciones(grdAtributos)
    End Sub

    Private Sub grdVariables_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdVariables.Click
        Me.ManejoObservaciones(grdVariables)
    End Sub

#End Region
End Class
