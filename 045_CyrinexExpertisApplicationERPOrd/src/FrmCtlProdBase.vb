' Option Compare Text makes string comparisons in this code case-insensitive, including the column
' and search keys it checks. The form maintains production-control reports for manufacturing-order
' operations in the grxOFControl grid. On load it sets column defaults, adds the plant
' data-capture action and reads whether double stock units apply. The advanced-search handlers
' choose an order and an operation sequence. The chosen operation row is cached in mOperacion,
' which Secuencia reads and a Secuencia edit clears. Other handlers restrict edits once quantities
' are recorded, open the reject and doubtful dialogs, check report dates against the order and
' inventory, and show an info panel.
Option Compare Text

Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI

Public Class FrmCtlProdBase
    Inherits SimpleMnto

    Protected LOCK_ICONINDEX As Integer = 2

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' Operation row picked in the Secuencia advanced search. AdvSearchSelectionChanged sets it and
    ''' a change to the Secuencia cell clears it. While it is set, Secuencia takes IDOrdenRuta from
    ''' it instead of querying the order routes.
    ''' </summary>
    Protected mOperacion As System.Data.DataRow


#Region " Variables de Configuración de la Aplicación"

    ''' <summary>
    ''' Read from the parameters in LoadERPData. SettingDobleUnidad uses it to show or hide the
    ''' second good-quantity column QBuena2.
    ''' </summary>
    Protected mblnStkDobleUnidad As Boolean

#End Region

    ''' <summary>
    ''' Added as a form action on load. It only shows the plant data-capture dialog modally.
    ''' </summary>
    Protected Overridable Sub CapturaDatosPlanta()
        Dim frmDialogo As New frmRecogidaDatos
        frmDialogo.ShowDialog()
    End Sub

    ''' <summary>
    ''' First clears the operation fields of the current row and resets FactorProduccion to 1,
    ''' whichever branch runs later. Returns 0 when nothing resolves: no cached operation and no
    ''' order, no matching route, or the selection dialog is not confirmed. The method reads
    ''' IDOrdenRuta but does not write it back to the grid.
    ''' </summary>
    Protected Overridable Function Secuencia(ByVal value As Integer) As Integer
        Me.grxOFControl.SetValue("IDOperacion", Nothing)
        Me.grxOFControl.SetValue("IDCentro", Nothing)
        Me.grxOFControl.SetValue("FactorProduccion", 1)
        Me.grxOFControl.SetValue("IDUdProduccion", Nothing)
        Me.grxOFControl.SetValue("IDOrdenRuta", Nothing)

        Dim lngIDOrdenRuta As Integer
        ' Without a cached operation, it looks up route rows of the row's order that match the
        ' given sequence and are flagged for production control. One match gives its ID directly.
        ' Several matches, such as two routes at sequence 20, open frmDesgloseOperacion so the
        ' user picks one.
        If mOperacion Is Nothing AndAlso Length(Me.grxOFControl.GetValue("IDOrden")) > 0 Then
            Dim dfCondicion As New Filter
            With dfCondicion
                .Add("IDOrden", FilterOperator.Equal, Me.grxOFControl.GetValue("IDOrden"))
                .Add("Secuencia", FilterOperator.Equal, value)
                .Add("ControlProduccion", FilterOperator.Equal, True)
            End With
            Dim tEsteProceso As DataTable
            tEsteProceso = New OrdenRuta().Filter(dfCondicion)
            If tEsteProceso.Rows.Count > 0 Then
                If tEsteProceso.Rows.Count = 1 Then
                    lngIDOrdenRuta = tEsteProceso.Rows(0)("IDOrdenRuta")
                Else
                    Dim frmSel As New frmDesgloseOperacion
                    frmSel.Secuencia = value
                    frmSel.DataSource = tEsteProceso
                    If frmSel.ShowDialog = DialogResult.OK Then
                        lngIDOrdenRuta = frmSel.IDOrdenRuta
                    End If
                End If
            End If

        ElseIf Not mOperacion Is Nothing Then
            lngIDOrdenRuta = mOperacion("IDOrdenRuta")
        End If

        Return lngIDOrdenRuta
    End Function

    ''' <summary>
    ''' Skipped in design mode so the designer does not touch grid columns or query ERP parameters.
    ''' </summary>
    Protected Overridable Sub FrmCtlProdBase_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            Me.pnlInfo.Visible = False

            ' Establecer valores por defecto para las columnas
            Me.grxOFControl.Columns("QBuena").DefaultValue = 0
            Me.grxOFControl.Columns("QBuena2").DefaultValue = 0
            Me.grxOFControl.Columns("QBuenaUdProduccion").DefaultValue = 0
            Me.grxOFControl.Columns("QRechazada").DefaultValue = 0
            Me.grxOFControl.Columns("QRechazadaUdProduccion").DefaultValue = 0
            Me.grxOFControl.Columns("QDudosa").DefaultValue = 0
            Me.grxOFControl.Columns("QDudosaUdProduccion").DefaultValue = 0
            Me.grxOFControl.Columns("FactorProduccion").DefaultValue = 1
            ' The default hour is read from the parameters once, when the form loads, and not for
            ' each new row.
            Me.grxOFControl.Columns("IdHora").DefaultValue = New Parametro().HoraPred()
            Me.grxOFControl.Columns("THombre").DefaultValue = 0
            Me.grxOFControl.Columns("TMaquina").DefaultValue = 0
            Me.grxOFControl.Columns("FactorHombre").DefaultValue = 0
            Me.grxOFControl.Columns("NumeroMovimientos").DefaultValue = 0
            Me.grxOFControl.Columns("ControlOFCompleta").DefaultValue = 0

            ' Cargar las acciones del formulario
            Me.FormActions.Add("Captura de Datos en Planta", New ActionProcedure(AddressOf CapturaDatosPlanta))
            ' Cargar los datos del ERP
            LoadERPData()
        End If
    End Sub

    ''' <summary>
    ''' The flag must be read before SettingDobleUnidad runs, because that method only applies the
    ''' current value of mblnStkDobleUnidad.
    ''' </summary>
    Protected Overridable Sub LoadERPData()
        Dim objParametros As New Parametro

        ' Gestionar doble unidades de stock
        mblnStkDobleUnidad = objParametros.GestionDobleUnidad()
        SettingDobleUnidad()
    End Sub

    ''' <summary>
    ''' Adds fixed conditions to the advanced searches. The order search leaves out orders in state
    ''' Fabricada or Finalizada. The sequence search always keeps internal operations only.
    ''' </summary>
    Protected Overridable Sub grxOFControl_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles grxOFControl.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "NOrden"
                e.Filter.Add("Estado", FilterOperator.NotEqual, enumofEstado.Fabricada)
                e.Filter.Add("Estado", FilterOperator.NotEqual, enumofEstado.Finalizada)
            Case "Secuencia"
                ' With a numeric order, only that order's operations that are not split and are
                ' still pending production control are offered. Without an order, the IDOrden null
                ' filter limits the list to operations with no order.
                If IsNumeric(grxOFControl.GetValue("IDOrden")) Then
                    e.Filter.Add("IDOrden", FilterOperator.Equal, grxOFControl.GetValue("IDOrden"))
                    e.Filter.Add("Desglosado", FilterOperator.Equal, False)
                    e.Filter.Add("ControlProduccion", FilterOperator.Equal, enumrControlProduccion.Pendiente)
                Else
                    e.Filter.Add(New IsNullFilterItem("IDOrden"))
                End If
                e.Filter.Add("TipoOperacion", FilterOperator.Equal, enumtrTipoOperacion.Interna)
        End Select

    End Sub

    ''' <summary>
    ''' Only a single selected row is used; an empty or multiple selection leaves mOperacion and the
    ''' row unchanged. IDOrdenRuta is not copied here; Secuencia later reads it from the cached row.
    ''' </summary>
    Protected Overridable Sub grxOFControl_AdvSearchSelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchSelectionChangedEventArgs) Handles grxOFControl.AdvSearchSelectionChanged
        If e.Key = "Secuencia" Then
            If e.Selected IsNot Nothing AndAlso e.Selected.Rows.Count = 1 Then
                mOperacion = e.Selected.Rows(0)
                grxOFControl.Value("IDOperacion") = mOperacion("IDOperacion")
                grxOFControl.Value("IDCentro") = mOperacion("IDCentro")
                grxOFControl.Value("IDUDProduccion") = mOperacion("IDUDProduccion")
                grxOFControl.Value("DescOperacion") = mOperacion("DescOperacion")
            End If
        End If
    End Sub

    ' Invalidar los datos de la operación si modifica la Secuencia
    Protected Overridable Sub grxOFControl_CellValueChanged(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles grxOFControl.CellValueChanged
        ' Clearing the cache makes the next Secuencia call query the routes again, so the
        ' operation data follows the typed sequence.
        If e.Column.Key = "Secuencia" Then
            mOperacion = Nothing
        End If
    End Sub

    ''' <summary>
    ''' External operations make every cell read-only. For a row with no movements
    ''' (NumeroMovimientos null or 0), columns that have an advanced search get a combo button. If
    ''' the row already holds good, rejected or doubtful quantity, only the good-quantity columns
    ''' stay editable, as numeric fields, and all other cells are cancelled.
    ''' </summary>
    Protected Overridable Sub grxOFControl_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles grxOFControl.EditingCell
        ' Cancelar la edición de la cantidad a producir si la operación del proceso está planificada
        ' desde MRP y es externa
        If Nz(Me.grxOFControl.GetValue("TipoOperacion"), enumtrTipoOperacion.Interna) = enumtrTipoOperacion.Externa Then
            e.Cancel = True
            e.Column.ButtonStyle = ButtonStyle.NoButton
        Else
            If Nz(grxOFControl.Value("NumeroMovimientos"), 0) = 0 Then
                Dim columna As Cyrinex.Expertis.Engine.UI.AdvSearchColumn = Me.grxOFControl.AdvSearchColumns(e.Column.Key)
                If Not columna Is Nothing Then
                    e.Column.ButtonStyle = ButtonStyle.ButtonCombo
                End If
                If Me.grxOFControl.Row <> -1 Then
                    Dim tbOFControl As DataTable = grxOFControl.DataSource
                    ' Finds the saved, non-deleted data-source row with the same IDOFControl whose
                    ' QBuena was nonzero when loaded. For example, a report loaded with QBuena 5
                    ' and edited to 0 still locks every column except the quantities.
                    Dim drSelect As DataRow = tbOFControl.Rows.Cast(Of DataRow)().FirstOrDefault( _
                    Function(drOFControl As DataRow) (drOFControl.RowState <> DataRowState.Deleted AndAlso drOFControl.IsNull("IDOFControl") = False) _
                    AndAlso drOFControl("IDOFControl") = Nz(Me.grxOFControl.GetValue("IDOFControl"), 0) _
                    AndAlso drOFControl("QBuena", DataRowVersion.Original) <> 0)
                    If Me.grxOFControl.Value("QBuena") <> 0 Or Me.grxOFControl.Value("QRechazada") <> 0 _
                       Or Me.grxOFControl.Value("QDudosa") <> 0 Or drSelect IsNot Nothing Then
                        Select Case e.Column.Key
                            Case "QBuena", "QBuenaUdProduccion", "QBuena2"
                                e.Column.EditType = EditType.NumericEdit
                            Case Else
                                e.Column.ButtonStyle = ButtonStyle.NoButton
                                e.Cancel = True
                        End Select
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' HitTest and ColumnFromPoint use the current mouse position, so only clicks on a cell are
    ''' handled. The reject and doubtful columns open their bound dialogs on the current row only
    ''' when the form is in Edit state, the grid allows editing and the report is saved (numeric
    ''' IDOFControl). A confirmed dialog refreshes the record. Outside Edit state, a message asks
    ''' for the work report to be updated first.
    ''' </summary>
    Protected Overridable Sub grxOFControl_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grxOFControl.MouseDown
        Dim area As GridArea = Me.grxOFControl.HitTest()

        If area = GridArea.Cell Then
            Dim columna As GridEXColumn = Me.grxOFControl.ColumnFromPoint()

            If Not IsNothing(columna) Then
                Select Case columna.Key
                    Case "CtrlRechazo"
                        If RecordsState = Engine.UI.RecordsState.Edit Then
                            If grxOFControl.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True Then
                                If IsNumeric(grxOFControl.Value("IDOFControl")) Then
                                    Dim _FrmRechazos As New FrmRechazosBound()

                                    If _FrmRechazos.ShowDialog(Me.grxOFControl.GetRow) = DialogResult.OK Then
                                        GotoRecord(DataProviderActions.refresh)
                                    End If
                                End If
                            End If
                        Else
                            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("El parte de trabajo está pendiente de ser actualizado.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        End If
                    Case "CtrlDudosas"
                        If RecordsState = Engine.UI.RecordsState.Edit Then
                            If grxOFControl.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True Then
                                If IsNumeric(grxOFControl.Value("IDOFControl")) Then
                                    Dim _FrmDudosas As New frmDudosasBound()

                                    If _FrmDudosas.ShowDialog(Me.grxOFControl.GetRow) = DialogResult.OK Then
                                        GotoRecord(DataProviderActions.refresh)
                                    End If
                                End If
                            End If
                        Else
                            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("El parte de trabajo está pendiente de ser actualizado.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        End If
                    Case "Lock"
                        ' Lock opens form CIOFCTRLE with the route and order number, but only when
                        ' the report already has movements.
                        If grxOFControl.Value("NumeroMovimientos") > 0 Then
                            Dim _params As New Hashtable
                            _params("IDOrdenRuta") = grxOFControl.Value("IDOrdenRuta")
                            _params("NOrden") = grxOFControl.Value("NOrden")
                            ExpertisApp.OpenForm("CIOFCTRLE", , _params)
                        End If
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cancels a FechaInicio earlier than the order's start date. Otherwise it loads the
    ''' article/warehouse record of the order's article and warehouse. If that record has a
    ''' last-inventory date later than the new date, for example one day later, the user must
    ''' confirm, because the resulting movements will not affect stock; answering No cancels the
    ''' update.
    ''' </summary>
    Protected Overridable Sub grxOFControl_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles grxOFControl.UpdatingCell
        ' La fecha del parte no podrá ser inferior a la fecha de inicio de la OF
        If e.Column.Key = "FechaInicio" Then
            Dim tbOrdenFabricacion As DataTable = New Cyrinex.Expertis.Business.Produccion.OrdenFabricacion().SelOnPrimaryKey(grxOFControl.GetValue("IDOrden"))
            If Not tbOrdenFabricacion Is Nothing AndAlso tbOrdenFabricacion.Rows.Count > 0 Then
                If e.Value < tbOrdenFabricacion.Rows(0)("FechaInicio") Then
                    ExpertisApp.GenerateMessage("La fecha del parte no puede ser inferior a la fecha de inicio de la orden de fabricación.|Por favor, revise los datos.", MessageBoxButtons.OK, MessageBoxIcon.Warning, vbNewLine)
                    e.Cancel = True
                Else
                    Dim objFiltro As New Filter
                    objFiltro.Add("IDArticulo", FilterOperator.Equal, tbOrdenFabricacion.Rows(0)("IDArticulo"))
                    objFiltro.Add("IDAlmacen", FilterOperator.Equal, tbOrdenFabricacion.Rows(0)("IDAlmacen"))
                    Dim tbArticuloAlmacen As DataTable = New ArticuloAlmacen().Filter(objFiltro)
                    If Not tbArticuloAlmacen Is Nothing AndAlso tbArticuloAlmacen.Rows.Count > 0 Then
                        If Length(tbArticuloAlmacen.Rows(0)("FechaUltimoInventario")) > 0 Then
                            If e.Value < tbArticuloAlmacen.Rows(0)("FechaUltimoInventario") Then
                                If (ExpertisApp.GenerateMessage("La fecha introducida es inferior a la fecha del último inventario en el artículo/almacén de esta orden por lo que los movimientos que se generen no afectarán al stock.|¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbNewLine) = DialogResult.No) Then
                                    e.Cancel = True
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The panel is hidden first, so it stays hidden when there are no rows or no current row.
    ''' ControlInfo runs only when a row is current.
    ''' </summary>
    Protected Overridable Sub grxOFControl_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grxOFControl.SelectionChanged
        pnlInfo.Visible = False
        If grxOFControl.RowCount > 0 AndAlso grxOFControl.Row <> -1 Then
            ControlInfo()
        End If
    End Sub

    ''' <summary>
    ''' Only saved reports are checked; an unsaved row leaves the panel hidden. The view query looks
    ''' for structure lines of this report that are stock-managed, have nonzero quantity and have no
    ''' movement or movement line yet. The panel is shown if at least one such line exists.
    ''' </summary>
    Protected Overridable Sub ControlInfo()
        If Length(grxOFControl.Value("IDOFControl")) > 0 Then
            pnlInfo.Visible = False

            Dim objFiltro As New Filter
            objFiltro.Add(New IsNullFilterItem("IDMovimiento"))
            objFiltro.Add(New IsNullFilterItem("IDLineaMovimiento"))
            objFiltro.Add(New BooleanFilterItem("GestionStock", True))
            objFiltro.Add(New NumberFilterItem("IDOFControl", grxOFControl.Value("IDOFControl")))
            objFiltro.Add(New NumberFilterItem("QMovimiento", FilterOperator.NotEqual, 0))

            Dim tbEstructuras As DataTable = New DataEngine().Filter("vCTLCIOFControlEstructura", objFiltro, , , False, False)
            pnlInfo.Visible = tbEstructuras.Rows.Count > 0
        End If
    End Sub

    Protected Overridable Sub SettingDobleUnidad()
        ' The Contains check avoids an error on grids that do not define the QBuena2 column.
        If Me.grxOFControl.Columns.Contains("QBuena2") Then
            Me.grxOFControl.Columns("QBuena2").Visible = mblnStkDobleUnidad
        End If
    End Sub

End Class
