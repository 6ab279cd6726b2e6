' Builds and restores the filters of a company query screen, and opens related records from its
' result grids. General filters live in the controls of TabPageGenerales and are copied to and
' from FiltrosGenerales. The four advanced criteria (company, activity, category, contact) are
' filled from the AdvancedSearch dialog or from a saved filter. ConstruirWhereConsulta merges
' mstrWhereGeneral and mstrWhereAvanzada through a server task into mstrWhereConsulta, and setting
' these fields to Nothing or empty makes the next run rebuild them. Option Compare Text makes
' every string =, <> and Select Case here case-insensitive, including control-name and command-key
' matches.
Option Compare Text

Imports Cyrinex.Expertis.Engine.FwControles
Imports Cyrinex.Expertis.Engine.BL.Filter
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.CRM


Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Comercial
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Comunicaciones

Partial Public Class CIEmpresasAvanzadas
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

#Region "Funciones para el Filtro General de subview"

    ''' <summary>
    ''' Rebuilds FiltrosGenerales from scratch from the direct children of TabPageGenerales only;
    ''' nested controls are not visited. Labels are skipped, and so is any control with empty text.
    ''' </summary>
    Private Sub RellenarGeneralInfo()
        Dim vControl As Control
        Dim vRegistro As FiltroCIGeneral.FiltroGeneralInfo

        ' ReDim to -1 leaves a zero-length array whose UBound is -1, so the first append below
        ' lands at index 0.
        ReDim Preserve FiltrosGenerales(-1)

        For Each vControl In Me.TabPageGenerales.Controls
            If vControl.GetType IsNot GetType(Cyrinex.Expertis.Engine.UI.Label) AndAlso Length(vControl.Text) > 0 Then
                vRegistro = New FiltroCIGeneral.FiltroGeneralInfo
                vRegistro.Campo = vControl.Name
                vRegistro.Valor = vControl.Text
                ' Grows the array by one per kept control: UBound goes -1 to 0 for the first
                ' record, 0 to 1 for the second, and so on.
                ReDim Preserve FiltrosGenerales(UBound(FiltrosGenerales) + 1)
                FiltrosGenerales(UBound(FiltrosGenerales)) = vRegistro
            End If
        Next vControl
    End Sub


    ''' <summary>
    ''' Reverse of RellenarGeneralInfo: each saved record's text is written back into the control
    ''' whose Name equals Campo, found by a linear scan. The tab must have at least one control, and
    ''' every Campo must name one of them, because the scan has no other stop.
    ''' </summary>
    Private Sub CargarCamposEnGeneral()
        Dim vFiltro As FiltroCIGeneral.FiltroGeneralInfo
        Dim vControl As Control
        Dim vIndex As Integer

        For Each vFiltro In FiltrosGenerales
            vIndex = 0
            vControl = Me.TabPageGenerales.Controls(0)
            While vControl.Name <> vFiltro.Campo
                vIndex = vIndex + 1
                vControl = Me.TabPageGenerales.Controls(vIndex)
            End While
            Me.TabPageGenerales.Controls(vIndex).Text = vFiltro.Valor
        Next

    End Sub
    ' Este metodo tendra que mostrar el filtro seleccionado ...
    Private Sub CargarFiltro(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        ' Handler for a saved-filter command whose Key is the filter's ID; it restores the general
        ' values, the advanced WHERE and the four criterion blocks of the matching entry in
        ' FiltrosPrograma.
        Dim vCommand As Janus.Windows.UI.CommandBars.UICommand
        Dim vFiltro As FiltroCISuperior.FiltroSuperiorInfo

        ' Unchecks every other checked command so at most the clicked one stays checked; the
        ' clicked command's own state is not touched.
        For Each vCommand In Filtros1.Commands
            If vCommand.IsChecked AndAlso vCommand.Key <> e.Command.Key Then
                vCommand.Checked = Janus.Windows.UI.InheritableBoolean.False
            End If
        Next

        For Each vFiltro In Me.FiltrosPrograma
            If vFiltro.IDFiltro = e.Command.Key Then
                ' Runs before any saved value is assigned, so whatever the clear command resets is
                ' then overwritten by the saved filter.
                ClearFilter.InvokeOnClick()
                ' An empty saved WhereAvanzada leaves mstrWhereAvanzada as it was, and the restore
                ' below runs only if that field ends up non-empty.
                If Length(vFiltro.WhereAvanzada) > 0 Then
                    Me.mstrWhereAvanzada = vFiltro.WhereAvanzada
                End If
                If Length(Me.mstrWhereAvanzada) > 0 Then
                    ' The command key is passed where an Integer is expected, so it must be
                    ' numeric text to convert.
                    Me.FiltrosGenerales = ExpertisApp.ExecuteTask(Of Integer, FiltroCIGeneral.FiltroGeneralInfo())(AddressOf FiltroCIGeneral.CargarFiltros, e.Command.Key)
                    'Aquí estamos cargando los filtros GENERALES, los que están ARRIBA en los txt del código.
                    'Hay que cargarlos porque pueda ser que en exportación a excel queramos sacarlos
                    Me.CargarCamposEnGeneral()
                    ' Runs before the criterion text boxes are refilled, so this rebuild works
                    ' from the restored mstrWhereAvanzada and the general values only.
                    ConstruirWhereConsulta()
                    ' Modificacion para cambiar las propiedades de los controles de la parte avanzada
                    Me.FiltroAvanzadoInfo = vFiltro
                    'Aquí estamos cargando los filtros AVANZADOS, los que están ABAJO en los txt del código
                    'Hay que cargarlos como hacemos abajo debajo porque en esta info va también la "PARTE AVANZADA" de los filtros
                    If Not vFiltro.Filtro1 Is Nothing Then
                        txtCriterioEmpresa.Text = vFiltro.Filtro1.strWhere
                        chkEmpresa.Checked = vFiltro.Filtro1.blnIN
                        ' A negative strOperador leaves the operator combo at its current value.
                        If vFiltro.Filtro1.strOperador > -1 Then cmbOperadorEmpresa.Value = vFiltro.Filtro1.strOperador
                        ' Blocks run in the order company, activity, category, contact. A later
                        ' block can still enable an earlier block's operator combo: restoring
                        ' activity enables cmbOperadorEmpresa when the company text is over 2
                        ' characters.
                        ActivarControles("Empresa")
                    End If
                    If Not vFiltro.Filtro2 Is Nothing Then
                        txtCriterioActividad.Text = vFiltro.Filtro2.strWhere
                        chkActividad.Checked = vFiltro.Filtro2.blnIN
                        If vFiltro.Filtro2.strOperador > -1 Then cmbOperadorActividad.Value = vFiltro.Filtro2.strOperador
                        ActivarControles("EmpresaActividad")
                    End If
                    If Not vFiltro.Filtro3 Is Nothing Then
                        txtCriterioCategoria.Text = vFiltro.Filtro3.strWhere
                        chkCategoria.Checked = vFiltro.Filtro3.blnIN
                        If vFiltro.Filtro3.strOperador > -1 Then cmbOperadorCategoria.Value = vFiltro.Filtro3.strOperador
                        ActivarControles("EmpresaCategoria")
                    End If
                    If Not vFiltro.Filtro4 Is Nothing Then
                        txtCriterioPersona.Text = vFiltro.Filtro4.strWhere
                        chkPersona.Checked = vFiltro.Filtro4.blnIN
                        If vFiltro.Filtro4.strOperador > -1 Then cmbOperadorPersona.Value = vFiltro.Filtro4.strOperador
                        ActivarControles("EmpresaPersona")
                    End If

                    ' Shows the saved filter's description as the tab name.
                    Me.CambiarNombrePestaña(vFiltro.DescFiltro)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the query, then lets the user view and edit the advanced WHERE through VerSQL. Only
    ''' a changed result is stored, and it forces a fresh rebuild.
    ''' </summary>
    Private Sub btnAbrirFiltro_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles btnAbrirFiltro1.Click
        Dim vWhere As String

        ConstruirWhereConsulta()
        vWhere = Me.VerSQL(Me.mstrWhereAvanzada)
        ' Case-insensitive because of Option Compare Text, so an edit that only changes letter
        ' case counts as no change.
        If Me.mstrWhereAvanzada <> vWhere Then
            Me.mstrWhereAvanzada = vWhere
            Me.mstrWhereConsulta = Nothing
            Me.ConstruirWhereConsulta()
            ' Nothing rather than a description, since the text now differs from any saved filter.
            Me.CambiarNombrePestaña(Nothing)
        End If
    End Sub

#End Region


#Region "Funciones para los mantenimientos avanzados:"

    ''' <summary>
    ''' Appending String.Empty turns a Nothing cell into an empty string, which AbrirEmpresa then
    ''' ignores; the same holds for the other grid helpers below.
    ''' </summary>
    Private Sub AbrirEmpresaDesdeEmpresa()
        AbrirEmpresa(Me.GridEmpresas.GetValue("IDEmpresa") & String.Empty)
    End Sub
    Private Sub AbrirEmpresaDesdeCategoria()
        AbrirEmpresa(Me.GridCategorias.GetValue("IDEmpresa") & String.Empty)
    End Sub
    Private Sub AbrirEmpresaDesdeActividad()
        AbrirEmpresa(Me.GridActividades.GetValue("IDEmpresa") & String.Empty)
    End Sub
    ''' <summary>
    ''' Opens the company maintenance screen filtered by an equal string match on IDEmpresa; an
    ''' empty ID opens nothing.
    ''' </summary>
    Private Sub AbrirEmpresa(ByVal IDEmpresa As String)
        If Len(IDEmpresa) > 0 Then General.CargarMantenimiento("MNTEMPRESA", New FilterItem("IDEmpresa", FilterOperator.Equal, IDEmpresa, FilterType.String), Nothing)
    End Sub

    Private Sub AccionAbrirActividad()
        ' Reads the current row's IDActividad with Value, not GetValue, and opens the activity
        ' screen with a numeric filter, without an empty check.
        General.CargarMantenimiento("MNTOACT", New NumberFilterItem("IDActividad", Me.GridActividades.Value("IDActividad")))
    End Sub

    Private Sub AbrirEmpresaDesdePersonaContacto()
        AbrirEmpresa(Me.GridPersonas.GetValue("IDEmpresa") & String.Empty)
    End Sub

    Private Sub AccionAbrirPersonaContacto()
        ' Same pattern as the activity helper, for the current contact row's IDPersona.
        General.CargarMantenimiento("MNTOEMPPERS", New NumberFilterItem("IDPersona", Me.GridPersonas.Value("IDPersona")))
    End Sub

    Private Sub AbrirEmpresaDesdeVentas()
        AbrirEmpresa(Me.GridVentas.GetValue("IDEmpresa") & String.Empty)
    End Sub

#End Region

#Region "Tabs"

    ''' <summary>
    ''' Ignored while mBeforeLoad is set. Otherwise it empties mstrWhereConsulta so the next query
    ''' is rebuilt for the newly shown grid, and switches the action commands and primary object to
    ''' the selected tab.
    ''' </summary>
    Private Sub TabDatos_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles TabDatos.SelectedTabChanged
        If Not Me.mBeforeLoad Then
            Me.mstrWhereConsulta = String.Empty
            ' All three commands are disabled first, then only the ones the tab supports are
            ' re-enabled: Empresas adds activities, Actividades updates activities and sends mail,
            ' and Personas adds activities and sends mail. Categorias and Ventas leave all three
            ' off.
            Me.ExecuteActions.Commands(cnADDACTIVIDADES).Enabled = Janus.Windows.UI.InheritableBoolean.False
            Me.ExecuteActions.Commands(cnUPDATEACTIVIDADES).Enabled = Janus.Windows.UI.InheritableBoolean.False
            Me.ExecuteActions.Commands(cnENVIOMASIVOMAIL).Enabled = Janus.Windows.UI.InheritableBoolean.False
            Select Case e.Page.Key
                Case "Empresas"
                    Me.ExecuteActions.Commands(cnADDACTIVIDADES).Enabled = Janus.Windows.UI.InheritableBoolean.True
                    Me.SetCIPrimaryObject(Me.GridEmpresas, False)
                Case "Actividades"
                    Me.ExecuteActions.Commands(cnUPDATEACTIVIDADES).Enabled = Janus.Windows.UI.InheritableBoolean.True
                    Me.ExecuteActions.Commands(cnENVIOMASIVOMAIL).Enabled = Janus.Windows.UI.InheritableBoolean.True
                    Me.SetCIPrimaryObject(Me.GridActividades, False)
                Case "Categorias"
                    Me.CIPrimaryObject = Me.GridCategorias
                    Me.SetCIPrimaryObject(Me.GridCategorias, False)
                Case "Personas"
                    Me.ExecuteActions.Commands(cnADDACTIVIDADES).Enabled = Janus.Windows.UI.InheritableBoolean.True
                    Me.ExecuteActions.Commands(cnENVIOMASIVOMAIL).Enabled = Janus.Windows.UI.InheritableBoolean.True
                    Me.SetCIPrimaryObject(Me.GridPersonas, False)
                Case "Ventas"
                    ' Ventas only assigns CIPrimaryObject, without the SetCIPrimaryObject call the
                    ' other tabs make.
                    Me.CIPrimaryObject = Me.GridVentas
            End Select

            ' Exactly one of the Ventas and Avanzados criterion tabs is enabled: Ventas only while
            ' the Ventas data tab is shown, Avanzados otherwise.
            Me.TabCriterios.TabPages("Ventas").Enabled = e.Page.Key = "Ventas"
            Me.TabCriterios.TabPages("Avanzados").Enabled = Not (Me.TabCriterios.TabPages("Ventas").Enabled)

            ' If the criterion tab that was just disabled is the selected one, the selection moves
            ' to Generales.
            If e.Page.Key = "Ventas" Then
                If Me.TabCriterios.TabPages("Avanzados").Selected Then Me.TabCriterios.TabPages("Generales").Selected = True
            Else
                If Me.TabCriterios.TabPages("Ventas").Selected Then Me.TabCriterios.TabPages("Generales").Selected = True
            End If
        End If

    End Sub
#End Region

#Region "Busquedas filtros avanzados"

    ''' <summary>
    ''' Depth-first search of the control tree for the first AdvancedSearchCtr; a control's own
    ''' children are searched before its later siblings. Returns Nothing when none exists, since ctr
    ''' is never assigned in that case.
    ''' </summary>
    Private Function GetAdvControl(ByVal controls As Control.ControlCollection) As AdvancedSearchCtr
        Dim ctr As AdvancedSearchCtr
        Dim c As Control, ac As Control

        For Each c In controls
            If TypeOf c Is AdvancedSearchCtr Then
                ctr = CType(c, AdvancedSearchCtr)

                Exit For
            End If
            ac = GetAdvControl(c.Controls)
            If Not ac Is Nothing Then
                ctr = CType(ac, AdvancedSearchCtr)

                Exit For
            End If
        Next
        Return ctr
    End Function

    ''' <summary>
    ''' The clicked button's Tag names the entity and picks both the search dialog's entity and the
    ''' criterion block that is filled. The dialog's filter becomes text through
    ''' CrearCriterioFiltrado, the block's controls are enabled, and IN is checked.
    ''' </summary>
    Private Sub AdvSearchEspecial_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdvCategoria.Click, btnAdvActividad.Click, btnAdvEmpresa.Click, btnAdvPersona.Click
        Dim advForm As New AdvancedSearch
        ' sender.tag is a late-bound call on Object.
        Dim objEntity As String = CStr(sender.tag)
        advForm.EntityName = objEntity
        Dim ap As AdvancedSearchCtr

        advForm.Open()

        ' Both checks below end the handler with a message and leave every criterion and the query
        ' unchanged.
        ap = GetAdvControl(advForm.Controls)
        If ap Is Nothing Then
            ExpertisApp.GenerateMessage("No se puede crear el filtro.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If ap.GetDynamicFilter() Is Nothing Then
            ExpertisApp.GenerateMessage("No se ha creado el filtro.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Tag matching is case-insensitive; any other Tag fills no block, but the query is still
        ' rebuilt below.
        Select Case objEntity
            Case "Empresa"
                Me.txtCriterioEmpresa.Text = Me.CrearCriterioFiltrado(ap)
                ActivarControles(objEntity)
                ' Setting Checked raises chkEmpresa_CheckedChanged when the value flips, which
                ' writes " IN " into txtInNotInEmpresa; the other three blocks work the same way.
                Me.chkEmpresa.Checked = True
            Case "EmpresaActividad"
                Me.txtCriterioActividad.Text = Me.CrearCriterioFiltrado(ap)
                ActivarControles(objEntity)
                Me.chkActividad.Checked = True
            Case "EmpresaCategoria"
                Me.txtCriterioCategoria.Text = Me.CrearCriterioFiltrado(ap)
                ActivarControles(objEntity)
                Me.chkCategoria.Checked = True
            Case "EmpresaPersona"
                Me.txtCriterioPersona.Text = Me.CrearCriterioFiltrado(ap)
                ActivarControles(objEntity)
                Me.chkPersona.Checked = True
        End Select

        ' para guardar filtros avanzados:
        ConstruirWhereConsulta()
        ' After the rebuild, both WHERE fields are cleared so the next query is rebuilt, and a
        ' previously loaded advanced WHERE is dropped. All filter commands are unchecked because
        ' the screen no longer matches a saved filter.
        Me.CambiarNombrePestaña(Nothing)
        Me.mstrWhereConsulta = Nothing ' Para que lo reconstruya la proxima vez
        Me.mstrWhereAvanzada = Nothing

        Dim fil As Janus.Windows.UI.CommandBars.UICommand
        For Each fil In Filtros1.Commands
            fil.Checked = Janus.Windows.UI.InheritableBoolean.False
        Next

    End Sub

    ''' <summary>
    ''' Calls GetDynamicFilter again and has a server task turn the filter into criterion text;
    ''' ConstruirStrGeneral uses the same task.
    ''' </summary>
    Private Function CrearCriterioFiltrado(ByVal adv As Cyrinex.Expertis.Engine.UI.AdvancedSearchCtr) As String
        Return ExpertisApp.ExecuteTask(Of Filter, String)(AddressOf FiltrosCIEmpresaAvanzada.CrearCriterioFiltrado, adv.GetDynamicFilter())
    End Function

#End Region

#Region "Funciones: Construccion de filtros (ConstruirWhereConsulta)"

    ''' <summary>
    ''' Enables the entity's check box and its view and delete buttons, then the operator combos. A
    ''' block's combo joins it to a later block, so it is enabled only when that later block's text
    ''' is over 2 characters: "ABC" qualifies, "AB" does not. This method never disables anything
    ''' and never enables cmbOperadorPersona.
    ''' </summary>
    Private Sub ActivarControles(ByVal strEntidad As String)
        Select Case strEntidad
            Case "Empresa"
                Me.chkEmpresa.Enabled = True
                Me.btnVerFiltroEmpresa.Enabled = True
                Me.btnDeleteFiltroEmpresa.Enabled = True
                If Length(txtCriterioActividad.Text) > 2 Or Length(txtCriterioCategoria.Text) > 2 Or Length(txtCriterioPersona.Text) > 2 Then Me.cmbOperadorEmpresa.Enabled = True
            Case "EmpresaActividad"
                Me.chkActividad.Enabled = True
                Me.btnVerFiltroActividad.Enabled = True
                Me.btnDeleteFiltroActividad.Enabled = True
                If Length(txtCriterioEmpresa.Text) > 2 Then Me.cmbOperadorEmpresa.Enabled = True
                If Length(txtCriterioCategoria.Text) > 2 Or Length(txtCriterioPersona.Text) > 2 Then Me.cmbOperadorActividad.Enabled = True
            Case "EmpresaCategoria"
                Me.chkCategoria.Enabled = True
                Me.btnVerFiltroCategoria.Enabled = True
                Me.btnDeleteFiltroCategoria.Enabled = True
                If Length(txtCriterioEmpresa.Text) > 2 Then Me.cmbOperadorEmpresa.Enabled = True
                If Length(txtCriterioActividad.Text) > 2 Then Me.cmbOperadorActividad.Enabled = True
                If Length(txtCriterioPersona.Text) > 2 Then Me.cmbOperadorCategoria.Enabled = True
            Case "EmpresaPersona"
                Me.chkPersona.Enabled = True
                Me.btnVerFiltroPersona.Enabled = True
                Me.btnDeleteFiltroPersona.Enabled = True
                If Length(txtCriterioEmpresa.Text) > 2 Then Me.cmbOperadorEmpresa.Enabled = True
                If Length(txtCriterioActividad.Text) > 2 Then Me.cmbOperadorActividad.Enabled = True
                If Length(txtCriterioCategoria.Text) > 2 Then Me.cmbOperadorCategoria.Enabled = True
        End Select
    End Sub

    Private Sub chkEmpresa_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEmpresa.CheckedChanged
        ' Mirrors the check box as the IN or NOT IN keyword text for this block.
        Me.txtInNotInEmpresa.Text = IIf(Me.chkEmpresa.Checked, " IN ", "NOT IN ")
    End Sub

    Private Sub chkActividad_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkActividad.CheckedChanged
        Me.txtInNotInActividad.Text = IIf(Me.chkActividad.Checked, " IN ", "NOT IN ")
    End Sub

    Private Sub chkCategoria_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCategoria.CheckedChanged
        Me.txtInNotInCategoria.Text = IIf(Me.chkCategoria.Checked, " IN ", "NOT IN ")
    End Sub

    Private Sub chkPersona_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPersona.CheckedChanged
        Me.txtInNotInPersona.Text = IIf(Me.chkPersona.Checked, " IN ", "NOT IN ")
    End Sub

    Private Sub cmbOperadorEmpresa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOperadorEmpresa.ValueChanged
        ' Only enumOperandos.Y yields " AND "; every other value, including an empty one, yields "
        ' OR ".
        Me.txtOrAndEmpresa.Text = IIf(Me.cmbOperadorEmpresa.Value = enumOperandos.Y, " AND ", " OR ")
    End Sub

    Private Sub cmbOperadorActividad_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOperadorActividad.ValueChanged
        Me.txtOrAndActividad.Text = IIf(Me.cmbOperadorActividad.Value = enumOperandos.Y, " AND ", " OR ")
    End Sub

    Private Sub cmbOperadorCategoria_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOperadorCategoria.ValueChanged
        Me.txtOrAndCategoria.Text = IIf(Me.cmbOperadorCategoria.Value = enumOperandos.Y, " AND ", " OR ")
    End Sub

    Private Sub cmbOperadorPersona_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOperadorPersona.ValueChanged
        Me.txtOrAndPersona.Text = IIf(Me.cmbOperadorPersona.Value = enumOperandos.Y, " AND ", " OR ")
    End Sub

    ''' <summary>
    ''' Always returns True. The general WHERE is built only when empty, the advanced part is
    ''' rebuilt every call, and a server task merges both into mstrWhereConsulta. The open, save and
    ''' delete filter commands are then switched together.
    ''' </summary>
    Private Function ConstruirWhereConsulta() As Boolean
        Dim data As FiltrosCIEmpresaAvanzada.DataConstruirFiltroEspecial

        ' Once mstrWhereGeneral holds text it is reused as is on later calls until it is emptied.
        If Length(mstrWhereGeneral) <= 0 Then ConstruirStrGeneral()
        ConstruirStrAvanzada()
        data = New FiltrosCIEmpresaAvanzada.DataConstruirFiltroEspecial(mstrWhereGeneral, mstrWhereAvanzada)

        mstrWhereConsulta = ExpertisApp.ExecuteTask(Of FiltrosCIEmpresaAvanzada.DataConstruirFiltroEspecial, String)(AddressOf FiltrosCIEmpresaAvanzada.ConstruirFiltroEspecial, data)

        ' For example, if only the company criterion has text, all three commands are enabled;
        ' with every tested text empty, all three are disabled.
        If Length(Me.mstrWhereAvanzada) > 0 Or Length(Me.txtCriterioEmpresa.Text) > 0 Or Length(Me.txtCriterioActividad.Text) > 0 Or Length(Me.txtCriterioCategoria.Text) > 0 Then
            Me.btnAbrirFiltro.Enabled = Janus.Windows.UI.InheritableBoolean.True
            Me.Save1.Enabled = Janus.Windows.UI.InheritableBoolean.True
            Me.DeleteFiltros1.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Else
            Me.btnAbrirFiltro.Enabled = Janus.Windows.UI.InheritableBoolean.False
            Me.Save1.Enabled = Janus.Windows.UI.InheritableBoolean.False
            Me.DeleteFiltros1.Enabled = Janus.Windows.UI.InheritableBoolean.False
        End If

        Return True
    End Function

    ''' <summary>
    ''' The base form's GenerateFilterCriteria filter is turned into WHERE text by the same server
    ''' task used for advanced criteria.
    ''' </summary>
    Private Sub ConstruirStrGeneral()
        Dim filtro As Cyrinex.Expertis.Engine.Filter
        filtro = Me.GenerateFilterCriteria()
        mstrWhereGeneral = ExpertisApp.ExecuteTask(Of Filter, String)(AddressOf FiltrosCIEmpresaAvanzada.CrearCriterioFiltrado, filtro)
    End Sub

#End Region

End Class
