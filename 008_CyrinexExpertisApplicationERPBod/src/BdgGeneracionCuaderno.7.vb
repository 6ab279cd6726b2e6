' Part of the BdgGeneracionCuaderno form that checks the four advanced criteria (Finca, Obra,
' Operario, Centro), turns them into an ordered array of SuperAdvInfo search entries, and on each
' query fills the selected tab's grid from BdgFiltrosCIEmpresaAvanzada.SuperBusquedaAvanzada.
' RellenarAdvInfo runs ValidaCriteriosAvanzados first and appends entries only when it passes. The
' query handler shares the cached where strings mstrWhereConsulta and mstrWhereGeneral with the
' filter-clearing and filter-change handlers, which null them so the next query rebuilds them.
' Option Compare Text makes the string comparisons here case-insensitive, including the tab-key
' Select Case and IIf tests.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BodegaCuadernoCampo
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports System.Windows.Forms

Partial Public Class BdgGeneracionCuaderno
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

#Region "ControlesAvanzado"

    ''' <summary>
    ''' Checks every rule instead of stopping at the first failure, so several messages can appear
    ''' in one pass. A filled criterion needs its In/NotIn choice, and a filled criterion followed
    ''' by a later filled one (order Finca, Obra, Operario, Centro) needs its And/Or connector. The
    ''' last failing check that sets strTabDestino decides what ActivarControles receives; if only
    ''' the Finca, Obra or Operario In/NotIn checks fail, it stays an empty string.
    ''' </summary>
    Protected Overridable Function ValidaCriteriosAvanzados() As Boolean
        Dim bRet As Boolean = True
        Dim strTabDestino As String = String.Empty

        If Length(txtCriterioFinca.Text) > 0 AndAlso Length(txtInNotInFinca.Text) <= 0 Then
            ExpertisApp.GenerateMessage("Debe elegir si desea que la Finca esté o no en la selección del criterio de la Finca.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            bRet = False
        End If
        If Length(txtCriterioObra.Text) > 0 AndAlso Length(txtInNotInObra.Text) <= 0 Then
            ExpertisApp.GenerateMessage("Debe elegir si desea que la Obra esté o no en la selección del criterio de la Obra.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            bRet = False
        End If

        If Length(txtCriterioOperario.Text) > 0 AndAlso Length(txtInNotInOperario.Text) <= 0 Then
            ExpertisApp.GenerateMessage("Debe elegir si desea que el Operario esté o no en la selección del criterio del Operario.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            bRet = False
        End If

        If Length(txtCriterioCentro.Text) > 0 AndAlso Length(txtInNotInCentro.Text) <= 0 Then
            ExpertisApp.GenerateMessage("Debe elegir si desea que el Centro esté o no en la selección del criterio de la Centro.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Among the In/NotIn checks, only this one sets a target for ActivarControles.
            strTabDestino = "ObraCabecera"
            bRet = False
        End If

        'Controlar que si se ha rellenado FINCA y OBRA deba rellenarse el AndOr
        If Length(txtCriterioFinca.Text) > 0 AndAlso (Length(txtCriterioObra.Text) > 0 Or Length(txtCriterioOperario.Text) > 0 Or Length(txtCriterioCentro.Text) > 0) Then
            If Length(txtOrAndFinca.Text) <= 0 Then
                ExpertisApp.GenerateMessage("Debe elegir si desea que el resto de criterios, se una al de Finca.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                strTabDestino = "BdgFinca"
                bRet = False
            Else
                ' The operator combo is enabled only once its connector has a value.
                cmbOperadorFinca.Enabled = True
            End If
        End If

        ' Obra needs a connector only when Operario or Centro follows it; Finca comes before and
        ' does not count.
        If Length(txtCriterioObra.Text) > 0 AndAlso (Length(txtCriterioOperario.Text) > 0 Or Length(txtCriterioCentro.Text) > 0) Then
            If Length(txtOrAndObra.Text) <= 0 Then
                ExpertisApp.GenerateMessage("Debe elegir si desea que el resto de criterios, se una al de Obra.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                strTabDestino = "Operario"
                bRet = False
            Else
                cmbOperadorObra.Enabled = True
            End If
        End If

        ' Centro is last in the order, so no check ever requires txtOrAndCentro.
        If Length(txtCriterioOperario.Text) > 0 AndAlso Length(txtCriterioCentro.Text) > 0 Then
            If Length(txtOrAndOperario.Text) <= 0 Then
                ExpertisApp.GenerateMessage("Debe elegir si desea que el resto de criterios, se una al de Operario.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                strTabDestino = "Centro"
                bRet = False
            Else
                cmbOperadorOperario.Enabled = True
            End If
        End If

        If Not bRet Then
            Call ActivarControles(strTabDestino)
            Return False
        End If

        Return True

    End Function


    ''' <summary>
    ''' Returns False and leaves SuperBusquedaInfo untouched when validation fails. Otherwise
    ''' appends one SuperAdvInfo per filled criterion, in the fixed order Finca, Obra, Operario,
    ''' Centro, to whatever the array already holds, and returns True. For example, with Finca and
    ''' Centro filled and an empty starting array, Finca lands at index 0 and Centro at index 1.
    ''' </summary>
    Protected Overridable Function RellenarAdvInfo() As Boolean

        If Not ValidaCriteriosAvanzados() Then
            Return False
        End If

        'Apartado de Finca
        If Length(txtCriterioFinca.Text) > 0 Then

            Dim info As New BdgFiltrosCIEmpresaAvanzada.SuperAdvInfo

            info.strCriterio = txtCriterioFinca.Text
            info.strEntidad = "tbBdgFinca"
            info.strCampo = "CFinca"
            info.strAndOr = txtOrAndFinca.Text
            info.strInNotIn = txtInNotInFinca.Text

            ' UBound is read before growing, so SuperBusquedaInfo must already be an array. An
            ' empty one has UBound -1, giving ReDim (0) and a single slot at index 0; Preserve
            ' keeps the earlier entries.
            ReDim Preserve SuperBusquedaInfo(UBound(SuperBusquedaInfo) + 1)
            SuperBusquedaInfo(UBound(SuperBusquedaInfo)) = info

        End If

        'Apartado de Obra
        If Length(txtCriterioObra.Text) > 0 Then
            Dim infoO As New BdgFiltrosCIEmpresaAvanzada.SuperAdvInfo

            infoO.strCriterio = txtCriterioObra.Text
            infoO.strEntidad = "tbObraCabecera"
            ' The key field depends on the selected tab: IDFinca on Centros, IDObra on every other
            ' tab. IIf returns Object, which Option Strict Off lets pass into the String field.
            infoO.strCampo = IIf(TabDatos.SelectedTab.Key = "Centros", "IDFinca", "IDObra")
            infoO.strAndOr = txtOrAndObra.Text
            infoO.strInNotIn = txtInNotInObra.Text

            ReDim Preserve SuperBusquedaInfo(UBound(SuperBusquedaInfo) + 1)
            SuperBusquedaInfo(UBound(SuperBusquedaInfo)) = infoO

        End If

        'Apartado de Operario
        If Length(txtCriterioOperario.Text) > 0 Then
            Dim infoOp As New BdgFiltrosCIEmpresaAvanzada.SuperAdvInfo

            infoOp.strCriterio = txtCriterioOperario.Text
            infoOp.strEntidad = "tbObraTrabajo"
            infoOp.strCampo = "IDObra"
            infoOp.strAndOr = txtOrAndOperario.Text
            infoOp.strInNotIn = txtInNotInOperario.Text

            ReDim Preserve SuperBusquedaInfo(UBound(SuperBusquedaInfo) + 1)
            SuperBusquedaInfo(UBound(SuperBusquedaInfo)) = infoOp

        End If

        'Apartado de Centro
        If Length(txtCriterioCentro.Text) > 0 Then
            Dim infoOp As New BdgFiltrosCIEmpresaAvanzada.SuperAdvInfo

            infoOp.strCriterio = txtCriterioCentro.Text
            infoOp.strEntidad = "tbMaestroCentro"
            ' Same tab switch as for Obra: IDCentro on the Centros tab, IDFinca on any other tab.
            infoOp.strCampo = IIf(TabDatos.SelectedTab.Key = "Centros", "IDCentro", "IDFinca")
            infoOp.strAndOr = txtOrAndCentro.Text
            infoOp.strInNotIn = txtInNotInCentro.Text

            ReDim Preserve SuperBusquedaInfo(UBound(SuperBusquedaInfo) + 1)
            SuperBusquedaInfo(UBound(SuperBusquedaInfo)) = infoOp

        End If

        ' Validation never demands a connector on the last filled criterion, so the last entry may
        ' have an empty strAndOr and gets " AND " instead. For example, with only Finca filled and
        ' txtOrAndFinca blank, the single entry's strAndOr becomes " AND ". The Length test keeps
        ' UBound -1 from being used as an index when the array is empty.
        If SuperBusquedaInfo.Length > 0 AndAlso Length(SuperBusquedaInfo(UBound(SuperBusquedaInfo)).strAndOr) <= 0 Then
            SuperBusquedaInfo(UBound(SuperBusquedaInfo)).strAndOr = " AND "
        End If

        Return True

    End Function


#End Region

    ''' <summary>
    ''' Setting e.Cancel stops the base query so this handler loads the selected tab's grid itself.
    ''' Whether or not anything was loaded, RecordsState ends as Attached.
    ''' </summary>
    Protected Overridable Sub BdgGeneracionCuaderno_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting

        e.Cancel = True

        If RecordsState <> Engine.UI.RecordsState.Detached Then

            Dim bHayFiltroApl As Boolean = True
            ' Cleared so ConstruirWhereConsulta builds it again for this run.
            mstrWhereGeneral = String.Empty

            Call ConstruirWhereConsulta()

            ' And does not short-circuit, so ConstruirWhereConsulta runs a second time here even
            ' when mstrWhereConsulta is already filled. The grid load is skipped only when
            ' mstrWhereConsulta is still empty after that call returns False.
            If Length(mstrWhereConsulta) <= 0 And Not ConstruirWhereConsulta() Then
                If Length(mstrWhereConsulta) <= 0 Then bHayFiltroApl = False
            End If

            If bHayFiltroApl Then
                'Array "SuperBusquedaInfo" --> Variable que recoge la información necesaria para realizar la búsqeda selecionada en los controles 

                Select Case TabDatos.SelectedTab.Key

                    Case "FincasSigpac"
                        ' Each branch follows the same steps. It runs SuperBusquedaAvanzada
                        ' through ExecuteTask with the where clause and the grid's view name, adds
                        ' the check column to the returned table before binding it, hooks edit
                        ' events on that table, and makes the grid the primary object. A tab key
                        ' with no Case loads nothing.
                        Dim oFiltroBV As New BdgFiltrosCIEmpresaAvanzada.DataSuperBusquedaAvanzada(Me.mstrWhereConsulta, Me.GridFincasSigpac.ViewName)
                        Dim dtGrid As DataTable = ExpertisApp.ExecuteTask(Of BdgFiltrosCIEmpresaAvanzada.DataSuperBusquedaAvanzada, DataTable)(AddressOf BdgFiltrosCIEmpresaAvanzada.SuperBusquedaAvanzada, oFiltroBV)

                        Me.GridFincasSigpac.AddCheckColumnToDataSource(dtGrid)
                        Me.GridFincasSigpac.DataSource = dtGrid

                        Call BindEditEvents(dtGrid)

                        Call SetCIPrimaryObject(Me.GridFincasSigpac, False)

                    Case "Operarios"
                        Dim oFiltroBV As New BdgFiltrosCIEmpresaAvanzada.DataSuperBusquedaAvanzada(Me.mstrWhereConsulta, Me.GridOperarios.ViewName)
                        Dim dtGrid As DataTable = ExpertisApp.ExecuteTask(Of BdgFiltrosCIEmpresaAvanzada.DataSuperBusquedaAvanzada, DataTable)(AddressOf BdgFiltrosCIEmpresaAvanzada.SuperBusquedaAvanzada, oFiltroBV)

                        Me.GridOperarios.AddCheckColumnToDataSource(dtGrid)
                        Me.GridOperarios.DataSource = dtGrid

                        Call BindEditEvents(dtGrid)

                        Call SetCIPrimaryObject(Me.GridOperarios, False)

                    Case "Centros"
                        Dim oFiltroBV As New BdgFiltrosCIEmpresaAvanzada.DataSuperBusquedaAvanzada(Me.mstrWhereConsulta, Me.GridCentros.ViewName)
                        Dim dtGrid As DataTable = ExpertisApp.ExecuteTask(Of BdgFiltrosCIEmpresaAvanzada.DataSuperBusquedaAvanzada, DataTable)(AddressOf BdgFiltrosCIEmpresaAvanzada.SuperBusquedaAvanzada, oFiltroBV)

                        Me.GridCentros.AddCheckColumnToDataSource(dtGrid)
                        Me.GridCentros.DataSource = dtGrid

                        Call BindEditEvents(dtGrid)

                        Call SetCIPrimaryObject(Me.GridCentros, False)

                    Case "Materiales"
                        Dim oFiltroBV As New BdgFiltrosCIEmpresaAvanzada.DataSuperBusquedaAvanzada(Me.mstrWhereConsulta, Me.GridMateriales.ViewName)
                        Dim dtGrid As DataTable = ExpertisApp.ExecuteTask(Of BdgFiltrosCIEmpresaAvanzada.DataSuperBusquedaAvanzada, DataTable)(AddressOf BdgFiltrosCIEmpresaAvanzada.SuperBusquedaAvanzada, oFiltroBV)

                        Me.GridMateriales.AddCheckColumnToDataSource(dtGrid)
                        Me.GridMateriales.DataSource = dtGrid

                        Call BindEditEvents(dtGrid)

                        Call SetCIPrimaryObject(Me.GridMateriales, False)

                    Case "Analisis"
                        Dim oFiltroBV As New BdgFiltrosCIEmpresaAvanzada.DataSuperBusquedaAvanzada(Me.mstrWhereConsulta, Me.GridAnalisis.ViewName)
                        Dim dtGrid As DataTable = ExpertisApp.ExecuteTask(Of BdgFiltrosCIEmpresaAvanzada.DataSuperBusquedaAvanzada, DataTable)(AddressOf BdgFiltrosCIEmpresaAvanzada.SuperBusquedaAvanzada, oFiltroBV)

                        Me.GridAnalisis.AddCheckColumnToDataSource(dtGrid)
                        Me.GridAnalisis.DataSource = dtGrid

                        Call BindEditEvents(dtGrid)

                        Call SetCIPrimaryObject(Me.GridAnalisis, False)

                    Case "Ventas"
                        Dim oFiltroBV As New BdgFiltrosCIEmpresaAvanzada.DataSuperBusquedaAvanzada(Me.mstrWhereConsulta, Me.GridVentas.ViewName)
                        Dim dtGrid As DataTable = ExpertisApp.ExecuteTask(Of BdgFiltrosCIEmpresaAvanzada.DataSuperBusquedaAvanzada, DataTable)(AddressOf BdgFiltrosCIEmpresaAvanzada.SuperBusquedaAvanzada, oFiltroBV)

                        Me.GridVentas.AddCheckColumnToDataSource(dtGrid)
                        Me.GridVentas.DataSource = dtGrid

                        Call BindEditEvents(dtGrid)

                        Call SetCIPrimaryObject(Me.GridVentas, False)

                End Select

            End If

        End If

        ' Set even when the state was Detached or no filter applied.
        RecordsState = Engine.UI.RecordsState.Attached

    End Sub

    Protected Overridable Sub BdgGeneracionCuaderno_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterClearing

        Me.advExplotacionFinca.Value = DBNull.Value
        Me.advExplotacionFinca.Text = String.Empty
        Me.advZonaFinca.Value = DBNull.Value
        Me.advZonaFinca.Text = String.Empty
        Me.advIDFinca.Value = DBNull.Value
        Me.advIDFinca.Text = String.Empty
        Me.advIDpropietario.Value = DBNull.Value
        Me.advIDpropietario.Text = String.Empty
        Me.advIDFincaPadre.Value = DBNull.Value
        Me.advIDFincaPadre.Text = String.Empty
        Me.advIDMunicipioSigpac.Value = DBNull.Value
        Me.advIDMunicipioSigpac.Text = String.Empty
        Me.clbFechaDesde.Value = DBNull.Value
        Me.clbFechaDesde.Text = String.Empty
        Me.clbFechaHasta.Value = DBNull.Value
        Me.clbFechaHasta.Text = String.Empty

        'SIGPAC
        Me.AdvFincaSigpac.Value = DBNull.Value
        Me.AdvFincaSigpac.Text = String.Empty
        Me.AdvTipo.Value = DBNull.Value
        Me.AdvTipo.Text = String.Empty
        Me.AdvFamilia.Value = DBNull.Value
        Me.AdvFamilia.Text = String.Empty
        Me.advSubFamilia.Value = DBNull.Value
        Me.advSubFamilia.Text = String.Empty

        Me.AdvIDRegistroFitosanitario.Value = DBNull.Value
        Me.AdvIDRegistroFitosanitario.Text = String.Empty
        Me.cbxTieneRegistroFitosanitario.Value = BusinessEnum.enumBoolean.Todos

        'Material
        Me.AdvIDMaterial.Value = DBNull.Value
        Me.AdvIDMaterial.Text = String.Empty
        Me.txtNumeroIncripcionROPO.Text = String.Empty
        Me.cbxTieneROPO.Value = BusinessEnum.enumBoolean.Todos
        Me.txtNumeroIncripcionROMA.Text = String.Empty
        Me.cbxTieneROMA.Value = BusinessEnum.enumBoolean.Todos

        'Analisis
        Me.AdvIDAnalisis.Value = DBNull.Value
        Me.AdvIDAnalisis.Text = String.Empty

        VaciarFiltrosEspeciales("Finca")
        VaciarFiltrosEspeciales("Obra")
        VaciarFiltrosEspeciales("Operario")
        VaciarFiltrosEspeciales("Centro")

        ' Nulling the cached where strings makes the next query rebuild them from the now-empty
        ' controls.
        mstrWhereConsulta = Nothing
        mstrWhereAvanzada = Nothing
        mstrWhereGeneral = Nothing

        ' The Janus button takes an InheritableBoolean rather than a Boolean.
        Me.btnAbrirFiltro.Enabled = Janus.Windows.UI.InheritableBoolean.False


    End Sub

    ''' <summary>
    ''' Dropping both cached where strings makes the next QueryExecuting rebuild them, through
    ''' ConstruirWhereConsulta, from the current general filters.
    ''' </summary>
    Protected Overridable Sub CambiosFiltrosGenerales(ByVal sender As Object, ByVal e As System.EventArgs)

        mstrWhereGeneral = Nothing
        mstrWhereConsulta = Nothing

    End Sub


    ''' <summary>
    ''' Marks the Avanzados tab when any of the four criteria is filled: bold Verdana 8 in red, with
    ''' the default caption AVANZADOS. Otherwise it uses regular Verdana 8, the caption Avanzados
    ''' and the fore colour of the Generales tab. A passed strDesc replaces the caption; VB treats
    ''' Nothing as equal to an empty string, so passing "" also gets the default.
    ''' </summary>
    Protected Overridable Sub CambiarNombrePestaña(Optional ByVal strDesc As String = Nothing)

        'strDesc = Nothing --> Vaciar la pestaña de Avanzados

        Dim UIFont As Font
        Dim UIFore As Color

        With Me.TabCriterios

            UIFore = .TabPages("Generales").StateStyles.FormatStyle.ForeColor

            If Length(txtCriterioFinca.Text) = 0 And Length(txtCriterioObra.Text) = 0 And _
            Length(txtCriterioOperario.Text) = 0 And Length(txtCriterioCentro.Text) = 0 Then

                UIFont = New Font("verdana", 8, FontStyle.Regular)
                If strDesc = Nothing Then strDesc = "Avanzados"

            Else

                UIFont = New Font("verdana", 8, FontStyle.Bold)
                If strDesc = Nothing Then strDesc = "AVANZADOS"
                UIFore = Color.Red

            End If

            .TabPages("Avanzados").Text = strDesc
            .TabPages("Avanzados").StateStyles.FormatStyle.Font = UIFont
            .TabPages("Avanzados").StateStyles.FormatStyle.ForeColor = UIFore

        End With

    End Sub


    ''' <summary>
    ''' Shared by the four delete buttons. The clicked button's Tag is read late-bound, which Option
    ''' Strict Off allows, and is handed to VaciarFiltrosEspeciales as the group, where
    ''' FilterClearing passes the literal names Finca, Obra, Operario and Centro.
    ''' </summary>
    Protected Overridable Sub btnBorrar_Click(sender As Object, e As EventArgs) Handles btnDeleteFiltroOperario.Click, btnDeleteFiltroObra.Click, btnDeleteFiltroFinca.Click, btnDeleteFiltroCentro.Click

        VaciarFiltrosEspeciales(sender.tag)

    End Sub


End Class
