' Runs the advanced company search screen: when a query starts, it cancels the default load,
' builds a WHERE clause for the selected tab and fills that tab's grid from a view through
' FiltrosCIEmpresaAvanzada tasks. Advanced criteria flow in one direction:
' ValidaCriteriosAvanzados checks each entered criterion's in/not-in choice and join operator,
' RellenarAdvInfo appends one SuperAdvInfo per criterion to the shared SuperBusquedaInfo array,
' and ConstruirStrAvanzada turns that array into mstrWhereAvanzada and empties it again. The
' Ventas tab instead merges Filter objects built here, including GenerateFilterCriteria, into a
' where string and a per-account billing query. Option Compare Text makes the tab-key comparisons
' in Select Case, = and <> case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.DataAccess
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.Classes
Imports Cyrinex.Expertis.Engine.UI
Partial Public Class CIEmpresasAvanzadas
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    ''' <summary>
    ''' Builds mstrWhereAvanzada from the advanced criteria only when RellenarAdvInfo validates and
    ''' fills SuperBusquedaInfo; if validation fails, nothing is built and the array is not reset.
    ''' </summary>
    Private Sub ConstruirStrAvanzada()

        If RellenarAdvInfo Then
            Dim Entidad As String = String.Empty

            ' The entity tells the where-building task which table the criteria must relate to;
            ' Categorias maps to "Empresa" like Empresas, and any other key, such as Ventas,
            ' leaves it empty.
            Select Case TabDatos.SelectedTab.Key
                Case "Empresas"
                    Entidad = "Empresa"
                Case "Actividades"
                    Entidad = "EmpresaActividad"
                Case "Categorias"
                    Entidad = "Empresa"
                Case "Personas"
                    Entidad = "EmpresaPersona"
            End Select

            ' mstrWhereAvanzada is assigned only when at least one criterion entry exists; with no
            ' entries it keeps whatever value it already had.
            If SuperBusquedaInfo.Length > 0 Then

                Dim ConsCriterioAvanzada As New FiltrosCIEmpresaAvanzada.DataConstruirWhereAvanzada
                ConsCriterioAvanzada.advInfo = SuperBusquedaInfo
                ConsCriterioAvanzada.entidad = Entidad

                ' The where string is produced by FiltrosCIEmpresaAvanzada.ConstruirWhereAvanzada
                ' through ExpertisApp.ExecuteTask, from the entries and the entity chosen above.
                mstrWhereAvanzada = ExpertisApp.ExecuteTask(Of FiltrosCIEmpresaAvanzada.DataConstruirWhereAvanzada, String)(AddressOf FiltrosCIEmpresaAvanzada.ConstruirWhereAvanzada, ConsCriterioAvanzada)
            End If
            ' Resets the array to zero elements (upper bound -1), so the next RellenarAdvInfo call
            ' appends from index 0; without this, each query would add its criteria to those of
            ' the previous one.
            ReDim Preserve SuperBusquedaInfo(-1)

        End If

    End Sub

    ''' <summary>
    ''' Builds the account-level filter used by the Ventas tab: each non-empty advanced field adds
    ''' one condition and empty fields add no restriction, using equality for codes and LIKE for
    ''' town and province.
    ''' </summary>
    Private Function GenerateFilterCriteria() As Cyrinex.Expertis.Engine.Filter
        Dim filter As New Cyrinex.Expertis.Engine.Filter
        If Length(AdvIDEmpresa.Text) > 0 Then _
                filter.Add("IDEmpresa", FilterOperator.Equal, AdvIDEmpresa.Text, FilterType.[String])

        If Length(AdvIDCNAE.Text) > 0 Then _
                filter.Add("IDCNAE", FilterOperator.Equal, AdvIDCNAE.Text, FilterType.[String])

        ' The tri-state combo only filters when it holds a definite value; NotDefined accepts
        ' accounts with either value.
        If Me.cbxListaRobinson.Value <> enumBoolean.NotDefined Then _
                filter.Add("ListaRobinson", FilterOperator.Equal, Me.cbxListaRobinson.Value, FilterType.[Boolean])

        If Length(advCodPostal.Text) > 0 Then _
               filter.Add("CodPostal", FilterOperator.Equal, advCodPostal.Text, FilterType.[String])

        If Length(Me.txtPoblacion.Text) > 0 Then _
            filter.Add(New LikeFilterItem("Poblacion", Me.txtPoblacion.Text))

        If Length(Me.txtProvincia.Text) > 0 Then _
            filter.Add(New LikeFilterItem("Provincia", Me.txtProvincia.Text))

        If Length(Me.advIDCentroGestion.Text) > 0 Then _
            filter.Add("IDCentroGestion", FilterOperator.Equal, Me.advIDCentroGestion.Text, FilterType.[String])

        If Length(Me.advIDZona.Text) > 0 Then _
            filter.Add("IDZona", FilterOperator.Equal, Me.advIDZona.Text, FilterType.[String])

        ' RellenarGeneralInfo runs as a side effect on every call; the returned filter is local,
        ' so that call cannot change it.
        RellenarGeneralInfo()
        Return filter
    End Function

    ''' <summary>
    ''' Validates the four advanced criteria in the fixed order Empresa, Actividad, Categoria,
    ''' Persona and shows a separate warning for every problem found instead of stopping at the
    ''' first.
    ''' </summary>
    Private Function ValidaCriteriosAvanzados() As Boolean
        Dim blnRet As Boolean = True
        ' Holds the tab key passed to ActivarControles on failure; each later failing check
        ' overwrites it, so the last one wins, while in/not-in failures for Empresa, Actividad or
        ' Categoria leave it unchanged and possibly empty.
        Dim ObjetoPestaña As String = String.Empty

        ' A criterion with text needs its in/not-in choice, which RellenarAdvInfo later copies
        ' into strInNotIn.
        If Length(txtCriterioEmpresa.Text) > 0 AndAlso Length(txtInNotInEmpresa.Text) = 0 Then
            ExpertisApp.GenerateMessage("Debe elegir si desea que la Cuenta esté o no en la selección del criterio de la Cuenta.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            blnRet = False
        End If

        If Length(txtCriterioActividad.Text) > 0 AndAlso Length(txtInNotInActividad.Text) = 0 Then
            ExpertisApp.GenerateMessage("Debe elegir si desea que la Actividad esté o no en la selección del criterio de la Actividad.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            blnRet = False
        End If

        If Length(txtCriterioCategoria.Text) > 0 AndAlso Length(txtInNotInCategoria.Text) = 0 Then
            ExpertisApp.GenerateMessage("Debe elegir si desea que la Categoria esté o no en la selección del criterio de la Categoria.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            blnRet = False
        End If

        If Length(txtCriterioPersona.Text) > 0 AndAlso Length(txtInNotInPersona.Text) = 0 Then
            ExpertisApp.GenerateMessage("Debe elegir si desea que la Persona esté o no en la selección del criterio de la Persona.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            blnRet = False
            ObjetoPestaña = "EmpresaPersona"
        End If

        ' A join operator is required on a criterion only if some later criterion in the fixed
        ' order is filled, since it links that criterion to the following ones; Persona is last
        ' and never needs one. Example: with Empresa and Persona filled and the Empresa operator
        ' empty, this check fails and ObjetoPestaña becomes "Empresa".
        If Length(txtCriterioEmpresa.Text) > 0 AndAlso _
           (Length(txtCriterioActividad.Text) > 0 Or Length(txtCriterioCategoria.Text) > 0 Or Length(txtCriterioPersona.Text) > 0) Then
            If Length(txtOrAndEmpresa.Text) <= 0 Then
                ExpertisApp.GenerateMessage("Debe elegir si desea que el resto de criterios, se una al de Empresa.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ObjetoPestaña = "Empresa"
                blnRet = False
            Else
                ' The operator combo is enabled here even if other checks in this method fail.
                cmbOperadorEmpresa.Enabled = True

            End If
        End If

        If Length(txtCriterioActividad.Text) > 0 AndAlso _
           (Length(txtCriterioCategoria.Text) > 0 Or Length(txtCriterioPersona.Text) > 0) Then

            If Length(txtOrAndActividad.Text) <= 0 Then
                ExpertisApp.GenerateMessage("Debe elegir si desea que el resto de criterios, se una al de Actividad.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ObjetoPestaña = "EmpresaActividad"
                blnRet = False
            Else
                cmbOperadorActividad.Enabled = True

            End If
        End If

        If Length(txtCriterioCategoria.Text) > 0 AndAlso _
           (Length(txtCriterioPersona.Text) > 0) Then

            If Length(txtOrAndCategoria.Text) <= 0 Then
                ExpertisApp.GenerateMessage("Debe elegir si desea que el resto de criterios, se una al de Categoria.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ObjetoPestaña = "EmpresaCategoria"
                blnRet = False
            Else
                cmbOperadorCategoria.Enabled = True

            End If
        End If

        ' On failure, ActivarControles receives the last recorded tab, for example
        ' "EmpresaCategoria" when only the Categoria join is missing.
        If blnRet Then
            Return True
        Else
            ActivarControles(ObjetoPestaña)
        End If

        Return False
    End Function

    ''' <summary>
    ''' Returns False only when validation fails, leaving SuperBusquedaInfo untouched; otherwise it
    ''' appends one entry per filled criterion in the order Empresa, Actividad, Categoria, Persona
    ''' and returns True even when no criterion is filled.
    ''' </summary>
    Private Function RellenarAdvInfo() As Boolean
        If ValidaCriteriosAvanzados() Then

            If Length(txtCriterioEmpresa.Text) > 0 Then
                Dim VarAdvInfo As New FiltrosCIEmpresaAvanzada.SuperAdvInfo()
                VarAdvInfo.strCriterio = Me.txtCriterioEmpresa.Text
                VarAdvInfo.strEntidad = "tbMaestroEmpresa"
                VarAdvInfo.strCampo = "IDEmpresa"
                VarAdvInfo.strAndOr = txtOrAndEmpresa.Text
                VarAdvInfo.strInNotIn = txtInNotInEmpresa.Text

                ' Grows the array by one and writes the new last slot; this needs
                ' SuperBusquedaInfo to be an allocated array, and when it is empty (upper bound
                ' -1) the first entry lands at index 0.
                ReDim Preserve SuperBusquedaInfo(UBound(SuperBusquedaInfo) + 1)
                SuperBusquedaInfo(UBound(SuperBusquedaInfo)) = VarAdvInfo
            End If

            If Length(txtCriterioActividad.Text) > 0 Then
                Dim VarAdvInfo As New FiltrosCIEmpresaAvanzada.SuperAdvInfo()
                VarAdvInfo.strCriterio = Me.txtCriterioActividad.Text
                VarAdvInfo.strEntidad = "tbEmpresaActividad"
                ' On the Personas tab the activity criterion is matched on company id rather than
                ' activity id; IIf returns Object, which is converted to String on assignment.
                VarAdvInfo.strCampo = IIf(TabDatos.SelectedTab.Key = "Personas", "IDEmpresa", "IDActividad")
                VarAdvInfo.strAndOr = txtOrAndActividad.Text
                VarAdvInfo.strInNotIn = txtInNotInActividad.Text

                ReDim Preserve SuperBusquedaInfo(UBound(SuperBusquedaInfo) + 1)
                SuperBusquedaInfo(UBound(SuperBusquedaInfo)) = VarAdvInfo
            End If

            If Length(txtCriterioCategoria.Text) > 0 Then
                Dim VarAdvInfo As New FiltrosCIEmpresaAvanzada.SuperAdvInfo()
                VarAdvInfo.strCriterio = Me.txtCriterioCategoria.Text
                VarAdvInfo.strEntidad = "tbEmpresaCategoria"
                VarAdvInfo.strCampo = "IDEmpresa"
                VarAdvInfo.strAndOr = txtOrAndCategoria.Text
                VarAdvInfo.strInNotIn = txtInNotInCategoria.Text

                ReDim Preserve SuperBusquedaInfo(UBound(SuperBusquedaInfo) + 1)
                SuperBusquedaInfo(UBound(SuperBusquedaInfo)) = VarAdvInfo
            End If

            If Length(txtCriterioPersona.Text) > 0 Then
                Dim VarAdvInfo As New FiltrosCIEmpresaAvanzada.SuperAdvInfo()
                VarAdvInfo.strCriterio = Me.txtCriterioPersona.Text
                VarAdvInfo.strEntidad = "tbEmpresaPersona"
                ' The person criterion is matched on person id only on the Personas tab and on
                ' company id on every other tab.
                VarAdvInfo.strCampo = IIf(TabDatos.SelectedTab.Key = "Personas", "IDPersona", "IDEmpresa")
                VarAdvInfo.strAndOr = txtOrAndPersona.Text
                VarAdvInfo.strInNotIn = txtInNotInPersona.Text

                ReDim Preserve SuperBusquedaInfo(UBound(SuperBusquedaInfo) + 1)
                SuperBusquedaInfo(UBound(SuperBusquedaInfo)) = VarAdvInfo
            End If

            ' No criterion follows the final entry, so validation never required its operator; it
            ' defaults to " AND " so every entry carries a join. Example: with only Actividad
            ' filled, the single entry's strAndOr becomes " AND ".
            If SuperBusquedaInfo.Length > 0 AndAlso Length(SuperBusquedaInfo(UBound(SuperBusquedaInfo)).strAndOr) <= 0 Then
                SuperBusquedaInfo(UBound(SuperBusquedaInfo)).strAndOr = " AND "
            End If
        Else
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Replaces the base query with a tab-specific load: setting e.Cancel stops the default
    ''' execution, and the handler fills only the selected tab's grid.
    ''' </summary>
    Private Sub CIEmpresasAvanzadas_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        e.Cancel = True
        ' Nothing loads while RecordsState is None, yet the state is still set to DataLoaded at
        ' the end.
        If RecordsState <> Cyrinex.Expertis.Engine.UI.RecordsState.None Then
            Dim Cargar As Boolean = True

            ' Every tab except Ventas gets its where string from ConstruirWhereConsulta after
            ' mstrWhereGeneral is cleared; an empty result skips the load and leaves the grid's
            ' current data in place.
            If TabDatos.SelectedTab.Key <> "Ventas" Then
                mstrWhereGeneral = String.Empty
                ConstruirWhereConsulta()
                If Length(mstrWhereConsulta) <= 0 Then Cargar = False
            End If

            If Cargar Then
                ' All three commands are disabled first and each case then re-enables those that
                ' apply: Empresas adds activities, Actividades mail and update, Personas add and
                ' mail, Ventas add, while Categorias leaves all three off.
                ExecuteActions.Commands(cnADDACTIVIDADES).Enabled = Janus.Windows.UI.InheritableBoolean.False
                ExecuteActions.Commands(cnUPDATEACTIVIDADES).Enabled = Janus.Windows.UI.InheritableBoolean.False
                ExecuteActions.Commands(cnENVIOMASIVOMAIL).Enabled = Janus.Windows.UI.InheritableBoolean.False
                Select Case TabDatos.SelectedTab.Key
                    Case "Empresas"
                        ExecuteActions.Commands(cnADDACTIVIDADES).Enabled = Janus.Windows.UI.InheritableBoolean.True
                        Dim Datos As New FiltrosCIEmpresaAvanzada.DataSuperBusquedaAvanzada(mstrWhereConsulta, "vCIEmpresasAvanzadas")
                        Dim dtEmpresas As DataTable = ExpertisApp.ExecuteTask(Of FiltrosCIEmpresaAvanzada.DataSuperBusquedaAvanzada, DataTable)(AddressOf FiltrosCIEmpresaAvanzada.SuperBusquedaAvanzada, Datos)
                        ' The check column is added to the table before binding so rows can be
                        ' ticked; the Categorias grid does not get one.
                        GridEmpresas.AddCheckColumnToDataSource(dtEmpresas, Nothing)
                        GridEmpresas.DataSource = dtEmpresas
                        BindEditEvents(dtEmpresas)
                        SetCIPrimaryObject(GridEmpresas, False)

                    Case "Actividades"
                        ExecuteActions.Commands(cnENVIOMASIVOMAIL).Enabled = Janus.Windows.UI.InheritableBoolean.True
                        ExecuteActions.Commands(cnUPDATEACTIVIDADES).Enabled = Janus.Windows.UI.InheritableBoolean.True
                        Dim Datos As New FiltrosCIEmpresaAvanzada.DataSuperBusquedaAvanzada(mstrWhereConsulta, "vCIActividadesAvanzadas")
                        Dim dtActividades As DataTable = ExpertisApp.ExecuteTask(Of FiltrosCIEmpresaAvanzada.DataSuperBusquedaAvanzada, DataTable)(AddressOf FiltrosCIEmpresaAvanzada.SuperBusquedaAvanzada, Datos)
                        GridActividades.AddCheckColumnToDataSource(dtActividades, Nothing)
                        GridActividades.DataSource = dtActividades
                        BindEditEvents(dtActividades)
                        SetCIPrimaryObject(GridActividades, False)

                    Case "Categorias"
                        Dim Datos As New FiltrosCIEmpresaAvanzada.DataSuperBusquedaAvanzada(mstrWhereConsulta, "vCICategoriasAvanzadas")
                        Dim dtCategorias As DataTable = ExpertisApp.ExecuteTask(Of FiltrosCIEmpresaAvanzada.DataSuperBusquedaAvanzada, DataTable)(AddressOf FiltrosCIEmpresaAvanzada.SuperBusquedaAvanzada, Datos)
                        GridCategorias.DataSource = dtCategorias
                        BindEditEvents(dtCategorias)
                        SetCIPrimaryObject(GridCategorias, False)

                    Case "Personas"
                        ExecuteActions.Commands(cnADDACTIVIDADES).Enabled = Janus.Windows.UI.InheritableBoolean.True
                        ExecuteActions.Commands(cnENVIOMASIVOMAIL).Enabled = Janus.Windows.UI.InheritableBoolean.True
                        Dim Datos As New FiltrosCIEmpresaAvanzada.DataSuperBusquedaAvanzada(mstrWhereConsulta, "vCIPersonasAvanzadas")
                        Dim dtPersonas As DataTable = ExpertisApp.ExecuteTask(Of FiltrosCIEmpresaAvanzada.DataSuperBusquedaAvanzada, DataTable)(AddressOf FiltrosCIEmpresaAvanzada.SuperBusquedaAvanzada, Datos)
                        GridPersonas.AddCheckColumnToDataSource(dtPersonas, Nothing)
                        GridPersonas.DataSource = dtPersonas
                        BindEditEvents(dtPersonas)
                        SetCIPrimaryObject(GridPersonas, False)

                    Case "Ventas"
                        ExecuteActions.Commands(cnADDACTIVIDADES).Enabled = Janus.Windows.UI.InheritableBoolean.True

                        ' Each amount bound is applied both as an ImporteA text condition and as a
                        ' nullable number passed to the billing task; an empty bound stays
                        ' Nothing. Example: from 100 and to empty give ImporteA >= 100 and
                        ' impoAsFacHasta Nothing.
                        Dim filterImporte As New Filter
                        Dim impoAsFacDesde As Nullable(Of Double)
                        Dim impoAsFacHasta As Nullable(Of Double)
                        If Length(txtImporteDesde.Value) > 0 Then
                            impoAsFacDesde = txtImporteDesde.Value
                            filterImporte.Add("ImporteA", FilterOperator.GreatherOrEqualThat, txtImporteDesde.Text, FilterType.Numeric)
                        End If
                        If Length(txtImporteHasta.Value) > 0 Then
                            impoAsFacHasta = txtImporteHasta.Value
                            filterImporte.Add("ImporteA", FilterOperator.SmallerOrEqualThat, txtImporteHasta.Text, FilterType.Numeric)
                        End If

                        ' Collects the article, type, family, subfamily and invoice date range
                        ' conditions; each empty field is left out.
                        Dim filterArtiFa As New Filter
                        If Length(Me.advIDArticulo.Text) > 0 Then _
                         filterArtiFa.Add("IDArticulo", FilterOperator.Equal, Me.advIDArticulo.Text, FilterType.[String])

                        If Length(Me.advIDTipo.Text) > 0 Then _
                        filterArtiFa.Add("IDTipo", FilterOperator.Equal, Me.advIDTipo.Text, FilterType.[String])

                        If Length(Me.advIDFamilia.Text) > 0 Then _
                         filterArtiFa.Add("IDFamilia", FilterOperator.Equal, Me.advIDFamilia.Text, FilterType.String)

                        If Length(Me.advIDSubFamilia.Text) > 0 Then _
                         filterArtiFa.Add("IDSubFamilia", FilterOperator.Equal, Me.advIDSubFamilia.Text, FilterType.[String])

                        If Len(Me.cbxFechaDesde.Text) > 0 Then _
                        filterArtiFa.Add("FechaFactura", FilterOperator.GreatherOrEqualThat, Me.cbxFechaDesde.Text, FilterType.DateTime)

                        If Len(Me.cbxFechaHasta.Text) > 0 Then _
                        filterArtiFa.Add("FechaFactura", FilterOperator.SmallerOrEqualThat, Me.cbxFechaHasta.Text, FilterType.DateTime)

                        ' Wraps the account criteria in their own Filter so they can be passed
                        ' separately to the billing task and also merged into the combined filter.
                        Dim filterCriterio As New Filter
                        filterCriterio.Add(GenerateFilterCriteria)

                        Dim filter As New Filter
                        filter.Add(filterArtiFa)
                        filter.Add(filterCriterio)
                        filter.Add(filterImporte)

                        ' Ventas does not call ConstruirWhereConsulta, so mstrWhereConsulta is
                        ' built here from the combination of all three groups, and the load
                        ' proceeds even when it is empty.
                        mstrWhereConsulta = ExpertisApp.ExecuteTask(Of Filter, String)(AddressOf FiltrosCIEmpresaAvanzada.CrearCriterioFiltrado, filter)

                        ' The billing query receives the criteria filter, the article filter and
                        ' the amount bounds separately, not the combined where string.
                        Dim dataFactReciFac As New FiltrosCIEmpresaAvanzada.dataCIFacturacionPorCuenta(filterCriterio, filterArtiFa, impoAsFacDesde, impoAsFacHasta)
                        Dim dtfacAgrupadaPorCuenta As DataTable = ExpertisApp.ExecuteTask(Of FiltrosCIEmpresaAvanzada.dataCIFacturacionPorCuenta, DataTable)(AddressOf FiltrosCIEmpresaAvanzada.FacturacionVentaPorCuenta, dataFactReciFac)
                        GridVentas.AddCheckColumnToDataSource(dtfacAgrupadaPorCuenta, Nothing)
                        GridVentas.DataSource = dtfacAgrupadaPorCuenta
                        BindEditEvents(dtfacAgrupadaPorCuenta)
                        SetCIPrimaryObject(GridVentas, False)
                End Select

            End If
        End If


        ' Reached on every path, including when no grid was loaded or the state was None.
        Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.DataLoaded

    End Sub
End Class
