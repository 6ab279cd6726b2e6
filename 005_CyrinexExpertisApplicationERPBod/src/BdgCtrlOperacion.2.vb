' Adapts a shared operation-editing user control to one of two operation classes, Previsto or
' Planificado, choosing per class the entities, views, key columns and check-box fields used by
' the header and the grids. ClaseOperacion drives everything: the Field* properties turn it into
' column names, SettingEntidades points the grids at entities and views,
' SettingLayoutGridsPorClaseOperacion shows or hides grid columns, and BindingCabecera ties the
' header controls to data. Header data comes either from a DataTable passed through CurrentData
' and bound directly, or from the parent form passed through FormularioPadre and bound once
' through its TryDataBinding. Setting CurrentData hooks column-change events, makes row 0 the
' current row and rebinds, so ClaseOperacion must already hold its final value by then.
Option Compare Text

Imports System.ComponentModel
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class BdgCtrlOperacion
    Inherits System.Windows.Forms.UserControl

#Region "Properties & Events"

#Region "Form Properties"

    ''' <summary>
    ''' Parent form that, when set, becomes the binding source in BindingCabecera instead of
    ''' CurrentData; the setter only stores the reference and does not rebind.
    ''' </summary>
    Protected WithEvents mFormularioPadre As FormBase
    <Category("Expertis")> _
    Public Property FormularioPadre() As FormBase
        Get
            Return mFormularioPadre
        End Get
        Set(ByVal Value As FormBase)
            mFormularioPadre = Value
        End Set
    End Property

    ''' <summary>
    ''' Row being edited; CurrentDataColumnChanging and CurrentDataColumnChanged open and close
    ''' edits on it, not on whichever row raised the change.
    ''' </summary>
    Protected WithEvents mCurrentRow As DataRow
    <Category("ExpertisSetting")> _
    Public Property CurrentRow() As DataRow
        Get
            Return Me.mCurrentRow
        End Get
        Set(ByVal Value As DataRow)
            ' In design mode, or when Value is Nothing, the setter leaves the current row
            ' unchanged, so it cannot be cleared through this property.
            If Not Me.DesignMode Then
                If Not Value Is Nothing Then
                    Me.mCurrentRow = Value
                    ' Adopts the row's table only when no table is held yet; a row from another
                    ' table never replaces an existing CurrentData.
                    If Me.mCurrentData Is Nothing Then Me.mCurrentData = Me.mCurrentRow.Table
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Header table; assigning it hooks change events, selects the first row and rebinds the header
    ''' controls.
    ''' </summary>
    Protected WithEvents mCurrentData As DataTable
    <Category("ExpertisSetting")> _
    Public Property CurrentData() As DataTable
        Get
            Return Me.mCurrentData
        End Get
        Set(ByVal Value As DataTable)
            If Not Me.DesignMode Then
                If Not Value Is Nothing Then
                    ' Previsto binds ulblOperacionComplementaria to "NOperacion" while its own key
                    ' is "NOperacionPlan", so the column is added as a String when the table lacks
                    ' it; without it, adding the binding would fail because the data member is not
                    ' found.
                    If Me.ClaseOperacion = BdgClaseOperacion.Previsto Then
                        If Not Value.Columns.Contains("NOperacion") Then Value.Columns.Add("NOperacion", GetType(System.String))
                    End If

                    ' Detaches from the previous table first so that events from an old table stop
                    ' reaching this control and the new table gets only one subscription per
                    ' handler.
                    If Me.mCurrentData IsNot Nothing Then
                        RemoveHandler Me.mCurrentData.ColumnChanging, AddressOf Me.CurrentDataColumnChanging
                        RemoveHandler Me.mCurrentData.ColumnChanged, AddressOf Me.CurrentDataColumnChanged
                    End If
                    Me.mCurrentData = Value

                    ' Each assignment re-subscribes both handlers; this is also how they come back
                    ' after the handlers have removed themselves on the first change.
                    AddHandler Me.mCurrentData.ColumnChanging, AddressOf Me.CurrentDataColumnChanging
                    AddHandler Me.mCurrentData.ColumnChanged, AddressOf Me.CurrentDataColumnChanged

                    ' Goes through the CurrentRow setter, which keeps mCurrentData because it is
                    ' already set; an empty table leaves the previous current row in place.
                    If Me.mCurrentData IsNot Nothing AndAlso Me.mCurrentData.Rows.Count > 0 Then Me.CurrentRow = Me.mCurrentData.Rows(0)
                    ' Rebinds on every assignment; with no parent form, AddBinding clears and
                    ' rebuilds each control's bindings against the new table.
                    Me.BindingCabecera()

                    ' Resets the once-only flag whenever there is no parent form, so a parent form
                    ' assigned later will get its bindings created on the next BindingCabecera
                    ' call.
                    If Me.mFormularioPadre Is Nothing Then Me.mblnMakeBinding = False
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Opens an edit on mCurrentRow, not on the row that raised the event. If no current row is
    ''' set, the row that raised the event becomes the current row.
    ''' </summary>
    Protected Overridable Sub CurrentDataColumnChanging(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs)
        ' Unsubscribes itself from the sending table, so only the first column change after
        ' CurrentData is assigned starts an edit; later changes pass without reaching this
        ' handler.
        RemoveHandler DirectCast(sender, DataTable).ColumnChanging, AddressOf Me.CurrentDataColumnChanging
        ' Falls back to the changing row only when no current row exists, for example when
        ' CurrentData was assigned an empty table.
        If Me.mCurrentRow Is Nothing Then Me.mCurrentRow = e.Row
        Me.mCurrentRow.BeginEdit()
    End Sub
    Protected Overridable Sub CurrentDataColumnChanged(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs)
        ' Like the Changing handler, this detaches on its first call, so
        ' RegistroCabeceraModificado is notified once per CurrentData assignment.
        RemoveHandler DirectCast(sender, DataTable).ColumnChanged, AddressOf Me.CurrentDataColumnChanged
        ' Depends on the Changing handler, or the setters, having already set mCurrentRow; it
        ' commits the edit before the hook sees the change.
        Me.mCurrentRow.EndEdit()
        Me.RegistroCabeceraModificado(e.Column.ColumnName)
    End Sub
    ''' <summary>
    ''' Empty hook that derived controls override to react to the header column named by ColumnName
    ''' after its edit has been committed.
    ''' </summary>
    Protected Overridable Sub RegistroCabeceraModificado(ByVal ColumnName As String)
    End Sub

#End Region

#Region "Operation Properties"
    ''' <summary>
    ''' Setting the class only stores it; layout, entities and bindings follow it only when
    ''' ConfigurarControlPorTipoOperacion or BindingCabecera run, or when CurrentData is assigned.
    ''' </summary>
    <Category("Expertis")> _
    Public Property ClaseOperacion() As BdgClaseOperacion
        Get
            Return Me.mClaseOperacion
        End Get
        Set(ByVal Value As BdgClaseOperacion)
            Me.mClaseOperacion = Value
        End Set
    End Property

    <Category("ExpertisSetting")> _
    Public Property IDTipoOperacion() As String
        Get
            ' Concatenating String.Empty turns a Nothing value into an empty string, so callers
            ' always get a non-null string.
            Return Me.AdvIDTipoOperacion.Value & String.Empty
        End Get
        Set(ByVal Value As String)
            Me.AdvIDTipoOperacion.Value = Value
        End Set
    End Property

    <Category("ExpertisSetting")> _
   Public Property FechaOperacion() As Date
        Get
            ' When the calendar holds no value, CDate(Nothing) supplies the default Date as the
            ' fallback handed to Nz.
            Return Nz(Me.ClbFecha.Value, CDate(Nothing))
        End Get
        Set(ByVal Value As Date)
            Me.ClbFecha.Value = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter replaces the grid field itself, so later calls to SettingEntidadesDatosCabecera
    ''' and SettingLayoutGridsPorClaseOperacion configure the grid assigned here.
    ''' </summary>
    <Category("ExpertisSetting")> _
    Public Property GridOrigen() As Engine.UI.Grid
        Get
            Return Me.GrdOperacionOrigen
        End Get
        Set(ByVal value As Engine.UI.Grid)
            GrdOperacionOrigen = value
        End Set
    End Property

    <Category("ExpertisSetting")> _
    Public Property GridDestino() As Engine.UI.Grid
        Get
            Return Me.GrdOperacionDestino
        End Get
        Set(ByVal value As Engine.UI.Grid)
            GrdOperacionDestino = value
        End Set
    End Property
#End Region

#End Region

#Region "Methods"

    ''' <summary>
    ''' Adjusts the header frame and tabs to the class and then assigns grid entities; for a class
    ''' other than the two handled, only SettingEntidades runs, and it assigns nothing either.
    ''' </summary>
    Protected Overridable Sub ConfigurarControlPorTipoOperacion()
        If Not Me.DesignMode Then
            ' Previsto hides the Analisis tab and shows the state panel; Planificado does the
            ' reverse; both hide FraGeneradoDesdeAV and retitle the frame with a translated
            ' caption.
            Select Case Me.mClaseOperacion
                Case BdgClaseOperacion.Previsto
                    Me.TbcLineasDestino.TabPages("Analisis").TabVisible = False

                    Me.pnlEstado.Visible = True
                    Me.FraGeneradoDesdeAV.Visible = False

                    Me.FraOperacionComplementaria.Text = ExpertisApp.Traslate("Operación Bodega")

                Case BdgClaseOperacion.Planificado
                    Me.TbcLineasDestino.TabPages("Analisis").TabVisible = True

                    Me.pnlEstado.Visible = False
                    Me.FraGeneradoDesdeAV.Visible = False

                    Me.FraOperacionComplementaria.Text = ExpertisApp.Traslate("Operación Planificada Bodega")

            End Select

            ' Entity setup has to follow the class choice because every grid's entity, view and
            ' key fields are read from mClaseOperacion.
            SettingEntidades()
        End If
    End Sub
    ''' <summary>
    ''' Shows, hides or retypes grid columns by name for the current class; every named column and
    ''' the ArticuloVino drop-down must already exist in the grid layouts.
    ''' </summary>
    Protected Overridable Sub SettingLayoutGridsPorClaseOperacion()
        If Not Me.DesignMode Then
            Select Case Me.mClaseOperacion
                Case BdgClaseOperacion.Previsto
                    Me.GrdOperacionOrigen.Columns("Capacidad").Visible = True

                    ' Previsto edits Lote as free text on both grids, while Planificado picks it
                    ' from a multi-column combo on the origin grid and a multi-column drop-down on
                    ' the destination grid; IDArticulo stays a text box in both classes.
                    Me.GrdOperacionOrigen.Columns("Lote").EditType = Janus.Windows.GridEX.EditType.TextBox
                    Me.GrdOperacionOrigen.Columns("IDArticulo").EditType = Janus.Windows.GridEX.EditType.TextBox

                    Me.GrdOperacionOrigen.Columns("ArticuloPresente").Visible = True
                    Me.GrdOperacionOrigen.Columns("Fecha").Visible = False

                    Me.GrdOperacionOrigen.DropDowns("ArticuloVino").Columns("IDEstadoVino").Visible = True
                    Me.GrdOperacionOrigen.DropDowns("ArticuloVino").Columns("NOperacion").Visible = True

                    '-->Destino
                    Me.GrdOperacionDestino.Columns("Lote").EditType = Janus.Windows.GridEX.EditType.TextBox

                    ' Previsto hides the hour column in both labour grids and the rate and
                    ' quantity columns in the centre grids; Planificado shows all four.
                    Me.GrdOperacionMOD.Columns("IDHora").Visible = False
                    Me.GrdOperacionVinoMOD.Columns("IDHora").Visible = False

                    Me.GrdOperacionCentro.Columns("Tasa").Visible = False
                    Me.GrdOperacionVinoCentro.Columns("Cantidad").Visible = False

                Case BdgClaseOperacion.Planificado
                    Me.GrdOperacionOrigen.Columns("Capacidad").Visible = False

                    Me.GrdOperacionOrigen.Columns("Lote").EditType = Janus.Windows.GridEX.EditType.MultiColumnCombo
                    Me.GrdOperacionOrigen.Columns("IDArticulo").EditType = Janus.Windows.GridEX.EditType.TextBox

                    Me.GrdOperacionOrigen.Columns("ArticuloPresente").Visible = False
                    Me.GrdOperacionOrigen.Columns("Fecha").Visible = True

                    Me.GrdOperacionOrigen.DropDowns("ArticuloVino").Columns("IDEstadoVino").Visible = False
                    Me.GrdOperacionOrigen.DropDowns("ArticuloVino").Columns("NOperacion").Visible = False


                    '-->Destino
                    Me.GrdOperacionDestino.Columns("Lote").EditType = Janus.Windows.GridEX.EditType.MultiColumnDropDown

                    '-->GridMOD
                    Me.GrdOperacionMOD.Columns("IDHora").Visible = True
                    Me.GrdOperacionVinoMOD.Columns("IDHora").Visible = True

                    '-->GridCentro
                    Me.GrdOperacionCentro.Columns("Tasa").Visible = True
                    Me.GrdOperacionVinoCentro.Columns("Cantidad").Visible = True

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Order matters only as a sequence of overridable steps: header grids first, then the per-line
    ''' hook, then the global imputation grids.
    ''' </summary>
    Protected Overridable Sub SettingEntidades()
        Me.SettingEntidadesDatosCabecera()

        SettingEntidadesGridsImputacionesVino()
        SettingEntidadesGridsImputacionesVinoGlobales()
    End Sub
    ''' <summary>
    ''' Points the origin and destination grids at the wine-line entity of the class, each with its
    ''' own origin or destination view.
    ''' </summary>
    Protected Overridable Sub SettingEntidadesDatosCabecera()
        Select Case Me.mClaseOperacion
            Case BdgClaseOperacion.Previsto
                GridOrigen.EntityName = OPERACION_PREVISTA.OperacionVino
                ' The same operation-number column serves as both primary and secondary field, so
                ' each grid is linked to the header by operation number: "NOperacionPlan" for
                ' Previsto, "NOperacion" for Planificado.
                GridOrigen.PrimaryDataFields = Me.FieldNOperacion
                GridOrigen.SecondaryDataFields = Me.FieldNOperacion
                GridOrigen.ViewName = OPERACION_PREVISTA.View_OperacionVinoOrigen

                GridDestino.EntityName = OPERACION_PREVISTA.OperacionVino
                GridDestino.PrimaryDataFields = Me.FieldNOperacion
                GridDestino.SecondaryDataFields = Me.FieldNOperacion
                GridDestino.ViewName = OPERACION_PREVISTA.View_OperacionVinoDestino

            Case BdgClaseOperacion.Planificado
                GridOrigen.EntityName = OPERACION_REAL.OperacionVino
                GridOrigen.PrimaryDataFields = Me.FieldNOperacion
                GridOrigen.SecondaryDataFields = Me.FieldNOperacion
                GridOrigen.ViewName = OPERACION_REAL.View_OperacionVinoOrigen

                GridDestino.EntityName = OPERACION_REAL.OperacionVino
                GridDestino.PrimaryDataFields = Me.FieldNOperacion
                GridDestino.SecondaryDataFields = Me.FieldNOperacion
                GridDestino.ViewName = OPERACION_REAL.View_OperacionVinoDestino

        End Select

    End Sub
    ''' <summary>
    ''' Empty hook for derived controls to configure the per-wine imputation grids; it runs between
    ''' the header grids and the global grids.
    ''' </summary>
    Protected Overridable Sub SettingEntidadesGridsImputacionesVino()

    End Sub
    ''' <summary>
    ''' Configures the four global imputation grids (material, labour, centre, miscellaneous) in the
    ''' same pattern, with only the entity and view changing between classes.
    ''' </summary>
    Protected Overridable Sub SettingEntidadesGridsImputacionesVinoGlobales()
        Select Case Me.mClaseOperacion
            Case BdgClaseOperacion.Previsto
                '-->Material
                Me.GrdOperacionMaterial.EntityName = OPERACION_PREVISTA.OperacionMaterial
                Me.GrdOperacionMaterial.PrimaryDataFields = Me.FieldNOperacion
                Me.GrdOperacionMaterial.SecondaryDataFields = Me.FieldNOperacion
                Me.GrdOperacionMaterial.ViewName = OPERACION_PREVISTA.View_OperacionMaterial

                '-->MOD
                Me.GrdOperacionMOD.EntityName = OPERACION_PREVISTA.OperacionMOD
                Me.GrdOperacionMOD.PrimaryDataFields = Me.FieldNOperacion
                Me.GrdOperacionMOD.SecondaryDataFields = Me.FieldNOperacion
                Me.GrdOperacionMOD.ViewName = OPERACION_PREVISTA.View_OperacionMOD

                '-->Centro
                Me.GrdOperacionCentro.EntityName = OPERACION_PREVISTA.OperacionCentro
                Me.GrdOperacionCentro.PrimaryDataFields = Me.FieldNOperacion
                Me.GrdOperacionCentro.SecondaryDataFields = Me.FieldNOperacion
                Me.GrdOperacionCentro.ViewName = OPERACION_PREVISTA.View_OperacionCentro

                '-->Varios
                Me.GrdOperacionVarios.EntityName = OPERACION_PREVISTA.OperacionVarios
                Me.GrdOperacionVarios.PrimaryDataFields = Me.FieldNOperacion
                Me.GrdOperacionVarios.SecondaryDataFields = Me.FieldNOperacion
                Me.GrdOperacionVarios.ViewName = OPERACION_PREVISTA.View_OperacionVarios

            Case BdgClaseOperacion.Planificado
                '-->Material
                Me.GrdOperacionMaterial.EntityName = OPERACION_REAL.OperacionMaterial
                Me.GrdOperacionMaterial.PrimaryDataFields = Me.FieldNOperacion
                Me.GrdOperacionMaterial.SecondaryDataFields = Me.FieldNOperacion
                Me.GrdOperacionMaterial.ViewName = OPERACION_REAL.View_OperacionMaterial

                '-->MOD
                Me.GrdOperacionMOD.EntityName = OPERACION_REAL.OperacionMOD
                Me.GrdOperacionMOD.PrimaryDataFields = Me.FieldNOperacion
                Me.GrdOperacionMOD.SecondaryDataFields = Me.FieldNOperacion
                Me.GrdOperacionMOD.ViewName = OPERACION_REAL.View_OperacionMOD

                '-->Centro
                Me.GrdOperacionCentro.EntityName = OPERACION_REAL.OperacionCentro
                Me.GrdOperacionCentro.PrimaryDataFields = Me.FieldNOperacion
                Me.GrdOperacionCentro.SecondaryDataFields = Me.FieldNOperacion
                Me.GrdOperacionCentro.ViewName = OPERACION_REAL.View_OperacionCentro

                '-->Varios
                Me.GrdOperacionVarios.EntityName = OPERACION_REAL.OperacionVarios
                Me.GrdOperacionVarios.PrimaryDataFields = Me.FieldNOperacion
                Me.GrdOperacionVarios.SecondaryDataFields = Me.FieldNOperacion
                Me.GrdOperacionVarios.ViewName = OPERACION_REAL.View_OperacionVarios

        End Select
    End Sub

    ''' <summary>
    ''' Binds one control property to a column of CurrentData; with no table, the control is
    ''' disabled instead, and nothing here enables it again.
    ''' </summary>
    Protected Overridable Sub AddBinding(ByVal control As System.Windows.Forms.Control, _
                                         ByVal propertyName As String, _
                                         ByVal dataMember As String)
        ' Clearing first lets BindingCabecera run repeatedly without adding a second binding to
        ' the same property, which DataBindings would reject.
        control.DataBindings.Clear()
        If IsNothing(Me.CurrentData) Then
            control.Enabled = False
        Else
            control.DataBindings.Add(propertyName, Me.CurrentData, dataMember)
        End If
    End Sub

    ''' <summary>
    ''' Builds the header bindings for the current class, then always reapplies the grid layout and
    ''' lot setup, even in design mode.
    ''' </summary>
    Public Overridable Sub BindingCabecera()
        If Not Me.DesignMode Then
            ' With no parent form, every call rebinds each control directly to CurrentData, so
            ' switching tables takes effect immediately.
            If Me.mFormularioPadre Is Nothing Then
                Me.AddBinding(Me.CntNOperacion, "Text", Me.FieldNOperacion)
                Me.AddBinding(Me.AdvIDTipoOperacion, "Text", "IDTipoOperacion")
                Me.AddBinding(Me.ClbFecha, "BindableValue", "Fecha")
                Me.AddBinding(Me.AdvIDAnalisis, "Text", "IDAnalisis")
                Me.AddBinding(Me.ChkImputacionMaterial, "BindableValue", Me.FieldChkImputacionGlobalMaterial)
                Me.AddBinding(Me.ChkImputacionCentro, "BindableValue", Me.FieldChkImputacionGlobalCentro)
                Me.AddBinding(Me.ChkImputacionMOD, "BindableValue", Me.FieldChkImputacionGlobalMOD)
                Me.AddBinding(Me.ChkImputacionVarios, "BindableValue", Me.FieldChkImputacionGlobalVarios)
                Me.AddBinding(Me.TxtObservaciones, "Text", "Texto")

                ' Previsto binds the state combo and shows "NOperacion" as the complementary
                ' number; Planificado binds the order and its quantity and shows "NOperacionPlan",
                ' the opposite key of each class.
                Select Case Me.mClaseOperacion
                    Case BdgClaseOperacion.Previsto
                        Me.AddBinding(Me.cbxEstado, "Value", "Estado")

                        Me.AddBinding(Me.ulblOperacionComplementaria, "Text", "NOperacion")

                    Case BdgClaseOperacion.Planificado
                        Me.AddBinding(Me.AdvIDOrden, "Value", "IDOrden")
                        Me.AddBinding(Me.NtbCantidadOF, "Value", "CantidadOrden")

                        Me.AddBinding(Me.ulblOperacionComplementaria, "Text", "NOperacionPlan")

                End Select

            Else
                ' With a parent form, bindings are created only once; mblnMakeBinding blocks
                ' repeats until the CurrentData setter clears it while no parent form is set.
                If Not mblnMakeBinding Then


                    Me.mFormularioPadre.TryDataBinding(Me.CntNOperacion, New System.Windows.Forms.Binding("Text", Me.mFormularioPadre, Me.FieldNOperacion, True))
                    Me.mFormularioPadre.TryDataBinding(Me.AdvIDTipoOperacion, New System.Windows.Forms.Binding("Text", Me.mFormularioPadre, "IDTipoOperacion", True))
                    ' Description labels bind to properties of the search controls rather than to
                    ' the form, so they follow the code chosen in AdvIDTipoOperacion and
                    ' AdvIDAnalisis.
                    Me.mFormularioPadre.TryDataBinding(Me.UlblDescTipoOperacion, New System.Windows.Forms.Binding("Text", Me.AdvIDTipoOperacion, "DescTipoOperacion", True))
                    Me.mFormularioPadre.TryDataBinding(Me.ClbFecha, New System.Windows.Forms.Binding("BindableValue", Me.mFormularioPadre, "Fecha", True))
                    Me.mFormularioPadre.TryDataBinding(Me.AdvIDAnalisis, New System.Windows.Forms.Binding("Text", Me.mFormularioPadre, "IDAnalisis", True))
                    Me.mFormularioPadre.TryDataBinding(Me.ULblDescAnalisis, New System.Windows.Forms.Binding("Text", Me.AdvIDAnalisis, "DescAnalisis", True))

                    Me.mFormularioPadre.TryDataBinding(Me.ChkImputacionMaterial, New System.Windows.Forms.Binding("BindableValue", Me.mFormularioPadre, Me.FieldChkImputacionGlobalMaterial, True))
                    Me.mFormularioPadre.TryDataBinding(Me.ChkImputacionCentro, New System.Windows.Forms.Binding("BindableValue", Me.mFormularioPadre, Me.FieldChkImputacionGlobalCentro, True))
                    Me.mFormularioPadre.TryDataBinding(Me.ChkImputacionMOD, New System.Windows.Forms.Binding("BindableValue", Me.mFormularioPadre, Me.FieldChkImputacionGlobalMOD, True))
                    Me.mFormularioPadre.TryDataBinding(Me.ChkImputacionVarios, New System.Windows.Forms.Binding("BindableValue", Me.mFormularioPadre, Me.FieldChkImputacionGlobalVarios, True))
                    Me.mFormularioPadre.TryDataBinding(Me.TxtObservaciones, New System.Windows.Forms.Binding("Text", Me.mFormularioPadre, "Texto", True))

                    Select Case Me.mClaseOperacion
                        Case BdgClaseOperacion.Previsto
                            Me.mFormularioPadre.TryDataBinding(Me.cbxEstado, New System.Windows.Forms.Binding("Value", Me.mFormularioPadre, "Estado", True))

                            Me.mFormularioPadre.TryDataBinding(Me.ulblOperacionComplementaria, New System.Windows.Forms.Binding("Text", Me.mFormularioPadre, "NOperacion", True))

                        Case BdgClaseOperacion.Planificado
                            Me.mFormularioPadre.TryDataBinding(Me.AdvIDOrden, New System.Windows.Forms.Binding("Value", Me.mFormularioPadre, "IDOrden", True))
                            Me.mFormularioPadre.TryDataBinding(Me.NtbCantidadOF, New System.Windows.Forms.Binding("Value", Me.mFormularioPadre, "CantidadOrden", True))

                            Me.mFormularioPadre.TryDataBinding(Me.ulblOperacionComplementaria, New System.Windows.Forms.Binding("Text", Me.mFormularioPadre, "NOperacionPlan", True))

                    End Select

                    ' Marked as done even if some TryDataBinding calls did not create a binding,
                    ' so they are not retried on later calls.
                    mblnMakeBinding = True
                End If

            End If

        End If

        ' Runs on both binding paths, which is why assigning CurrentData also refreshes the grid
        ' column layout for the current class.
        SettingLayoutGridsPorClaseOperacion()
        InitializeLotes()
    End Sub
    ''' <summary>
    ''' Header entity name for the class; for any class other than the two handled, the getter ends
    ''' without a Return and yields Nothing.
    ''' </summary>
    Public ReadOnly Property EntityName() As String
        Get
            Select Case Me.ClaseOperacion
                Case BdgClaseOperacion.Previsto
                    Return OPERACION_PREVISTA.Operacion
                Case BdgClaseOperacion.Planificado
                    Return OPERACION_REAL.Operacion
            End Select
        End Get
    End Property
    ''' <summary>
    ''' Column holding the operation number; Previsto uses "NOperacionPlan" and Planificado
    ''' "NOperacion", and grids, header bindings and the NOperacion column added in CurrentData all
    ''' depend on this choice.
    ''' </summary>
    Public ReadOnly Property FieldNOperacion() As String
        Get
            Select Case Me.ClaseOperacion
                Case BdgClaseOperacion.Previsto
                    Return "NOperacionPlan"
                Case BdgClaseOperacion.Planificado
                    Return "NOperacion"
            End Select
        End Get
    End Property
    ''' <summary>
    ''' Every Field* property below follows one rule: Previsto returns the plan-table column name,
    ''' Planificado the real one, and any other class returns Nothing.
    ''' </summary>
    Public ReadOnly Property FieldIDLineaOperacionVino() As String
        Get
            Select Case Me.ClaseOperacion
                Case BdgClaseOperacion.Previsto
                    Return "IDLineaOperacionVinoPlan"
                Case BdgClaseOperacion.Planificado
                    Return "IDVino"
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Key columns of the global imputation lines, for example "IDOperacionPlanMaterial" for
    ''' Previsto against "IDOperacionMaterial" for Planificado.
    ''' </summary>
    Public ReadOnly Property FieldIDLineaMaterialGlobal() As String
        Get
            Select Case Me.ClaseOperacion
                Case BdgClaseOperacion.Previsto
                    Return "IDOperacionPlanMaterial"
                Case BdgClaseOperacion.Planificado
                    Return "IDOperacionMaterial"
            End Select
        End Get
    End Property
    Public ReadOnly Property FieldIDLineaMaterialGlobalLote() As String
        Get
            Select Case Me.ClaseOperacion
                Case BdgClaseOperacion.Previsto
                    Return "IDOperacionPlanMaterialLote"
                Case BdgClaseOperacion.Planificado
                    Return "IDOperacionMaterialLote"
            End Select
        End Get
    End Property
    Public ReadOnly Property FieldIDLineaMODGlobal() As String
        Get
            Select Case Me.ClaseOperacion
                Case BdgClaseOperacion.Previsto
                    Return "IDOperacionPlanMOD"
                Case BdgClaseOperacion.Planificado
                    Return "IDOperacionMOD"
            End Select
        End Get
    End Property
    Public ReadOnly Property FieldIDLineaCentroGlobal() As String
        Get
            Select Case Me.ClaseOperacion
                Case BdgClaseOperacion.Previsto
                    Return "IDOperacionPlanCentro"
                Case BdgClaseOperacion.Planificado
                    Return "IDOperacionCentro"
            End Select
        End Get
    End Property
    Public ReadOnly Property FieldIDLineaVariosGlobal() As String
        Get
            Select Case Me.ClaseOperacion
                Case BdgClaseOperacion.Previsto
                    Return "IDOperacionPlanVarios"
                Case BdgClaseOperacion.Planificado
                    Return "IDOperacionVarios"
            End Select
        End Get
    End Property
    ''' <summary>
    ''' Key columns of the per-wine imputation lines, for example "IDOperacionVinoPlanMOD" for
    ''' Previsto against "IDVinoMOD" for Planificado.
    ''' </summary>
    Public ReadOnly Property FieldIDLineaMaterialLineas() As String
        Get
            Select Case Me.ClaseOperacion
                Case BdgClaseOperacion.Previsto
                    Return "IDOperacionVinoPlanMaterial"
                Case BdgClaseOperacion.Planificado
                    Return "IDVinoMaterial"
            End Select
        End Get
    End Property
    Public ReadOnly Property FieldIDLineaMaterialLineasLote() As String
        Get
            Select Case Me.ClaseOperacion
                Case BdgClaseOperacion.Previsto
                    Return "IDOperacionVinoPlanMaterialLote"
                Case BdgClaseOperacion.Planificado
                    Return "IDVinoMaterialLote"
            End Select
        End Get
    End Property
    Public ReadOnly Property FieldIDLineaMODLineas() As String
        Get
            Select Case Me.ClaseOperacion
                Case BdgClaseOperacion.Previsto
                    Return "IDOperacionVinoPlanMOD"
                Case BdgClaseOperacion.Planificado
                    Return "IDVinoMOD"
            End Select
        End Get
    End Property
    Public ReadOnly Property FieldIDLineaCentroLineas() As String
        Get
            Select Case Me.ClaseOperacion
                Case BdgClaseOperacion.Previsto
                    Return "IDOperacionVinoPlanCentro"
                Case BdgClaseOperacion.Planificado
                    Return "IDVinoCentro"
            End Select
        End Get
    End Property
    Public ReadOnly Property FieldIDLineaVariosLineas() As String
        Get
            Select Case Me.ClaseOperacion
                Case BdgClaseOperacion.Previsto
                    Return "IDOperacionVinoPlanVarios"
                Case BdgClaseOperacion.Planificado
                    Return "IDVinoVarios"
            End Select
        End Get
    End Property
    ''' <summary>
    ''' Names of the columns behind the four global-imputation check boxes; BindingCabecera binds
    ''' each check box's BindableValue to the name returned for the class.
    ''' </summary>
    Public ReadOnly Property FieldChkImputacionGlobalMaterial() As String
        Get
            Select Case Me.ClaseOperacion
                Case BdgClaseOperacion.Previsto
                    Return "ImputacionGlobalMat"
                Case BdgClaseOperacion.Planificado
                    Return "ImputacionRealMaterial"
            End Select
        End Get
    End Property
    Public ReadOnly Property FieldChkImputacionGlobalMOD() As String
        Get
            Select Case Me.ClaseOperacion
                Case BdgClaseOperacion.Previsto
                    Return "ImputacionGlobalMOD"
                Case BdgClaseOperacion.Planificado
                    Return "ImputacionRealMOD"
            End Select
        End Get
    End Property
    Public ReadOnly Property FieldChkImputacionGlobalCentro() As String
        Get
            Select Case Me.ClaseOperacion
                Case BdgClaseOperacion.Previsto
                    Return "ImputacionGlobalCentro"
                Case BdgClaseOperacion.Planificado
                    Return "ImputacionRealCentro"
            End Select
        End Get
    End Property
    ''' <summary>
    ''' Like the other check-box fields, Previsto uses an "ImputacionGlobal" name and Planificado an
    ''' "ImputacionReal" name, here "ImputacionGlobalVarios" against "ImputacionRealVarios".
    ''' </summary>
    Public ReadOnly Property FieldChkImputacionGlobalVarios() As String
        Get
            Select Case Me.ClaseOperacion
                Case BdgClaseOperacion.Previsto
                    Return "ImputacionGlobalVarios"
                Case BdgClaseOperacion.Planificado
                    Return "ImputacionRealVarios"
            End Select
        End Get
    End Property
#End Region


End Class
