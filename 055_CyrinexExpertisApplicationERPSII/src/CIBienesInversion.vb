' Drives a maintenance screen for investment-goods records sent to the SII, where a filter panel
' feeds a master grid (GridBienesInversion) and a grid of locally stored send states
' (GridEstadosExpertis). Load runs a fixed sequence that binds dropdowns, registers actions, sets
' default filter values and runs the first query, then sets mblnLoaded so the many change handlers
' wired to RefrescarGridsEstados start reacting. ConstruirFiltroBase is shared by both grids, and
' its flag chooses between period and situation conditions or registry-state conditions. Send
' actions pass the distinct checked IDs to ServiciosSII, then uncheck, requery both grids and show
' the returned log. Option Compare Text makes every string "=" comparison here case-insensitive,
' including the late-bound ones on DataRow values.
Option Compare Text

Imports System.Windows.Forms
Imports Cyrinex.Expertis.Business.SII
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports System.Linq

''' <summary>
''' The base class raises the Load, FilterClearing, FilterCleared and QueryExecuting events handled
''' below.
''' </summary>
Public Class CIBienesInversion : Inherits CIMntoBase




#Region "Declaraciones"

    ''' <summary>
    ''' Holds every row of the code-list lines table, read once in LoadListasCodigos and then split
    ''' in memory by IDLista into per-list tables for dropdowns; if the Filter call gives Nothing,
    ''' no dropdown is bound.
    ''' </summary>
    Protected mListaCodigos As DataTable
    ''' <summary>
    ''' Stays False until the Load sequence finishes; RefrescarGridsEstados exits at once while it
    ''' is False, so the value changes made by LoadInitValues and the first Execute do not requery
    ''' the state grid before everything is bound.
    ''' </summary>
    Protected mblnLoaded As Boolean

    ''' <summary>
    ''' These captions are the names passed to FormActions.Add and to the grids' Actions.Add, so
    ''' editing one changes the text shown for that action.
    ''' </summary>
    Protected cnACCION_ALTA_BIEN_INVERSION As String = "Altas Bienes Inversión"
    Protected cnACCION_MODIF_BIEN_INVERSION As String = "Modificación Bienes Inversión"
    Protected cnACCION_BAJA_BIEN_INVERSION As String = "Baja Bienes Inversión"
    Protected cnACCION_CONSULTA_BIEN_INVERSION As String = "Consulta Bienes Inversión SII(Hacienda)"
    Protected cnACCION_ABRIR_FACTURA As String = "Abrir Factura"
    Protected cnACCION_ABRIR_PROVEEDOR As String = "Abrir Proveedor"
    Protected cnACCION_ABRIR_FICHERO_ENVIADO As String = "Abrir Fichero Enviado"
    Protected cnACCION_ABRIR_FICHERO_RECIBIDO As String = "Abrir Fichero Recibido"

#End Region


#Region "Inicialización y Carga del Formulario"

    ''' <summary>
    ''' Blanks the filter controls, including the send-date range that only the state grid uses;
    ''' cmbSituacion and chkFacturaEspecifica are left as they are, and FilterCleared then puts the
    ''' defaults back through LoadInitValues.
    ''' </summary>
    Protected Overridable Sub CIBienesInversion_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterClearing
        Me.cmbEjercicio.Value = DBNull.Value
        Me.cmbPeriodo.Value = DBNull.Value
        Me.AdvIdFacturaD.Value = DBNull.Value
        Me.AdvIdFacturaH.Value = DBNull.Value
        Me.txtRazonSocial.Text = String.Empty
        Me.clbFechaFacturaD.Value = DBNull.Value
        Me.clbFechaFacturaH.Value = DBNull.Value
        Me.cmbTipoOperacion.Value = DBNull.Value
        Me.clbFechaEnvioD.Value = DBNull.Value
        Me.clbFechaEnvioH.Value = DBNull.Value
    End Sub

    ''' <summary>
    ''' Order matters: combos and value lists must be bound before LoadInitValues assigns values to
    ''' them, and Execute runs the master query with those defaults; only after all of it is
    ''' mblnLoaded set. Nothing runs in the designer.
    ''' </summary>
    Protected Overridable Sub CIBienesInversion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            Me.LoadERPData()
            Me.SettingForm()
            Me.LoadEnums()
            Me.LoadListasCodigos()
            Me.LoadFormActions()
            Me.LoadGridActions()
            Me.LoadInitValues()
            Me.Execute()

            Me.mblnLoaded = True
        End If
    End Sub

    ''' <summary>
    ''' The test-mode banner is shown only when the SII parameters report test mode; the label is
    ''' formatted either way, so it is ready if AccionVerParametros later makes the panel visible.
    ''' </summary>
    Protected Overridable Sub LoadERPData()
        Dim objParametro As New Cyrinex.Expertis.Business.SII.SIIParametro()
        Me.pnlModoPruebas.Visible = objParametro.SIIModoPruebas

        General.FormatearEntonoPruebas(Me.lblModoPruebas)
    End Sub

    ''' <summary>
    ''' Makes GridBienesInversion the primary object through SetCIPrimaryObject and fills the
    ''' fiscal-year combo from General.CreateDtEjercicios.
    ''' </summary>
    Protected Overridable Sub SettingForm()
        Me.SetCIPrimaryObject(Me.GridBienesInversion, False)

        cmbEjercicio.DataSource = General.CreateDtEjercicios

    End Sub

    ''' <summary>
    ''' Binds enum value lists to grid columns so stored numeric codes show as enum texts;
    ''' TipoOperacionFra and SituacionFra use the same enums as TipoOperacion and Situacion.
    ''' </summary>
    Protected Overridable Sub LoadEnums()
        EnumData.PopulateValueList("enumSIITipoOperacion", GridEstadosExpertis.Columns("TipoOperacion"))
        EnumData.PopulateValueList("enumSIITipoOperacion", GridBienesInversion.Columns("TipoOperacion"))
        EnumData.PopulateValueList("enumSIISituacion", GridBienesInversion.Columns("Situacion"))

        ' Carga del desplegable de TipoOperacion
        EnumData.PopulateValueList("enumSIITipoOperacion", GridBienesInversion.Columns("TipoOperacionFra"))
        EnumData.PopulateValueList("enumSIISituacion", GridBienesInversion.Columns("SituacionFra"))

        cmbTipoOperacion.DataSource = New EnumData("enumSIITipoOperacion")
        ' The enum data is cast to DataView so its RowFilter can limit the operation-type combo to
        ' the subset returned by General.FiltroEnumeradoTipoOperacion(False); the grid columns
        ' above keep the full list, so rows with any value still show their text.
        DirectCast(cmbTipoOperacion.DataSource, DataView).RowFilter = General.FiltroEnumeradoTipoOperacion(False)

        cmbSituacion.DataSource = New EnumData("enumSIISituacion")

    End Sub

    ''' <summary>
    ''' Resolves three list IDs through SIIGeneral.GetIDLista (send states, registry states,
    ''' periods) and builds one table per ID from mListaCodigos. The dropdown columns are set to
    ''' NoEdit because they only translate stored codes into descriptions.
    ''' </summary>
    Protected Overridable Sub LoadListasCodigos()
        'almacenar los datos de la tabla de la base de datos con las listas y códigos
        Me.mListaCodigos = (New SIIListaCodigosLinea).Filter(New Filter, Nothing, Nothing)

        If Me.mListaCodigos IsNot Nothing Then

            Dim strEstadosEnvioCode As String = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.EstadosEnvioSII)
            ' Rows with a null IDLista are skipped before comparing. CopyToDataTable throws
            ' InvalidOperationException when no row matches, so a list with no lines ends this
            ' method with an exception at that point.
            Dim dtEstadosEnvio As DataTable = (From est In Me.mListaCodigos Where Not est.IsNull("IDLista") AndAlso est("IDLista") = strEstadosEnvioCode Select est).CopyToDataTable
            Me.GridEstadosExpertis.Columns("EstadoEnvio").DropDown.SetDataBinding(dtEstadosEnvio, Nothing)
            Me.GridEstadosExpertis.Columns("EstadoEnvio").EditType = Janus.Windows.GridEX.EditType.NoEdit

            Dim strEstadosRegistroCode As String = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.EstadosRegistroSII)
            Dim dtEstadosRegistro As DataTable = (From est In Me.mListaCodigos Where Not est.IsNull("IDLista") AndAlso est("IDLista") = strEstadosRegistroCode Select est).CopyToDataTable
            Me.GridEstadosExpertis.Columns("EstadoRegistro").DropDown.SetDataBinding(dtEstadosRegistro, Nothing)
            Me.GridEstadosExpertis.Columns("EstadoRegistro").EditType = Janus.Windows.GridEX.EditType.NoEdit

            Dim strPeriodosCode As String = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.Periodos)
            Dim dtPeriodos As DataTable = (From est In Me.mListaCodigos Where Not est.IsNull("IDLista") AndAlso est("IDLista") = strPeriodosCode Select est).CopyToDataTable
            ' One periods table feeds the filter combo and the Periodo columns of both grids, so
            ' the filter and the grids show the same period descriptions.
            Me.cmbPeriodo.DataSource = dtPeriodos
            Me.GridEstadosExpertis.Columns("Periodo").DropDown.SetDataBinding(dtPeriodos, Nothing)
            Me.GridEstadosExpertis.Columns("Periodo").EditType = Janus.Windows.GridEX.EditType.NoEdit
            Me.GridBienesInversion.Columns("Periodo").DropDown.SetDataBinding(dtPeriodos, Nothing)
            Me.GridBienesInversion.Columns("Periodo").EditType = Janus.Windows.GridEX.EditType.NoEdit
        End If
    End Sub

    ''' <summary>
    ''' Row-level actions act on each grid's current row, read through GetValue, not on the checked
    ''' rows.
    ''' </summary>
    Protected Overridable Sub LoadGridActions()

        Me.GridBienesInversion.AddSeparator()
        Me.GridBienesInversion.Actions.Add(cnACCION_ABRIR_FACTURA, New ActionProcedure(AddressOf AccionGridBienesInversionAbrirFactura), ExpertisApp.GetIcon("xFacturaCompra.ico"))
        Me.GridBienesInversion.Actions.Add(cnACCION_ABRIR_PROVEEDOR, New ActionProcedure(AddressOf AccionGridBienesInversionAbrirProveedor), ExpertisApp.GetIcon("xProveedores.ico"))

        Me.GridBienesInversion.AddSeparator()
        Me.GridBienesInversion.Actions.Add(General.cnACCION_VISUALIZAR_DATOS_ALTA, New ActionProcedure(AddressOf AccionGridBienesInversionVisualizarDatosAlta), ExpertisApp.GetIcon("View.ico"))
        Me.GridBienesInversion.Actions.Add(General.cnACCION_VISUALIZAR_DATOS_MODIFICACION, New ActionProcedure(AddressOf AccionGridBienesInversionVisualizarDatosModificacion), ExpertisApp.GetIcon("View.ico"))
        Me.GridBienesInversion.Actions.Add(General.cnACCION_VISUALIZAR_DATOS_BAJA, New ActionProcedure(AddressOf AccionGridBienesInversionVisualizarDatosBaja), ExpertisApp.GetIcon("View.ico"))

        Me.GridEstadosExpertis.AddSeparator()
        Me.GridEstadosExpertis.Actions.Add(cnACCION_ABRIR_FACTURA, New ActionProcedure(AddressOf AccionGridEstadosExpertisAbrirFactura), ExpertisApp.GetIcon("xFacturaCompra.ico"))
        Me.GridEstadosExpertis.AddSeparator()
        Me.GridEstadosExpertis.Actions.Add(cnACCION_ABRIR_FICHERO_ENVIADO, New ActionProcedure(AddressOf AccionGridEstadosExpertisAbrirFicheroEnviado), ExpertisApp.GetIcon("xTareas.ico"))
        Me.GridEstadosExpertis.Actions.Add(cnACCION_ABRIR_FICHERO_RECIBIDO, New ActionProcedure(AddressOf AccionGridEstadosExpertisAbrirFicheroRecibido), ExpertisApp.GetIcon("xTareas.ico"))
    End Sub

    ''' <summary>
    ''' Form-level actions: the registration, modification and cancellation sends work on the
    ''' checked rows, the consultation opens a separate window, and the parameters action may toggle
    ''' the test-mode banner.
    ''' </summary>
    Protected Overridable Sub LoadFormActions()

        Me.FormActions.Add(cnACCION_ALTA_BIEN_INVERSION, New ActionProcedure(AddressOf AccionEnviarSuministroAltaBienesInversion), ExpertisApp.GetIcon("element_new_after.ico"))
        Me.FormActions.Add(cnACCION_MODIF_BIEN_INVERSION, New ActionProcedure(AddressOf AccionEnviarSuministroModificacionBienesInversion), ExpertisApp.GetIcon("element_into_input.ico"))
        Me.FormActions.Add(cnACCION_CONSULTA_BIEN_INVERSION, New ActionProcedure(AddressOf AccionEnviarConsultaBienesInversion), ExpertisApp.GetIcon("element_find.ico"))
        Me.AddSeparator()
        Me.FormActions.Add(cnACCION_BAJA_BIEN_INVERSION, New ActionProcedure(AddressOf AccionEnviarBajaBienesInversion), ExpertisApp.GetIcon("element_delete.ico"))
        Me.AddSeparator()
        Me.FormActions.Add(General.cnACCION_PARAMETROS, New ActionProcedure(AddressOf AccionVerParametros), ExpertisApp.GetIcon("xPromocionesCurso.ico"))

    End Sub

    ''' <summary>
    ''' Defaults are the current year, an invoice-date range from 1 January of that year to today,
    ''' specific-invoice mode on and situation Activo.
    ''' </summary>
    Protected Overridable Sub LoadInitValues()
        Me.cmbEjercicio.Value = Year(Today)

        ' The start date is built from the value the year combo holds, so it always falls in the
        ' chosen year: year Y gives 1 January of Y.
        If Length(Me.cmbEjercicio.Value) > 0 Then
            Me.clbFechaFacturaD.Value = New Date(Me.cmbEjercicio.Value, 1, 1)
        End If
        Me.clbFechaFacturaH.Value = Today
        Me.chkFacturaEspecifica.Checked = True
        ' Activo makes the master query filter on Situacion and makes the state grid keep only
        ' rows whose EstadoRegistro is not 0.
        Me.cmbSituacion.Value = enumSIISituacion.Activo
        Me.AdvIdFacturaD.Value = Nothing
        Me.AdvIdFacturaH.Text = Nothing
    End Sub

    ''' <summary>
    ''' Restores the Load-time defaults after the filter is cleared, so a cleared filter falls back
    ''' to the current year and Activo instead of staying empty.
    ''' </summary>
    Protected Overridable Sub CIBienesInversion_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        Me.LoadInitValues()
    End Sub

    ''' <summary>
    ''' Adds the base filter built with blnFiltroEstados False (period and situation included) to
    ''' the query's filter; when it has no conditions, e.Filter is left unchanged.
    ''' </summary>
    Protected Overridable Sub CIBienesInversion_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        Dim objFilterGrid As Filter = Me.ConstruirFiltroBase(False)
        If Not objFilterGrid Is Nothing AndAlso objFilterGrid.Count > 0 Then
            e.Filter.Add(objFilterGrid)
        End If
    End Sub

    ''' <summary>
    ''' Adds one condition for each filter control that has a value. The invoice-number bounds are
    ''' compared as text, so for example "10" falls before "9".
    ''' </summary>
    Protected Overridable Function ConstruirFiltroBase(Optional ByVal blnFiltroEstados As Boolean = False) As Filter

        Dim objFilter As New Filter
        If Length(Me.cmbEjercicio.Value) > 0 Then
            objFilter.Add("Ejercicio", FilterOperator.Equal, Me.cmbEjercicio.Value)
        End If

        If Length(Me.AdvIdFacturaD.Text) > 0 Then
            objFilter.Add("NFactura", FilterOperator.MoreThanOrEqual, AdvIdFacturaD.Text, FilterType.String)
        End If
        If Length(Me.AdvIdFacturaH.Text) > 0 Then
            objFilter.Add("NFactura", FilterOperator.LessThanOrEqual, AdvIdFacturaH.Text, FilterType.String)
        End If

        ' LikeFilterItem matches the company name by pattern instead of by equality.
        If Length(Me.txtRazonSocial.Text) > 0 Then
            objFilter.Add(New LikeFilterItem("RazonSocial", Me.txtRazonSocial.Text))
        End If

        ' A date bound is used only when set: DBNull and Date.MinValue both mean no bound.
        If Not IsDBNull(Me.clbFechaFacturaD.Value) AndAlso Nz(Me.clbFechaFacturaD.Value, Date.MinValue) <> Date.MinValue Then
            objFilter.Add("FechaExpedicionFacturaEmisor", FilterOperator.MoreThanOrEqual, Me.clbFechaFacturaD.Value, FilterType.Date)
        End If
        If Not IsDBNull(Me.clbFechaFacturaH.Value) AndAlso Nz(Me.clbFechaFacturaH.Value, Date.MinValue) <> Date.MinValue Then
            objFilter.Add("FechaExpedicionFacturaEmisor", FilterOperator.LessThanOrEqual, Me.clbFechaFacturaH.Value, FilterType.Date)
        End If

        If Length(Me.cmbTipoOperacion.Value) > 0 Then
            objFilter.Add(New FilterItem("TipoOperacion", Me.cmbTipoOperacion.Value))
        End If

        ' With blnFiltroEstados False (master grid), period and situation filter directly. With
        ' True (state grid), period is not used and the situation is turned into a condition on
        ' EstadoRegistro.
        If Not blnFiltroEstados Then
            ' The annual period value SII_ETIQ_General.PERIODO_ANUAL_STRING adds no period
            ' condition, so choosing it lists every period of the year.
            If Length(Me.cmbPeriodo.Value) > 0 AndAlso Me.cmbPeriodo.Value <> SII_ETIQ_General.PERIODO_ANUAL_STRING Then
                objFilter.Add("Periodo", FilterOperator.Equal, Me.cmbPeriodo.Value, FilterType.String)
            End If

            If Length(Me.cmbSituacion.Value) > 0 Then
                objFilter.Add(New FilterItem("Situacion", Me.cmbSituacion.Value))
            End If
        Else
            ' Estados Expertis (BBDD)
            If Length(Trim(cmbSituacion.Value)) > 0 Then

                If Me.cmbSituacion.Value = enumSIISituacion.Cancelado Then
                    ' Situacion CANCELADO
                    Dim flt As New Filter(FilterUnionOperator.Or)
                    flt.Add(New FilterItem("EstadoRegistro", 0))
                    objFilter.Add(flt)

                ElseIf Me.cmbSituacion.Value = enumSIISituacion.Activo Then
                    ' Situacion ACTIVO
                    objFilter.Add(New FilterItem("EstadoRegistro", FilterOperator.NotEqual, 0))
                End If

            End If
        End If


        Return objFilter
    End Function

#End Region


#Region "Acciones del Formulario"

    ''' <summary>
    ''' Passes the key of the tab to show to General.AbrirConsultaSII.
    ''' </summary>
    Protected Overridable Sub AccionEnviarConsultaBienesInversion()
        General.AbrirConsultaSII("TabPageFacturasInversion")
    End Sub

    ''' <summary>
    ''' Sends the checked records as registrations. IDs are read as strings and made distinct, so a
    ''' record that appears twice in CheckedRecords is sent once. The log window opens only when the
    ''' service returns a log.
    ''' </summary>
    Protected Overridable Sub AccionEnviarSuministroAltaBienesInversion()
        If Me.CheckedRecordsCount > 0 Then
        Dim dtChecked As DataTable = Me.CheckedRecords

            If Not dtChecked Is Nothing AndAlso dtChecked.Rows.Count > 0 Then
                Me.Cursor = Cursors.WaitCursor

                Dim listIds As List(Of String) = (From dRow As DataRow In dtChecked.AsEnumerable
                                              Select CType(dRow("ID"), String)).Distinct.ToList

                Dim objServiciosSII As New ServiciosSII

                Dim objLog As LogProcess = objServiciosSII.SuministroBienesInversion(enumSIITipoOperacion.Alta, listIds.ToArray)

                ' Execute reloads the master grid before RefrescarGridsEstados runs, so the state
                ' grid is filtered against the refreshed current row and shows the new send
                ' states.
                Me.UnCheckAllRecords()
                Me.Execute()
                Me.RefrescarGridsEstados()
                Me.Cursor = Cursors.Default

                If Not objLog Is Nothing Then
                    Dim objFrmMostrarLog As New frmMostrarLog
                    objFrmMostrarLog.Abrir(objLog.Errors, objLog.CreatedElements, "", False)
                End If
            End If
        Else
            ' Shown only when no record is checked.
            ExpertisApp.GenerateMessage("Debe seleccionar el/los Bien/es a enviar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the registration send, with operation type Modificacion.
    ''' </summary>
    Protected Overridable Sub AccionEnviarSuministroModificacionBienesInversion()
        If Me.CheckedRecordsCount > 0 Then
        Dim dtChecked As DataTable = Me.CheckedRecords

            If Not dtChecked Is Nothing AndAlso dtChecked.Rows.Count > 0 Then
                Me.Cursor = Cursors.WaitCursor

                Dim listIds As List(Of String) = (From dRow As DataRow In dtChecked.AsEnumerable
                                              Select CType(dRow("ID"), String)).Distinct.ToList
                Dim objServiciosSII As New ServiciosSII

                Dim objLog As LogProcess = objServiciosSII.SuministroBienesInversion(enumSIITipoOperacion.Modificacion, listIds.ToArray)

                Me.UnCheckAllRecords()
                Me.Execute()
                Me.RefrescarGridsEstados()
                Me.Cursor = Cursors.Default

                If Not objLog Is Nothing Then
                    Dim objFrmMostrarLog As New frmMostrarLog
                    objFrmMostrarLog.Abrir(objLog.Errors, objLog.CreatedElements, "", False)
                End If
            End If
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar el/los Bien/es a enviar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the registration send, but calls BajasBienesInversion, which takes only the IDs
    ''' and no operation type.
    ''' </summary>
    Protected Overridable Sub AccionEnviarBajaBienesInversion()
        If Me.CheckedRecordsCount > 0 Then
        Dim dtChecked As DataTable = Me.CheckedRecords

            If Not dtChecked Is Nothing AndAlso dtChecked.Rows.Count > 0 Then
                Me.Cursor = Cursors.WaitCursor

                Dim listIds As List(Of String) = (From dRow As DataRow In dtChecked.AsEnumerable
                                              Select CType(dRow("ID"), String)).Distinct.ToList

                Dim objServiciosSII As New ServiciosSII

                Dim objLog As LogProcess = objServiciosSII.BajasBienesInversion(listIds.ToArray)

                Me.UnCheckAllRecords()
                Me.Execute()
                Me.RefrescarGridsEstados()
                Me.Cursor = Cursors.Default

                If Not objLog Is Nothing Then
                    Dim objFrmMostrarLog As New frmMostrarLog
                    objFrmMostrarLog.Abrir(objLog.Errors, objLog.CreatedElements, "", False)
                End If
            End If
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar el/los Bien/es a dar de baja.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' blnRefrescar starts False and is read after AccionParametrosSII returns; only when it comes
    ''' back True are the SII parameters read again to update the test-mode banner.
    ''' </summary>
    Protected Overridable Sub AccionVerParametros()
        Dim blnRefrescar As Boolean

        General.AccionParametrosSII(blnRefrescar)

        If blnRefrescar Then
            Dim objParametro As New Cyrinex.Expertis.Business.SII.SIIParametro()

            Me.pnlModoPruebas.Visible = objParametro.SIIModoPruebas
        End If
    End Sub

    ''' <summary>
    ''' Opens the form with code MPROV filtered on the current row's IDProveedor; an open instance
    ''' is closed first so the form reopens with the new filter. Rows without a supplier do nothing.
    ''' </summary>
    Protected Overridable Sub AccionGridBienesInversionAbrirProveedor()
        Const strIDForm As String = "MPROV"

        If Length(Me.GridBienesInversion.GetValue("IDProveedor")) > 0 Then
            Dim intIDProveedor As String = CStr(Me.GridBienesInversion.GetValue("IDProveedor"))

            If ExpertisApp.IsFormOpen(strIDForm) Then
                ExpertisApp.CloseForm(strIDForm)
            End If

            ExpertisApp.OpenForm(strIDForm, New FilterItem("IDProveedor", intIDProveedor))
        End If
    End Sub

    ''' <summary>
    ''' Nz turns a null IDFactura into Nothing, which compares as 0, so rows without an invoice do
    ''' nothing; otherwise any open MFACC form is closed and reopened on that invoice.
    ''' </summary>
    Protected Overridable Sub AccionGridBienesInversionAbrirFactura()
        Const strIDForm As String = "MFACC"

        If Nz(Me.GridBienesInversion.GetValue("IDFactura"), Nothing) > 0 Then
            Dim intIDFactura As Integer = Me.GridBienesInversion.GetValue("IDFactura")

            If ExpertisApp.IsFormOpen(strIDForm) Then
                ExpertisApp.CloseForm(strIDForm)
            End If

            ExpertisApp.OpenForm(strIDForm, New FilterItem("IDFactura", intIDFactura))
        End If
    End Sub

    ''' <summary>
    ''' Passes the current row's ID and the BienesInversion service to General.VisualizarDatosAlta;
    ''' a row with an empty ID does nothing.
    ''' </summary>
    Protected Overridable Sub AccionGridBienesInversionVisualizarDatosAlta()
        If Length(Me.GridBienesInversion.GetValue("ID")) > 0 Then
            Dim strIDFactura As String = CStr(Me.GridBienesInversion.GetValue("ID"))

            General.VisualizarDatosAlta(strIDFactura, enumSIIServicios.BienesInversion)
        End If
    End Sub

    ''' <summary>
    ''' Same as the registration view, through General.VisualizarDatosModificacion.
    ''' </summary>
    Protected Overridable Sub AccionGridBienesInversionVisualizarDatosModificacion()
        If Length(Me.GridBienesInversion.GetValue("ID")) > 0 Then
            Dim strIDFactura As String = CStr(Me.GridBienesInversion.GetValue("ID"))

            General.VisualizarDatosModificacion(strIDFactura, enumSIIServicios.BienesInversion)
        End If
    End Sub

    ''' <summary>
    ''' Same as the registration view, through General.VisualizarDatosBaja.
    ''' </summary>
    Protected Overridable Sub AccionGridBienesInversionVisualizarDatosBaja()
        If Length(Me.GridBienesInversion.GetValue("ID")) > 0 Then
            Dim strIDFactura As String = CStr(Me.GridBienesInversion.GetValue("ID"))

            General.VisualizarDatosBaja(strIDFactura, enumSIIServicios.BienesInversion)
        End If
    End Sub

    ''' <summary>
    ''' Same as the master grid's invoice action, but reads IDFactura from the state grid's current
    ''' row.
    ''' </summary>
    Protected Overridable Sub AccionGridEstadosExpertisAbrirFactura()
        Const strIDForm As String = "MFACC"

        If Nz(Me.GridEstadosExpertis.GetValue("IDFactura"), Nothing) > 0 Then
            Dim intIDFactura As Integer = Me.GridEstadosExpertis.GetValue("IDFactura")

            If ExpertisApp.IsFormOpen(strIDForm) Then
                ExpertisApp.CloseForm(strIDForm)
            End If

            ExpertisApp.OpenForm(strIDForm, New FilterItem("IDFactura", intIDFactura))
        End If
    End Sub

    ''' <summary>
    ''' Hands the stored path to Process.Start, so the file opens in the program the shell links to
    ''' its type, asking for a maximized window; an empty path does nothing.
    ''' </summary>
    Protected Overridable Sub AccionGridEstadosExpertisAbrirFicheroEnviado()
        If Length(Me.GridEstadosExpertis.GetValue("FicheroEnviado")) > 0 Then
            Dim objProcessStartInfo As New ProcessStartInfo(CStr(Me.GridEstadosExpertis.GetValue("FicheroEnviado")))

            objProcessStartInfo.WindowStyle = ProcessWindowStyle.Maximized
            Process.Start(objProcessStartInfo)
        End If
    End Sub

    ''' <summary>
    ''' Same as the sent-file action, for the received file path.
    ''' </summary>
    Protected Overridable Sub AccionGridEstadosExpertisAbrirFicheroRecibido()
        If Length(Me.GridEstadosExpertis.GetValue("FicheroRecibido")) > 0 Then
            Dim objProcessStartInfo As New ProcessStartInfo(CStr(Me.GridEstadosExpertis.GetValue("FicheroRecibido")))

            objProcessStartInfo.WindowStyle = ProcessWindowStyle.Maximized
            Process.Start(objProcessStartInfo)
        End If
    End Sub

#End Region


#Region "Pestaña de los estados"

    ''' <summary>
    ''' Rebuilds the state grid when any filter control, the selected master row or the tab changes,
    ''' and after each send. It does nothing until Load has finished, and acts only while the
    ''' local-states tab is selected.
    ''' </summary>
    Protected Overridable Sub RefrescarGridsEstados() Handles GridBienesInversion.SelectionChanged, TabEstados.SelectedTabChanged, _
        cmbSituacion.ValueChanged, cmbTipoOperacion.ValueChanged, AdvIdFacturaH.Validated, AdvIdFacturaD.Validated, _
        clbFechaFacturaH.ValueChanged, clbFechaFacturaD.ValueChanged, chkFacturaEspecifica.CheckedChanged, _
        clbFechaEnvioH.ValueChanged, clbFechaEnvioD.ValueChanged, txtRazonSocial.TextChanged, _
        cmbPeriodo.ValueChanged, cmbEjercicio.ValueChanged
        If Me.mblnLoaded = False Then Exit Sub

        Dim strTabPageSelected As String = Me.TabEstados.SelectedTab.Key

        If strTabPageSelected = Me.TabPageEstadosExpertis.Key Then
            Me.GridEstadosExpertis.CancelData()

            Dim objFilterGrid As New Filter

            ' The base filter is built with blnFiltroEstados True, so situation becomes an
            ' EstadoRegistro condition and no period condition is added.
            Dim objFilterBase As Filter = Me.ConstruirFiltroBase(True)
            If Not objFilterBase Is Nothing AndAlso objFilterBase.Count > 0 Then
                objFilterGrid.Add(objFilterBase)
            End If

            ' In specific-invoice mode the state grid follows the selected master row by both
            ' IDFactura and ID. If the master grid is empty or the row has no invoice,
            ' NoRowsFilterItem makes the grid show nothing instead of every state.
            If Me.chkFacturaEspecifica.Checked Then
                If Me.GridBienesInversion.RecordCount > 0 AndAlso Nz(Me.GridBienesInversion.Value("IDFactura"), Nothing) <> 0 Then
                    objFilterGrid.Add(New FilterItem("IDFactura", Me.GridBienesInversion.Value("IDFactura")))
                    objFilterGrid.Add(New FilterItem("ID", Me.GridBienesInversion.Value("ID")))
                Else
                    objFilterGrid.Add(New NoRowsFilterItem)
                End If
            End If

            ' Nz gives Nothing for a null date, and Nothing compared with a Date counts as
            ' Date.MinValue, so an empty send date adds no bound. These send-date bounds apply
            ' only to this grid, not to the master query.
            If Nz(Me.clbFechaEnvioD.Value, Nothing) <> Date.MinValue Then
                objFilterGrid.Add(New FilterItem("FechaEnvio", FilterOperator.MoreThanOrEqual, Me.clbFechaEnvioD.Value))
            End If
            If Nz(Me.clbFechaEnvioH.Value, Nothing) <> Date.MinValue Then
                objFilterGrid.Add(New FilterItem("FechaEnvio", FilterOperator.LessThanOrEqual, Me.clbFechaEnvioH.Value))
            End If

            ' With specific-invoice mode off, the requery returns every state that matches the
            ' panel filters, whatever master row is selected.
            Me.GridEstadosExpertis.ReQuery(objFilterGrid)
            ' Si hay registros, selecciono el primero
            If Me.GridEstadosExpertis.RecordCount > 0 Then Me.GridEstadosExpertis.Row = 0


        ElseIf strTabPageSelected = Me.TabPageEstadosSII.Key Then
            ' No se usa la Pestaña de SII (Hacienda)
            ' Se ha sustituido por la ventana de SII - Consulta

        End If

    End Sub

    ''' <summary>
    ''' A click on a cell or row indicator shows a text: for EstadoEnvio and EstadoRegistro, the
    ''' description found in that column's dropdown table; for the error columns, the error text
    ''' through General.MostrarTextoError.
    ''' </summary>
    Protected Overridable Sub GridEstadosExpertis_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GridEstadosExpertis.Click

        Dim strDescripcionError As String

        Dim objColumna As Janus.Windows.GridEX.GridEXColumn = Me.GridEstadosExpertis.ColumnFromPoint
        If Not objColumna Is Nothing Then
            ' Clicks on headers or other grid areas are ignored; only cells and row indicators
            ' count.
            Dim bln1 As Boolean = Me.GridEstadosExpertis.HitTest = Janus.Windows.GridEX.GridArea.Cell
            Dim bln2 As Boolean = Me.GridEstadosExpertis.HitTest = Janus.Windows.GridEX.GridArea.RowIndicator

            If (bln1 OrElse bln2) Then
                ' Cuando haga CLICK en la CELDA o en los INDICADORES DE FILA
                Dim strColumnKey As String = objColumna.Key

                If strColumnKey = "EstadoEnvio" OrElse strColumnKey = "EstadoRegistro" Then
                    Dim dtDesplegable As DataTable = CType(Me.GridEstadosExpertis.Columns(objColumna.Key).DropDown.DataSource, DataTable)

                    If Not dtDesplegable Is Nothing AndAlso Not IsDBNull(Me.GridEstadosExpertis.GetValue(objColumna.Key)) Then
                        ' Finds the dropdown row whose SIIValorEnum equals the cell value and
                        ' takes its DescCodigo; a cell holding 2 shows the DescCodigo of the row
                        ' with SIIValorEnum 2. With no match, FirstOrDefault gives Nothing and no
                        ' window opens.
                        strDescripcionError = (From data As DataRow In dtDesplegable Where Not data.IsNull("SIIValorEnum") AndAlso data("SIIValorEnum") = Me.GridEstadosExpertis.GetValue(objColumna.Key) Select data("DescCodigo")).FirstOrDefault
                    End If

                    If Length(strDescripcionError) > 0 Then
                        Dim frm As New FormularioTexto
                        frm.Texto = strDescripcionError
                        frm.SoloLectura = True
                        ' The description opens read-only in a modal window, so the grid waits
                        ' until it is closed.
                        frm.ShowDialog()
                    End If

                ElseIf strColumnKey = "DescripcionError" OrElse strColumnKey = "IconoError" Then
                    Call General.MostrarTextoError(Me.GridEstadosExpertis)
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the error columns react here; unlike the local-states grid, this grid has no
    ''' state-description lookup.
    ''' </summary>
    Protected Overridable Sub GridEstadosSII_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GridEstadosSII.Click

        Dim objColumna As Janus.Windows.GridEX.GridEXColumn = Me.GridEstadosSII.ColumnFromPoint
        If Not objColumna Is Nothing Then
            Dim bln1 As Boolean = Me.GridEstadosSII.HitTest = Janus.Windows.GridEX.GridArea.Cell
            Dim bln2 As Boolean = Me.GridEstadosSII.HitTest = Janus.Windows.GridEX.GridArea.RowIndicator

            If (bln1 OrElse bln2) Then
                ' Cuando haga CLICK en la CELDA o en los INDICADORES DE FILA
                Dim strColumnKey As String = objColumna.Key

                If strColumnKey = "DescripcionError" OrElse strColumnKey = "IconoError" Then
                    Call General.MostrarTextoError(Me.GridEstadosSII)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both state grids share this row formatter; sender is cast to Grid so
    ''' General.AplicarFormatoError formats the row of the grid that raised the event.
    ''' </summary>
    Protected Overridable Sub GridsEstados_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridEstadosExpertis.FormattingRow, GridEstadosSII.FormattingRow
        Call General.AplicarFormatoError(CType(sender, Grid), e)
    End Sub

    ''' <summary>
    ''' The send-date filter frame is shown only on the local-states tab, and that grid is refreshed
    ''' when it becomes selected; on the SII tab the frame is hidden.
    ''' </summary>
    Protected Overridable Sub TabEstados_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles TabEstados.SelectedTabChanged
        Dim strTabPageSelected As String = Me.TabEstados.SelectedTab.Key

        If strTabPageSelected = Me.TabPageEstadosExpertis.Key Then
            Call Me.RefrescarGridsEstados()
            Me.FraFiltrosEstados.Visible = True

        ElseIf strTabPageSelected = Me.TabPageEstadosSII.Key Then
            Me.FraFiltrosEstados.Visible = False
        End If
    End Sub

#End Region


End Class
