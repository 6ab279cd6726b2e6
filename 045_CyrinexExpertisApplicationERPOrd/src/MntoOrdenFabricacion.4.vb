' Part of the production order maintenance form: it locks or unlocks the header fields and the
' four grids according to the order state, sets up the origin lookup columns for each origin type,
' and wires the form's load, navigation, new-record and lookup events. On load, the warehouse
' management parameter is read before SettingForm uses it. After that, each navigation to a loaded
' record reapplies the locking, default values and location info. The three location handlers
' share mblnEsArticuloBodega to choose between deposit and warehouse-location lookups. Option
' Compare Text makes every string "=" here case-insensitive, including the report alias check and
' the location match in the lot selection.
Option Compare Text

Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.OrdenFabricacion.BE
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.DAConstants

Partial Public Class MntoOrdenFabricacion
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region "Enabled Controls"
    ''' <summary>
    ''' Sets one lock state for the header and the grids. An order is locked when its state is
    ''' Terminada, Cerrada or Iniciada, or when the operations grid holds any row not marked
    ''' deleted. For example, a Planificada order with two operation rows is locked, and one with
    ''' none stays editable. Locked means read-only fields, no add or edit in the grids, and no
    ''' lookup buttons, while the real end date stays enabled.
    ''' </summary>
    Protected Overridable Sub EstadoControles()
        Dim enabledCtrlState As Boolean
        Dim readOnlyCtrlState As Boolean
        Dim allowCtrlState As Janus.Windows.GridEX.InheritableBoolean
        Dim btnStyle As Janus.Windows.GridEX.ButtonStyle
        Dim lstOperacionesSeleccionadas As New List(Of DataRow)
        ' With no data source the list stays empty, so only the state decides the lock.
        If Not grxOperaciones.DataSource Is Nothing Then
            ' Rows deleted but not yet saved are skipped, so removing every operation unlocks the
            ' form before the save.
            lstOperacionesSeleccionadas = (From row As DataRow In DirectCast(grxOperaciones.DataSource, DataTable) Where row.RowState <> DataRowState.Deleted Select row).ToList()
        End If
        If cboEstado.Value = enumofEstado.Terminada OrElse cboEstado.Value = enumofEstado.Cerrada OrElse cboEstado.Value = enumofEstado.Iniciada OrElse lstOperacionesSeleccionadas.Count > 0 Then
            btnStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
            allowCtrlState = Janus.Windows.GridEX.InheritableBoolean.False
            readOnlyCtrlState = True
            enabledCtrlState = False
            TxtFechaFinReal.Enabled = True
        Else
            ' In the editable branch the real end date is cleared and disabled, so an unlocked
            ' order never keeps a real end date.
            TxtFechaFinReal.BindableValue = DBNull.Value
            btnStyle = Janus.Windows.GridEX.ButtonStyle.Image
            allowCtrlState = Janus.Windows.GridEX.InheritableBoolean.True
            readOnlyCtrlState = False
            enabledCtrlState = True
            TxtFechaFinReal.Enabled = False
        End If
        AdvIDRuta.ReadOnly = readOnlyCtrlState
        AdvIDTipoRuta.ReadOnly = readOnlyCtrlState
        AdvIDEstructura.ReadOnly = readOnlyCtrlState
        AdvIDTipoEstructura.ReadOnly = readOnlyCtrlState
        AdvIDAlmacen.ReadOnly = readOnlyCtrlState
        AdvIDCentroGestion.ReadOnly = readOnlyCtrlState
        cboPrioridad.ReadOnly = readOnlyCtrlState
        NtbQFabricar.ReadOnly = readOnlyCtrlState
        ClbFechaCreacion.ReadOnly = readOnlyCtrlState
        ClbFechaInicio.ReadOnly = readOnlyCtrlState
        ClbFechaFin.ReadOnly = readOnlyCtrlState
        TxtFechaInicioReal.ReadOnly = readOnlyCtrlState
        TxtTexto.ReadOnly = readOnlyCtrlState
        ChkReproceso.Enabled = enabledCtrlState
        With grxMateriales
            .AllowAddNew = allowCtrlState
            .AllowEdit = allowCtrlState
            ' Delete permission ignores the lock and depends only on state: the double negation
            ' allows deleting only when Estado is Planificada. A Planificada order with operations
            ' therefore cannot add or edit rows but can still delete them. The same rule is
            ' repeated for the other three grids.
            .AllowDelete = IIf(Not cboEstado.Value <> enumofEstado.Planificada, Janus.Windows.GridEX.InheritableBoolean.True, Janus.Windows.GridEX.InheritableBoolean.False)
            .Columns.Item("IDComponente").ButtonStyle = btnStyle
            .Columns.Item("IDAlmacen").ButtonStyle = btnStyle
            .Columns.Item("IDUDMedidaProduccion").ButtonStyle = btnStyle
        End With
        With grxOperaciones
            .AllowAddNew = allowCtrlState
            .AllowEdit = allowCtrlState
            .AllowDelete = IIf(Not cboEstado.Value <> enumofEstado.Planificada, Janus.Windows.GridEX.InheritableBoolean.True, Janus.Windows.GridEX.InheritableBoolean.False)
            .Columns.Item("IDOperacion").ButtonStyle = btnStyle
            .Columns.Item("IDCentro").ButtonStyle = btnStyle
            .Columns.Item("Centros").ButtonStyle = btnStyle
            .Columns.Item("IDCausa").ButtonStyle = btnStyle
            .Columns.Item("IDCuenta").ButtonStyle = btnStyle
            .Columns.Item("IDDocumentoEspecificacion").ButtonStyle = btnStyle
        End With
        With grxUtillaje
            .AllowAddNew = allowCtrlState
            .AllowEdit = allowCtrlState
            .AllowDelete = IIf(Not cboEstado.Value <> enumofEstado.Planificada, Janus.Windows.GridEX.InheritableBoolean.True, Janus.Windows.GridEX.InheritableBoolean.False)
            .Columns.Item("IDUtillaje").ButtonStyle = btnStyle
            .Columns.Item("IDAlmacen").ButtonStyle = btnStyle
        End With
        With grxOrigenes
            .AllowAddNew = allowCtrlState
            .AllowEdit = allowCtrlState
            .AllowDelete = IIf(Not cboEstado.Value <> enumofEstado.Planificada, Janus.Windows.GridEX.InheritableBoolean.True, Janus.Windows.GridEX.InheritableBoolean.False)
            .Columns.Item("NOrigen").ButtonStyle = btnStyle
            .Columns.Item("IDOrigen").ButtonStyle = btnStyle
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the origin grid's lookups for the current row's TipoOrigen. Both columns are first
    ''' reset to editable text with a button. Then search 0 points to the origin's header entity and
    ''' search 1 to its line entity. A null or Nothing type leaves the columns as they were.
    ''' </summary>
    Protected Overridable Sub ActualizarAdvSearchOrigenes()
        With Me.grxOrigenes
            If Not IsDBNull(.GetValue("TipoOrigen")) AndAlso Not .GetValue("TipoOrigen") Is Nothing Then
                .Columns("IDOrigen").EditType = Janus.Windows.GridEX.EditType.TextBox
                .Columns("NOrigen").EditType = Janus.Windows.GridEX.EditType.TextBox
                .Columns("IDOrigen").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Image
                .Columns("NOrigen").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Image

                ' An origin type not listed here keeps whatever entities the previous row
                ' configured, with both columns editable.
                Select Case CType(.GetValue("TipoOrigen"), ETipoSolicitudTransferencia)
                    Case ETipoSolicitudTransferencia.PEDIDODEVENTA
                        .AdvSearchColumns(0).EntityName = "PedidoVentaCabecera"
                        .AdvSearchColumns(0).SelectedField = "NPedido"
                        .AdvSearchColumns(0).ViewName = String.Empty

                        .AdvSearchColumns(1).EntityName = "PedidoVentaLinea"
                        .AdvSearchColumns(1).SelectedField = "IDLineaPedido"
                        .AdvSearchColumns(1).ViewName = "advPedidoVentaLinea"

                    ' An order or warehouse origin has no line level, so IDOrigen becomes
                    ' non-editable without a button and only search 0 is set.
                    Case ETipoSolicitudTransferencia.ORDENFABRICACION
                        .AdvSearchColumns(0).EntityName = "OrdenFabricacion"
                        .AdvSearchColumns(0).SelectedField = "NOrden"
                        .AdvSearchColumns(0).ViewName = String.Empty
                        .Columns("IDOrigen").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                        .Columns("IDOrigen").EditType = Janus.Windows.GridEX.EditType.NoEdit

                    Case ETipoSolicitudTransferencia.OBRA
                        .AdvSearchColumns(0).EntityName = "ObraCabecera"
                        .AdvSearchColumns(0).SelectedField = "NObra"
                        .AdvSearchColumns(0).ViewName = String.Empty
                        .AdvSearchColumns(1).EntityName = "ObraMaterial"
                        .AdvSearchColumns(1).SelectedField = "IDLineaMaterial"
                        .AdvSearchColumns(1).ViewName = "advObraMaterial"

                    Case ETipoSolicitudTransferencia.OT
                        .AdvSearchColumns(0).EntityName = "MntoOT"
                        .AdvSearchColumns(0).SelectedField = "NROT"
                        .AdvSearchColumns(0).ViewName = String.Empty

                        .AdvSearchColumns(1).EntityName = "MntoOTPrevLinea"
                        .AdvSearchColumns(1).SelectedField = "IDMntoOTPrev"
                        .AdvSearchColumns(1).ViewName = String.Empty

                    Case ETipoSolicitudTransferencia.PROGRAMA
                        .AdvSearchColumns(0).EntityName = "ProgramaCabecera"
                        .AdvSearchColumns(0).SelectedField = "IDPrograma"
                        .AdvSearchColumns(0).ViewName = String.Empty

                        .AdvSearchColumns(1).EntityName = "ProgramaLinea"
                        .AdvSearchColumns(1).SelectedField = "IDLineaPrograma"
                        .AdvSearchColumns(1).ViewName = String.Empty

                    Case ETipoSolicitudTransferencia.PREVISION
                        .AdvSearchColumns(0).EntityName = "PrevisionCabecera"
                        .AdvSearchColumns(0).SelectedField = "IDPrevision"
                        .AdvSearchColumns(0).ViewName = String.Empty

                        .AdvSearchColumns(1).EntityName = "PrevisionLinea"
                        .AdvSearchColumns(1).SelectedField = "IDLineaPrevision"
                        .AdvSearchColumns(1).ViewName = String.Empty

                    Case ETipoSolicitudTransferencia.ALMACEN
                        .AdvSearchColumns(0).EntityName = "Almacen"
                        .AdvSearchColumns(0).SelectedField = "IDAlmacen"
                        .AdvSearchColumns(0).ViewName = String.Empty
                        .Columns("IDOrigen").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                        .Columns("IDOrigen").EditType = Janus.Windows.GridEX.EditType.NoEdit

                    Case ETipoSolicitudTransferencia.SOLICITUDDETRANSFERENCIA

                        .AdvSearchColumns(0).EntityName = "SolicitudTransferenciaCabecera"
                        .AdvSearchColumns(0).SelectedField = "NSolicitud"
                        .AdvSearchColumns(0).ViewName = String.Empty
                        .AdvSearchColumns(1).EntityName = "SolicitudTransferenciaLinea"
                        .AdvSearchColumns(1).SelectedField = "IDSolicitudLinea"
                        .AdvSearchColumns(1).ViewName = String.Empty
                End Select
            End If
        End With
    End Sub
#End Region

#Region "Parameters"

    ''' <summary>
    ''' Stores the warehouse management parameter in mGestionBodega. It must run before SettingForm,
    ''' which reads that field.
    ''' </summary>
    Protected Overridable Sub LoadERPData()
        mGestionBodega = New Parametro().GestionBodegas()
    End Sub

    Protected Overridable Sub SettingForm()
        ' The warehouse operations tab is shown only when warehouse management is on.
        TabPageOperacionesBdg.TabVisible = mGestionBodega
    End Sub

#End Region

    Protected Overridable Sub MntoOrdenFabricacion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The designer also raises Load, so the guard keeps lookups and parameter reads from
        ' running at design time.
        If Not Me.DesignMode Then
            mCentros = New AdvancedSearch()
            mCentros.EntityName = "Centro"

            ' Takes image index 3 from the operations grid's ImageList, so that list needs at
            ' least four images.
            grxOperaciones.Columns.Item("Centros").ButtonImage = grxOperaciones.ImageList.Images(3)
            ' The order matters: LoadERPData fills mGestionBodega before SettingForm applies it.
            LoadERPData()
            LoadEnums()
            LoadToolbarActions()
            LoadGridActions()
            SettingForm()
        End If
    End Sub

    Protected Overridable Sub MntoOrdenFabricacion_Navigated(ByVal sender As Object, ByVal e As Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        ' Handled only once a record is loaded. An existing order cannot change its number or
        ' article from here; RecordAdded unlocks both for new records.
        If Me.RecordsState = Engine.UI.RecordsState.DataLoaded Then
            ctbNOrden.ReadOnly = True
            advArticulo.ReadOnly = True

            ActiveExecuteActions()
            EstadoControles()
            LoadDefaultValues()
            CargarOFOrigen()
            LoadInfoUbicacion()
        End If
    End Sub

    Protected Overridable Sub MntoOrdenFabricacion_SetReportExportOptions(ByVal sender As Object, ByVal e As Engine.UI.ReportExportOptionsEventArgs) Handles Me.SetReportExportOptions
        ' Only for the IMOF report. Printing it offers to move the order to Lanzada if it is not
        ' there yet.
        If e.Alias = "IMOF" Then
            If Me.CurrentRow("Estado") <> enumofEstado.Lanzada Then
                If ExpertisApp.GenerateMessage("¿Desea cambiar el Estado de la OF a Lanzada?.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    Me.CurrentRow("Estado") = enumofEstado.Lanzada
                    ' The new state is saved right away, and the form then repositions on the
                    ' current record so the displayed data and the locks are reloaded.
                    Me.UpdateData(True)
                    Me.GotoRecord(DataProviderActions.XMoveCurrent, Nothing, Nothing)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A new record is evaluated for locking first, then its number and article are opened for
    ''' entry and focus goes to the article.
    ''' </summary>
    Protected Overridable Sub MntoOrdenFabricacion_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordAdded
        EstadoControles()
        ctbNOrden.ReadOnly = False
        CargarOFOrigen()
        advArticulo.ReadOnly = False
        Me.advArticulo.Focus()
    End Sub

    Protected Overridable Sub MntoOrdenFabricacion_BusinessCalling(ByVal sender As System.Object, ByVal e As Engine.UI.BusinessCallingEventArgs) Handles Me.BusinessCalling
        Select Case e.EntityName
            ' Material business calls receive the whole header row as context. QFabricar is
            ' overwritten with the value now in the quantity box, so the logic works with the
            ' quantity on screen.
            Case grxMateriales.EntityName
                e.Data.Context = New BusinessData(Me.CurrentRow)
                e.Data.Context("QFabricar") = Me.NtbQFabricar.Value
        End Select
    End Sub

    Protected Overridable Sub MntoOrdenFabricacion_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordUpdated
        ' After a save the article is locked again, matching the behaviour on navigation.
        advArticulo.ReadOnly = True
    End Sub

    ''' <summary>
    ''' Routes are filtered by the chosen article. With no article, only routes whose IDArticulo is
    ''' null are listed.
    ''' </summary>
    Protected Overridable Sub AdvIDRuta_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDRuta.SetPredefinedFilter
        If Length(advArticulo.Value) > 0 Then
            e.Filter.Add(New StringFilterItem("IDArticulo", advArticulo.Value))
        Else
            e.Filter.Add(New IsNullFilterItem("IDArticulo"))
        End If
    End Sub

    ''' <summary>
    ''' Structures use the same article filter as routes.
    ''' </summary>
    Protected Overridable Sub AdvIDEstructura_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDEstructura.SetPredefinedFilter
        If Length(advArticulo.Value) > 0 Then
            e.Filter.Add(New StringFilterItem("IDArticulo", advArticulo.Value))
        Else
            e.Filter.Add(New IsNullFilterItem("IDArticulo"))
        End If
    End Sub

    ''' <summary>
    ''' Warehouses use the same article filter as well.
    ''' </summary>
    Protected Overridable Sub AdvIDAlmacen_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDAlmacen.SetPredefinedFilter
        If Length(advArticulo.Value) > 0 Then
            e.Filter.Add(New StringFilterItem("IDArticulo", advArticulo.Value))
        Else
            e.Filter.Add(New IsNullFilterItem("IDArticulo"))
        End If
    End Sub

    Private Sub advArticulo_OpenningAdvSearch(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles advArticulo.OpenningAdvSearch
        ' Stops the lookup from opening while the article is read-only, so a locked article cannot
        ' be replaced by a search result.
        e.Cancel = advArticulo.ReadOnly
    End Sub

    Protected Overridable Sub advArticulo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles advArticulo.Validated
        LoadInfoUbicacion()
    End Sub

    ''' <summary>
    ''' A fresh search is built on each click. Its entity follows mblnEsArticuloBodega: deposits for
    ''' warehouse-managed articles, warehouse locations otherwise.
    ''' </summary>
    Protected Overridable Sub txtIDUbicacion_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIDUbicacion.ButtonClick
        madvUbicacion = New AdvancedSearch()
        If mblnEsArticuloBodega Then
            madvUbicacion.EntityName = "BdgDeposito"
        Else
            madvUbicacion.EntityName = "AlmacenUbicacion"
        End If

        madvUbicacion.Open()
    End Sub

    ''' <summary>
    ''' Only the first selected row is used. The column read must match the entity chosen at open,
    ''' so the flag must not change while the search is open.
    ''' </summary>
    Protected Overridable Sub madvUbicacion_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles madvUbicacion.SelectionChanged
        If mblnEsArticuloBodega Then
            txtIDUbicacion.Text = e.Selected.Rows(0)("IDDeposito")
        Else
            txtIDUbicacion.Text = e.Selected.Rows(0)("IDUbicacion")
        End If
    End Sub

    ''' <summary>
    ''' The Select compares the flag with True: deposit searches get no filter, and location
    ''' searches are limited to the current order's IDAlmacen.
    ''' </summary>
    Protected Overridable Sub AdvUbicacion_SetPredefinedFilter(ByVal sender As System.Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles madvUbicacion.SetPredefinedFilter
        Dim blnEsBodega As Boolean = True
        Select Case mblnEsArticuloBodega
            Case blnEsBodega
            Case Else
                e.Filter.Add("IDAlmacen", FilterOperator.Equal, CurrentRow("IDAlmacen"))
        End Select
    End Sub

#Region " Métodos privados "
    ''' <summary>
    ''' A click on an AbrirDetalleLotes cell opens the lot detail form for that material line, but
    ''' only if the line has an IDOrdenEstructura. Any open instance is closed first so the form
    ''' starts again with the new parameters. Sequence and component are passed only when they are
    ''' non-empty.
    ''' </summary>
    Private Sub grxMateriales_Click(ByVal sender As Object, ByVal e As EventArgs) Handles grxMateriales.Click
        With grxMateriales
            Select Case .HitTest()
                Case Janus.Windows.GridEX.GridArea.Cell
                    Dim col As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint()
                    If Not IsNothing(col) Then
                        Select Case col.Key
                            Case "AbrirDetalleLotes"
                                If Length(.Value("IDOrdenEstructura")) > 0 Then
                                    If ExpertisApp.IsFormOpen("CIOFESTLOT") Then
                                        ExpertisApp.CloseForm("CIOFESTLOT")
                                    End If
                                    Dim dtsParam As New Hashtable
                                    dtsParam("IDOrden") = CurrentRow("IDOrden")
                                    dtsParam("NOrden") = CurrentRow("NOrden")
                                    If Length(.Value("Secuencia")) > 0 Then dtsParam("Secuencia") = .Value("Secuencia")
                                    If Length(.Value("IDComponente")) > 0 Then dtsParam("IDComponente") = .Value("IDComponente")
                                    ExpertisApp.OpenForm("CIOFESTLOT", , dtsParam)
                                End If
                        End Select
                    End If
            End Select
        End With
    End Sub

    Protected Overridable Sub grxMateriales_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles grxMateriales.CellUpdated
        Select Case e.Column.Key
            Case "Lote"
                ' Clearing the lot also clears its location, so a material line never keeps a
                ' location without a lot.
                If Length(grxMateriales.Value("Lote")) = 0 Then
                    grxMateriales.Value("Ubicacion") = DBNull.Value
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Choosing one lot copies that lot's location. Choosing several keeps the current location
    ''' only if at least one selected lot has it, and clears it otherwise. For example, with current
    ''' "A1" and lots at "B2" and "C3" it is cleared, but a lot at "a1" keeps it because the match
    ''' ignores case. An empty current location is left as it is.
    ''' </summary>
    Protected Overridable Sub grxMateriales_AdvSearchSelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchSelectionChangedEventArgs) Handles grxMateriales.AdvSearchSelectionChanged
        Select Case e.Key
            Case "Lote"
                If e.Selected.Rows.Count = 1 Then
                    grxMateriales.Value("Ubicacion") = e.Selected.Rows(0)("Ubicacion")
                ElseIf e.Selected.Rows.Count > 1 Then
                    Dim strUbicacion As String = grxMateriales.Value("Ubicacion") & String.Empty
                    If Length(strUbicacion) > 0 Then
                        Dim lstRows As List(Of DataRow) = (From dr As DataRow In e.Selected Where dr.Item("Ubicacion") & String.Empty = strUbicacion Select dr).ToList()
                        If lstRows Is Nothing OrElse lstRows.Count = 0 Then
                            grxMateriales.Value("Ubicacion") = DBNull.Value
                        End If
                    End If
                End If
        End Select
    End Sub
#End Region

End Class
