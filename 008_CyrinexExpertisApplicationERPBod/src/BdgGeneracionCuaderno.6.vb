' Builds the WHERE strings that filter this form's query from three sources. First, the general
' fields go through GenerateFilterCriteria and ConstruirStrGeneral into mstrWhereGeneral. Second,
' advanced-search rows for the active tab go through ConstruirStrAvanzada into mstrWhereAvanzada.
' Third, per-entity criteria picked in AdvancedSearch dialogs are kept as text, and the change
' handlers keep the IN/NOT IN and AND/OR words in companion text boxes. ConstruirWhereConsulta
' merges the first two into mstrWhereConsulta and toggles the filter toolbar commands; Option
' Compare Text makes every string Select Case here match regardless of case.
Option Compare Text

Imports Cyrinex.Expertis.Business.BodegaCuadernoCampo.BdgFiltrosCIEmpresaAvanzada
Imports Cyrinex.Expertis.Business.BodegaCuadernoCampo
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE

Partial Public Class BdgGeneracionCuaderno
    Inherits CIMntoBase

#Region " Filtro Especial "

    ''' <summary>
    ''' Opens an advanced search for the entity named in the clicked button's Tag and stores the
    ''' resulting WHERE string in that entity's criterion box. Either failure message (no search
    ''' control found, or no dynamic filter built) exits before any state changes. A Tag matching
    ''' none of the four cases stores nothing, but the query and toolbar state are still rebuilt
    ''' below.
    ''' </summary>
    Protected Overridable Sub AdvSearchEspecial_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdvOperario.Click, btnAdvObra.Click, btnAdvFinca.Click, btnAdvCentro.Click
        Dim AS1 As New AdvancedSearch
        Dim strEntidad As String = CType(sender.tag, String)
        AS1.EntityName = strEntidad
        AS1.Open()
        Dim objAdvCtrl As AdvancedSearchCtr = GetAdvControl(AS1.Controls)
        If objAdvCtrl Is Nothing Then
            ExpertisApp.GenerateMessage("No se puede crear el filtro.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If objAdvCtrl.GetDynamicFilter Is Nothing Then
            ExpertisApp.GenerateMessage("No se ha creado el filtro.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Select Case strEntidad
            Case "BdgFinca"
                ' ConstruirWhereGeneral from BdgFiltrosCIEmpresaAvanzada turns the dialog's Filter
                ' into text; each case stores that text, activates the entity's controls, then
                ' ticks its checkbox.
                Me.txtCriterioFinca.Text = ExpertisApp.ExecuteTask(Of Filter, String)(AddressOf BdgFiltrosCIEmpresaAvanzada.ConstruirWhereGeneral, objAdvCtrl.GetDynamicFilter)
                ActivarControles(strEntidad)
                ' Setting Checked to True raises chkFinca_CheckedChanged only if the box was
                ' unchecked, so the IN word is refreshed only on an actual change.
                Me.chkFinca.Checked = True
            Case "ObraCabecera"
                Me.txtCriterioObra.Text = ExpertisApp.ExecuteTask(Of Filter, String)(AddressOf BdgFiltrosCIEmpresaAvanzada.ConstruirWhereGeneral, objAdvCtrl.GetDynamicFilter)
                ActivarControles(strEntidad)
                Me.chkObra.Checked = True
            Case "Operario"
                Me.txtCriterioOperario.Text = ExpertisApp.ExecuteTask(Of Filter, String)(AddressOf BdgFiltrosCIEmpresaAvanzada.ConstruirWhereGeneral, objAdvCtrl.GetDynamicFilter)
                ActivarControles(strEntidad)
                Me.chkOperario.Checked = True
            Case "Centro"
                Me.txtCriterioCentro.Text = ExpertisApp.ExecuteTask(Of Filter, String)(AddressOf BdgFiltrosCIEmpresaAvanzada.ConstruirWhereGeneral, objAdvCtrl.GetDynamicFilter)
                ActivarControles(strEntidad)
                Me.chkCentro.Checked = True
        End Select
        ' Rebuilt after the criterion text is set, so the toolbar enabling in
        ' ConstruirWhereConsulta sees the new criterion.
        ConstruirWhereConsulta()
        CambiarNombrePestaña(Nothing) 'TABPAGE CONSULTA TIENE FILTRO
        ' Once the toolbar state is set, the cached consulta and advanced strings are cleared.
        mstrWhereConsulta = Nothing
        mstrWhereAvanzada = Nothing
        ' Every command in Filtros1 is unchecked, so none shows as selected after a special
        ' criterion is picked.
        For Each c As Janus.Windows.UI.CommandBars.UICommand In Filtros1.Commands
            c.Checked = Janus.Windows.UI.InheritableBoolean.False
        Next
    End Sub

    ''' <summary>
    ''' Enables the checkbox and the view and delete buttons of the entity just filtered; nothing
    ''' here disables a control. Finca and Obra enable their own operator combo outright. Operario
    ''' and Centro enable the Finca, Obra and Operario operator combos only where that criterion
    ''' text is longer than two characters, so "ab" leaves a combo disabled and "abc" enables it.
    ''' </summary>
    Protected Overridable Sub ActivarControles(ByVal strEntidad As String)
        Select Case strEntidad
            Case "BdgFinca"
                Me.chkFinca.Enabled = True
                Me.btnVerFiltroFinca.Enabled = True
                Me.btnDeleteFiltroFinca.Enabled = True
                Me.cmbOperadorFinca.Enabled = True
            Case "ObraCabecera"
                Me.chkObra.Enabled = True
                Me.btnVerFiltroObra.Enabled = True
                Me.btnDeleteFiltroObra.Enabled = True
                If Length(Me.txtCriterioObra.Text) > 2 Then
                    Me.cmbOperadorObra.Enabled = True
                End If
                Me.cmbOperadorObra.Enabled = True
            Case "Operario"
                Me.chkOperario.Enabled = True
                Me.btnVerFiltroOperario.Enabled = True
                Me.btnDeleteFiltroOperario.Enabled = True
                If Length(Me.txtCriterioFinca.Text) > 2 Then
                    Me.cmbOperadorFinca.Enabled = True
                End If
                If Length(Me.txtCriterioObra.Text) > 2 Then
                    Me.cmbOperadorObra.Enabled = True
                End If
                If Length(Me.txtCriterioOperario.Text) > 2 Then
                    Me.cmbOperadorOperario.Enabled = True
                End If
            Case "Centro"
                Me.chkCentro.Enabled = True
                Me.btnVerFiltroCentro.Enabled = True
                Me.btnDeleteFiltroCentro.Enabled = True
                If Length(Me.txtCriterioFinca.Text) > 2 Then
                    Me.cmbOperadorFinca.Enabled = True
                End If
                If Length(Me.txtCriterioObra.Text) > 2 Then
                    Me.cmbOperadorObra.Enabled = True
                End If
                If Length(Me.txtCriterioOperario.Text) > 2 Then
                    Me.cmbOperadorOperario.Enabled = True
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Keeps the membership word for the Finca criterion: " IN " when checked, "NOT IN " when not;
    ''' the next three handlers do the same for Obra, Operario and Centro.
    ''' </summary>
    Protected Overridable Sub chkFinca_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkFinca.CheckedChanged
        Me.txtInNotInFinca.Text = CStr(IIf(Me.chkFinca.Checked = True, " IN ", "NOT IN "))
    End Sub
    Protected Overridable Sub chkObra_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkObra.CheckedChanged
        Me.txtInNotInObra.Text = CStr(IIf(Me.chkObra.Checked = True, " IN ", "NOT IN "))
    End Sub
    Protected Overridable Sub chkOperario_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkOperario.CheckedChanged
        Me.txtInNotInOperario.Text = CStr(IIf(Me.chkOperario.Checked = True, " IN ", "NOT IN "))
    End Sub
    Protected Overridable Sub chkCentro_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkCentro.CheckedChanged
        Me.txtInNotInCentro.Text = CStr(IIf(Me.chkCentro.Checked = True, " IN ", "NOT IN "))
    End Sub

    ''' <summary>
    ''' Stores the joining word for the Finca criterion: " AND " when the combo value equals
    ''' enumOperandos.BkAnd, " OR " for any other value.
    ''' </summary>
    Protected Overridable Sub cmbOperadorFinca_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbOperadorFinca.ValueChanged
        Me.txtOrAndFinca.Text = CStr(IIf(Me.cmbOperadorFinca.Value = enumOperandos.BkAnd, " AND ", " OR "))
    End Sub

    Protected Overridable Sub cmbOperadorObra_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbOperadorObra.ValueChanged
        Me.txtOrAndObra.Text = CStr(IIf(Me.cmbOperadorObra.Value = enumOperandos.BkAnd, " AND ", " OR "))
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is wired to cmbOperadorOperario and writes txtOrAndOperario.
    ''' </summary>
    Protected Overridable Sub cmbOperadorCategoria_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbOperadorOperario.ValueChanged
        Me.txtOrAndOperario.Text = CStr(IIf(Me.cmbOperadorOperario.Value = enumOperandos.BkAnd, " AND ", " OR "))
    End Sub
    Protected Overridable Sub cmbOperadorCentro_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbOperadorCentro.ValueChanged
        Me.txtOrAndCentro.Text = CStr(IIf(Me.cmbOperadorCentro.Value = enumOperandos.BkAnd, " AND ", " OR "))
    End Sub

    ''' <summary>
    ''' mstrWhereGeneral is built only when empty, so it acts as a cache that must be cleared before
    ''' changed general fields take effect. The advanced part is rebuilt on every call, but it keeps
    ''' its previous value when ConstruirStrAvanzada produces nothing. Both go into a
    ''' DataConstruirFiltroEspecial, and ConstruirFiltroEspecial, run through
    ''' ExpertisApp.ExecuteTask, yields mstrWhereConsulta. The function always returns True.
    ''' </summary>
    Protected Overridable Function ConstruirWhereConsulta() As Boolean
        If Length(mstrWhereGeneral) <= 0 Then ConstruirStrGeneral()
        ConstruirStrAvanzada()

        Dim dtcConsulta As New DataConstruirFiltroEspecial(mstrWhereGeneral, mstrWhereAvanzada)

        mstrWhereConsulta = ExpertisApp.ExecuteTask(Of DataConstruirFiltroEspecial, String)(AddressOf ConstruirFiltroEspecial, dtcConsulta)

        ' Only the advanced condition and the Finca, Obra, Operario and Centro criterion boxes
        ' are tested here.
        If Length(mstrWhereAvanzada) > 0 Or Length(Me.txtCriterioFinca.Text) > 0 Or Length(Me.txtCriterioObra.Text) > 0 Or Length(Me.txtCriterioOperario.Text) > 0 Or Length(Me.txtCriterioCentro.Text) > 0 Then
            ' The three commands are enabled or disabled together; for example, a Centro criterion
            ' alone is enough to enable all of them.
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
    ''' Converts the Filter built from the form fields into text through ConstruirWhereGeneral under
    ''' ExpertisApp.ExecuteTask. GenerateFilterCriteria also calls RellenarGeneralInfo, so that runs
    ''' on every rebuild of the general string.
    ''' </summary>
    Protected Overridable Sub ConstruirStrGeneral()
        Dim dtcGeneral As Filter = GenerateFilterCriteria()

        Me.mstrWhereGeneral = ExpertisApp.ExecuteTask(Of Filter, String)(AddressOf ConstruirWhereGeneral, dtcGeneral)

    End Sub

    ''' <summary>
    ''' Does nothing unless RellenarAdvInfo returns True.
    ''' </summary>
    Protected Overridable Sub ConstruirStrAvanzada()
        If RellenarAdvInfo() Then
            Dim strModoAOperar As String = String.Empty

            ' The selected tab key picks the entity the advanced rows apply to; any other tab
            ' leaves the mode empty, and that empty value is still passed on.
            Select Case Me.TabDatos.SelectedTab.Key
                Case "Fincas"
                    strModoAOperar = "BdgFinca"
                Case "Obras"
                    strModoAOperar = "ObraCabecera"
                Case "Operarios"
                    strModoAOperar = "Operario"
                Case "Centros"
                    strModoAOperar = "Centro"
            End Select
            ' With no entries in SuperBusquedaInfo, the previous mstrWhereAvanzada stays as it
            ' was.
            If Me.SuperBusquedaInfo.Length > 0 Then
                Dim dtWA As New DataConstruirWhereAvanzada(Me.SuperBusquedaInfo, strModoAOperar)
                Me.mstrWhereAvanzada = ExpertisApp.ExecuteTask(Of DataConstruirWhereAvanzada, String)(AddressOf ConstruirWhereAvanzada, dtWA)
            End If
            ' ReDim Preserve to upper bound -1 leaves a zero-length array, so rows gathered for
            ' this build are not reused by the next call.
            ReDim Preserve Me.SuperBusquedaInfo(-1)
        End If
    End Sub

    ''' <summary>
    ''' Adds one condition per field that holds a value, so empty fields add nothing and an
    ''' all-empty form gives an empty Filter. Text and combo values are compared with Equal as
    ''' strings.
    ''' </summary>
    Protected Overridable Function GenerateFilterCriteria() As Cyrinex.Expertis.Engine.Filter
        Dim fltFiltroCabecera As New Cyrinex.Expertis.Engine.Filter

        If Length(Me.advExplotacionFinca.Text) > 0 Then fltFiltroCabecera.Add("IDExplotacionFinca", FilterOperator.Equal, Me.advExplotacionFinca.Text, FilterType.String)
        If Length(Me.advZonaFinca.Text) > 0 Then fltFiltroCabecera.Add("IDZonaFinca", FilterOperator.Equal, Me.advZonaFinca.Text, FilterType.String)
        If Length(Me.advIDFinca.Text) > 0 Then fltFiltroCabecera.Add("CFinca", FilterOperator.Equal, Me.advIDFinca.Text, FilterType.String)
        If Length(Me.advIDpropietario.Text) > 0 Then fltFiltroCabecera.Add("IDpropietario", FilterOperator.Equal, Me.advIDpropietario.Text, FilterType.String)
        If Length(Me.advIDFincaPadre.Text) > 0 Then fltFiltroCabecera.Add("FincaPadre", FilterOperator.Equal, Me.advIDFincaPadre.Text, FilterType.String)
        If Length(Me.advIDMunicipioSigpac.Text) > 0 Then fltFiltroCabecera.Add("IDMunicipioSigpac", FilterOperator.Equal, Me.advIDMunicipioSigpac.Text, FilterType.String)

        ' The grid held in CIPrimaryObject picks the date column: FechaAlbaran for GridVentas,
        ' Fecha otherwise. Each bound is inclusive and added only when present, so filling only
        ' Desde gives a single >= condition.
        If Me.CIPrimaryObject Is GridVentas Then
            If Length(clbFechaDesde.Text) > 0 Then fltFiltroCabecera.Add("FechaAlbaran", FilterOperator.GreaterThanOrEqual, clbFechaDesde.Value, FilterType.DateTime)
            If Length(clbFechaHasta.Text) > 0 Then fltFiltroCabecera.Add("FechaAlbaran", FilterOperator.LessThanOrEqual, clbFechaHasta.Value, FilterType.DateTime)
        Else
            If Length(clbFechaDesde.Text) > 0 Then fltFiltroCabecera.Add("Fecha", FilterOperator.GreaterThanOrEqual, clbFechaDesde.Value, FilterType.DateTime)
            If Length(clbFechaHasta.Text) > 0 Then fltFiltroCabecera.Add("Fecha", FilterOperator.LessThanOrEqual, clbFechaHasta.Value, FilterType.DateTime)
        End If

        If Length(AdvFincaSigpac.Text) > 0 Then fltFiltroCabecera.Add("FincaSigPac", FilterOperator.Equal, Me.AdvFincaSigpac.Text, FilterType.String)
        If Length(Me.AdvTipo.Value) > 0 Then fltFiltroCabecera.Add("IDTipo", FilterOperator.Equal, Me.AdvTipo.Value, FilterType.String)
        If Length(Me.AdvFamilia.Value) > 0 Then fltFiltroCabecera.Add("IDFamilia", FilterOperator.Equal, Me.AdvFamilia.Value, FilterType.String)
        If Length(Me.advSubFamilia.Value) > 0 Then fltFiltroCabecera.Add("IDSubfamilia", FilterOperator.Equal, Me.advSubFamilia.Value, FilterType.String)
        If Length(Me.AdvIDRegistroFitosanitario.Value) > 0 Then fltFiltroCabecera.Add("IDRegistroFitosanitario", FilterOperator.Equal, Me.AdvIDRegistroFitosanitario.Value, FilterType.String)
        If Me.CIPrimaryObject Is GridMateriales Then
            ' These combos have three states: Nz turns a null value into enumBoolean.NONE, which
            ' adds no condition, and any other value becomes a Boolean equality.
            If Nz(Me.cbxTieneRegistroFitosanitario.Value, enumBoolean.NONE) <> enumBoolean.NONE Then
                fltFiltroCabecera.Add("TieneRegistroFitosanitario", Cyrinex.Expertis.Engine.FilterOperator.Equal, Me.cbxTieneRegistroFitosanitario.Value, Cyrinex.Expertis.Engine.FilterType.Boolean)
            End If
            ' Under GridMateriales cbxTieneROMA feeds TieneFertilizacion, while under GridCentros
            ' it feeds TieneROMA; for any other grid it adds nothing.
            If Nz(Me.cbxTieneROMA.Value, enumBoolean.NONE) <> enumBoolean.NONE Then
                fltFiltroCabecera.Add("TieneFertilizacion", Cyrinex.Expertis.Engine.FilterOperator.Equal, Me.cbxTieneROMA.Value, Cyrinex.Expertis.Engine.FilterType.Boolean)
            End If
        End If

        If Length(Me.AdvIDMaterial.Value) > 0 Then
            fltFiltroCabecera.Add("IDMaterial", FilterOperator.Equal, Me.AdvIDMaterial.Value, FilterType.String)
        End If

        If Length(Me.txtNumeroIncripcionROPO.Text) > 0 Then
            fltFiltroCabecera.Add("NumeroIncripcionROPO", FilterOperator.Equal, Me.txtNumeroIncripcionROPO.Text, FilterType.String)
        End If
        ' TieneROPO is applied only when GridOperarios is the primary object; the ROPO and ROMA
        ' number fields apply for every grid.
        If Me.CIPrimaryObject Is GridOperarios AndAlso Nz(Me.cbxTieneROPO.Value, enumBoolean.NONE) <> enumBoolean.NONE Then
            fltFiltroCabecera.Add("TieneROPO", Cyrinex.Expertis.Engine.FilterOperator.Equal, Me.cbxTieneROPO.Value, Cyrinex.Expertis.Engine.FilterType.Boolean)
        End If
        If Length(Me.txtNumeroIncripcionROMA.Text) > 0 Then
            fltFiltroCabecera.Add("NumeroIncripcionROMA", FilterOperator.Equal, Me.txtNumeroIncripcionROMA.Text, FilterType.String)
        End If
        If Me.CIPrimaryObject Is GridCentros Then
            If Nz(Me.cbxTieneROMA.Value, enumBoolean.NONE) <> enumBoolean.NONE Then
                fltFiltroCabecera.Add("TieneROMA", Cyrinex.Expertis.Engine.FilterOperator.Equal, Me.cbxTieneROMA.Value, Cyrinex.Expertis.Engine.FilterType.Boolean)
            End If
        End If

        If Length(Me.AdvIDAnalisis.Value) > 0 Then
            fltFiltroCabecera.Add("IDAnalisis", FilterOperator.Equal, Me.AdvIDAnalisis.Value, FilterType.String)
        End If

        ' For GridVentas the registro combo filters no column of its own: SI adds an
        ' IsNullFilterItem on IDObra with False, NO adds one with True, and NONE adds nothing.
        If (Me.CIPrimaryObject Is GridVentas) AndAlso (Nz(Me.cbxTieneRegistroFitosanitario.Value, enumBoolean.NONE) <> enumBoolean.NONE) Then
            If Me.cbxTieneRegistroFitosanitario.Value = enumBoolean.SI Then
                fltFiltroCabecera.Add(New IsNullFilterItem("IDObra", False))
            ElseIf Me.cbxTieneRegistroFitosanitario.Value = enumBoolean.NO Then
                fltFiltroCabecera.Add(New IsNullFilterItem("IDObra", True))
            End If
        End If

        ' RellenarGeneralInfo runs after every condition has been added and before the Filter is
        ' returned.
        RellenarGeneralInfo()
        Return fltFiltroCabecera

    End Function
#End Region

End Class
