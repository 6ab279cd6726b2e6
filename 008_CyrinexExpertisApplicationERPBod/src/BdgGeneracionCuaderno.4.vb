' Wires the result grids' context actions, manages named advanced filters, and opens related
' records from the selected grid row. A filter lives in shared form state: mstrWhereAvanzada,
' FiltroAvanzadoInfo (the where text plus up to four side criteria) and FiltrosGenerales (values
' of the controls on the general tab). Saving writes the header first, uses the returned id to
' store the general values, then reloads the filter commands and clicks the new one. Loading
' reverses this by filling the controls back from the stored info. Option Compare Text makes every
' string comparison here case-insensitive, including command keys, control names and the edited
' where text.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.DatosInformes
Imports Cyrinex.Expertis.Engine

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Imports Cyrinex.Expertis.Business.BodegaCuadernoCampo
Imports Cyrinex.Expertis.Business.BodegaCuadernoCampo.BdgFiltroCIGeneral


Partial Public Class BdgGeneracionCuaderno
    Inherits CIMntoBase

    ''' <summary>
    ''' Each grid gets separator-grouped actions in the order they appear in its menu; every handler
    ''' reads key columns from that same grid's current row, so a new action must point at a handler
    ''' that reads the grid it is added to.
    ''' </summary>
    Protected Overridable Sub LoadGridActions()
        GridFincasSigpac.AddSeparator()
        GridFincasSigpac.Actions.Add(cnABRIR_FINCA_PADRE, AddressOf Me.AbrirFincaPadreDesdeFincasSigPac, ExpertisApp.GetIcon("component_yellow.ico"))
        GridFincasSigpac.AddSeparator()
        GridFincasSigpac.Actions.Add(cnABRIR_FINCA_TRABAJO, AddressOf Me.AbrirFincaTrabajoDesdeFincasSigPac, ExpertisApp.GetIcon("component_red.ico"))
        GridFincasSigpac.Actions.Add(cnABRIR_OBRA_CAMPAÑA, AddressOf Me.AbrirObraCampañaDesdeFincasSigPac, ExpertisApp.GetIcon("component_new.ico"))
        GridFincasSigpac.Actions.Add(cnABRIR_OBRA_PADRE, AddressOf Me.AbrirObraPadreDesdeFincasSigPac, ExpertisApp.GetIcon("component_new.ico"))
        GridFincasSigpac.AddSeparator()
        GridFincasSigpac.Actions.Add(cnABRIR_FINCA_SIGPAC, AddressOf Me.AbrirFincaDesdeFincasSigPac, ExpertisApp.GetIcon("component_green.ico"))

        GridOperarios.AddSeparator()
        GridOperarios.Actions.Add(cnABRIR_FINCA_PADRE, AddressOf Me.AbrirFincaPadreDesdeOperario, ExpertisApp.GetIcon("component_yellow.ico"))
        GridOperarios.Actions.Add(cnABRIR_FINCA_TRABAJO, AddressOf Me.AbrirFincaTrabajoDesdeOperario, ExpertisApp.GetIcon("component_red.ico"))
        GridOperarios.AddSeparator()
        GridOperarios.Actions.Add(cnABRIR_OPERARIO, AddressOf Me.AbrirOperarioDesdeOperario, ExpertisApp.GetIcon("xPartesTrabajo.ico"))
        GridOperarios.Actions.Add(cnABRIR_PARTE_AGRUPADO, AddressOf Me.AbrirParteAgrupadoDesdeOperario, ExpertisApp.GetIcon("businessman_preferences.ico"))
        GridOperarios.Actions.Add(cnABRIR_OBRA, AddressOf Me.AbrirObraDesdeOperario, ExpertisApp.GetIcon("component_new.ico"))

        GridCentros.AddSeparator()
        GridCentros.Actions.Add(cnABRIR_FINCA_PADRE, AddressOf Me.AbrirFincaPadreDesdeCentros, ExpertisApp.GetIcon("component_yellow.ico"))
        GridCentros.Actions.Add(cnABRIR_FINCA_TRABAJO, AddressOf Me.AbrirFincaTrabajoDesdeCentros, ExpertisApp.GetIcon("component_red.ico"))
        GridCentros.AddSeparator()
        GridCentros.Actions.Add(cnABRIR_CENTRO, AddressOf Me.AbrirCentroDesdeCentros, ExpertisApp.GetIcon("xCentroTrabajo.ico"))
        GridCentros.Actions.Add(cnABRIR_PARTE_AGRUPADO, AddressOf Me.AbrirParteAgrupadoDesdeCentros, ExpertisApp.GetIcon("businessman_preferences.ico"))
        GridCentros.Actions.Add(cnABRIR_OBRA, AddressOf Me.AbrirObraDesdeCentros, ExpertisApp.GetIcon("component_new.ico"))

        GridMateriales.AddSeparator()
        GridMateriales.Actions.Add(cnABRIR_FINCA_PADRE, AddressOf Me.AbrirFincaPadreDesdeMateriales, ExpertisApp.GetIcon("component_yellow.ico"))
        GridMateriales.Actions.Add(cnABRIR_FINCA_TRABAJO, AddressOf Me.AbrirFincaTrabajoDesdeMateriales, ExpertisApp.GetIcon("component_red.ico"))
        GridMateriales.AddSeparator()
        GridMateriales.Actions.Add(cnABRIR_ARTICULO, AddressOf Me.AbrirArticuloDesdeMateriales, ExpertisApp.GetIcon("xArticulos.ico"))
        GridMateriales.Actions.Add(cnABRIR_PARTE_AGRUPADO, AddressOf Me.AbrirParteAgrupadoDesdeMateriales, ExpertisApp.GetIcon("businessman_preferences.ico"))
        GridMateriales.Actions.Add(cnABRIR_OBRA, AddressOf Me.AbrirObraDesdeMateriales, ExpertisApp.GetIcon("component_new.ico"))

        GridVentas.AddSeparator()
        GridVentas.Actions.Add(cnABRIR_FINCA_PADRE, AddressOf Me.AbrirFincaPadreDesdeVentas, ExpertisApp.GetIcon("component_yellow.ico"))
        GridVentas.Actions.Add(cnABRIR_FINCA_TRABAJO, AddressOf Me.AbrirFincaTrabajoDesdeVentas, ExpertisApp.GetIcon("component_red.ico"))
        GridVentas.AddSeparator()
        GridVentas.Actions.Add(cnABRIR_ARTICULO, AddressOf Me.AbrirArticuloDesdeVentas, ExpertisApp.GetIcon("xArticulos.ico"))
        GridVentas.Actions.Add(cnABRIR_CLIENTE, AddressOf Me.AbrirClienteDesdeVentas, ExpertisApp.GetIcon("xClientes.ico"))
        GridVentas.Actions.Add(cnABRIR_AV, AddressOf Me.AbrirAlbaranVentaDesdeVentas, ExpertisApp.GetIcon("xAlbaranesVenta.ico"))
        GridVentas.Actions.Add(cnABRIR_OBRA, AddressOf Me.AbrirObraDesdeVentas, ExpertisApp.GetIcon("component_new.ico"))

        GridAnalisis.AddSeparator()
        GridAnalisis.Actions.Add(cnABRIR_FINCA_PADRE, AddressOf Me.AbrirFincaPadreDesdeAnalisis, ExpertisApp.GetIcon("component_yellow.ico"))
        GridAnalisis.Actions.Add(cnABRIR_FINCA_TRABAJO, AddressOf Me.AbrirFincaTrabajoDesdeAnalisis, ExpertisApp.GetIcon("component_red.ico"))
        GridAnalisis.AddSeparator()
        GridAnalisis.Actions.Add(cnABRIR_ANALISIS_CABECERA, AddressOf Me.AbrirAnalisisDesdeAnalisis, ExpertisApp.GetIcon("xEstadistica.ico"))
        GridAnalisis.Actions.Add(cnABRIR_PARTE_AGRUPADO, AddressOf Me.AbrirParteAgrupadoDesdeAnalisis, ExpertisApp.GetIcon("businessman_preferences.ico"))

    End Sub




    ''' <summary>
    ''' Guarda un filtro avanzado
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Overridable Sub Save_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Save1.Click
        Dim objFiltro As frmSaveCriterios
        Dim objColFiltros As String() = New String() {}
        Dim objCommando As Janus.Windows.UI.CommandBars.UICommand
        Dim objGeneral As BdgFiltroCIGeneral.DataGuardarFiltro
        Dim id As String
        Dim fc1, fc2, fc3, fc4 As BdgFiltroCISuperior.ConfigFiltroSuperior

        ' Grows the array by one per command: it starts empty with UBound -1, so the first key
        ' goes to index 0, the second to index 1, and so on.
        For Each objCommando In Filtros1.Commands
            ReDim Preserve objColFiltros(UBound(objColFiltros) + 1)
            objColFiltros(UBound(objColFiltros)) = objCommando.Key
        Next

        'Pedimos el nombre del filtro
        objFiltro = New frmSaveCriterios
        ' The dialog gets the program's saved filters; its texto and IDFiltro are copied into
        ' FiltroAvanzadoInfo below.
        objFiltro.FiltrosInfo = FiltrosPrograma

        ' OrElse skips ConstruirWhereConsulta when an advanced where already exists, and AndAlso
        ' means the dialog is shown only when there is a where to save; cancelling it changes
        ' nothing.
        If (Length(mstrWhereAvanzada) > 0 OrElse ConstruirWhereConsulta()) AndAlso _
            objFiltro.ShowDialog = Windows.Forms.DialogResult.OK Then

            ' A filter loaded earlier is reused here, so saving after a load overwrites that
            ' object's fields rather than starting from scratch.
            If FiltroAvanzadoInfo Is Nothing Then
                FiltroAvanzadoInfo = New BdgFiltroCISuperior.FiltroSuperiorInfo
            End If

            FiltroAvanzadoInfo.DescFiltro = objFiltro.texto
            FiltroAvanzadoInfo.IDPrograma = ProgramInfo.ProgramID
            FiltroAvanzadoInfo.WhereAvanzada = mstrWhereAvanzada
            FiltroAvanzadoInfo.IDFiltro = objFiltro.IDFiltro


            ' Each side criterion is written only when its text box has text; an empty box clears
            ' the matching Filtro1 to Filtro4 on FiltroAvanzadoInfo.
            If Length(txtCriterioFinca.Text) > 0 Then
                fc1 = New BdgFiltroCISuperior.ConfigFiltroSuperior
                fc1.strWhere = txtCriterioFinca.Text
                fc1.blnIN = chkFinca.Checked
                ' An empty operator combo is stored as -1; CargarFiltro restores the operator only
                ' when it is above -1, so -1 means no operator was chosen.
                fc1.strOperador = Nz(cmbOperadorFinca.Value, -1)
                FiltroAvanzadoInfo.Filtro1 = fc1
            Else
                FiltroAvanzadoInfo.Filtro1 = Nothing
            End If
            If Length(txtCriterioObra.Text) > 0 Then
                fc2 = New BdgFiltroCISuperior.ConfigFiltroSuperior
                fc2.strWhere = txtCriterioObra.Text
                fc2.blnIN = chkObra.Checked
                fc2.strOperador = Nz(cmbOperadorObra.Value, -1)
                FiltroAvanzadoInfo.Filtro2 = fc2
            Else
                FiltroAvanzadoInfo.Filtro2 = Nothing
            End If
            If Length(txtCriterioOperario.Text) > 0 Then
                fc3 = New BdgFiltroCISuperior.ConfigFiltroSuperior
                fc3.strWhere = txtCriterioOperario.Text
                fc3.blnIN = chkOperario.Checked
                fc3.strOperador = Nz(cmbOperadorOperario.Value, -1)
                FiltroAvanzadoInfo.Filtro3 = fc3
            Else
                FiltroAvanzadoInfo.Filtro3 = Nothing
            End If
            If Length(txtCriterioCentro.Text) > 0 Then
                fc4 = New BdgFiltroCISuperior.ConfigFiltroSuperior
                fc4.strWhere = txtCriterioCentro.Text
                fc4.blnIN = chkCentro.Checked
                fc4.strOperador = Nz(cmbOperadorCentro.Value, -1)
                FiltroAvanzadoInfo.Filtro4 = fc4
            Else
                FiltroAvanzadoInfo.Filtro4 = Nothing
            End If


            'Guardamos las cabeceras
            id = ExpertisApp.ExecuteTask(Of BdgFiltroCISuperior.FiltroSuperiorInfo, String)(AddressOf BdgFiltroCISuperior.GuardarFiltro, FiltroAvanzadoInfo)

            'Guardamos los controles que se han ido rellenando
            If FiltrosGenerales.Length <= 0 Or Length(mstrWhereGeneral) <= 0 Then
                RellenarGeneralInfo()
            End If
            ' The general values are stored under the header id returned above.
            objGeneral = New BdgFiltroCIGeneral.DataGuardarFiltro(FiltrosGenerales, id)
            ExpertisApp.ExecuteTask(Of BdgFiltroCIGeneral.DataGuardarFiltro)(AddressOf BdgFiltroCIGeneral.GuardarFiltro, objGeneral)

            'Cambiamos ek nombre de la pestaña
            CambiarNombrePestaña(objFiltro.texto)

            ' Command keys are filter ids (CargarFiltro matches IDFiltro against Command.Key), so
            ' after the reload the newly saved filter is found by id and clicked so it becomes the
            ' checked filter.
            LoadFiltros()
            Filtros1.Commands.Item(id).InvokeOnClick()

        End If

    End Sub

    ''' <summary>
    ''' Borra un filtro
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Overridable Sub DeleteFiltros1_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles DeleteFiltros1.Click

        Dim objDatosDeleteFiltro As frmSaveCriterios

        objDatosDeleteFiltro = New frmSaveCriterios
        objDatosDeleteFiltro.Text = "Borrado de filtros"
        objDatosDeleteFiltro.Label.Text = "Seleccione el filtro que desea borrar"
        objDatosDeleteFiltro.FiltrosInfo = FiltrosPrograma

        If objDatosDeleteFiltro.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The id chosen in the dialog is passed as an Integer; the command list is reloaded
            ' only after the delete task returns.
            ExpertisApp.ExecuteTask(Of Integer)(AddressOf BdgFiltroCISuperior.DeleteFiltro, objDatosDeleteFiltro.IDFiltro)
            LoadFiltros()
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds FiltrosGenerales from the general tab: ReDim Preserve to -1 empties the array, then
    ''' each direct child control that is not a Label and has text adds one entry. For example, a
    ''' text box holding "5" becomes an entry with Campo set to its Name and Valor "5".
    ''' </summary>
    Protected Overridable Sub RellenarGeneralInfo()

        Dim objControl As Control
        Dim objGeneral As BdgFiltroCIGeneral.FiltroGeneralInfo

        ReDim Preserve FiltrosGenerales(-1)

        For Each objControl In TabPageGenerales.Controls
            ' GetType Is compares exact types, so only plain Label controls are skipped; empty
            ' controls are skipped so they are not stored as blank values.
            If objControl.GetType Is GetType(Label) OrElse Length(objControl.Text) <= 0 Then Continue For

            objGeneral = New BdgFiltroCIGeneral.FiltroGeneralInfo
            objGeneral.Campo = objControl.Name
            objGeneral.Valor = objControl.Text

            ReDim Preserve FiltrosGenerales(UBound(FiltrosGenerales) + 1)
            FiltrosGenerales(UBound(FiltrosGenerales)) = objGeneral
        Next

    End Sub

    ''' <summary>
    ''' Inverse of RellenarGeneralInfo: for each stored entry it scans the tab's controls by index
    ''' from 0 until the Name equals Campo, then sets that control's Text to Valor.
    ''' </summary>
    Protected Overridable Sub CargarCamposEnGeneral()

        Dim i As Integer
        Dim objControl As Control
        Dim objGeneral As BdgFiltroCIGeneral.FiltroGeneralInfo

        For Each objGeneral In FiltrosGenerales

            i = 0
            objControl = CType(TabPageGenerales.Controls(0), Control)

            ' Precondition: every stored Campo must name a control on the tab, otherwise the index
            ' moves past the last control and the indexer throws. Name matching ignores case
            ' because of Option Compare Text.
            Do While objControl.Name <> objGeneral.Campo
                i += 1
                objControl = CType(TabPageGenerales.Controls(i), Control)
            Loop

            TabPageGenerales.Controls.Item(i).Text = objGeneral.Valor

        Next

    End Sub

    ''' <summary>
    ''' Carga un filtro
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Overridable Sub CargarFiltro(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)

        Dim objCommando As Janus.Windows.UI.CommandBars.UICommand
        Dim objDatos As BdgFiltroCISuperior.FiltroSuperiorInfo
        Dim objGeneral As BdgFiltroCIGeneral

        ' Unchecks every other command so that only the clicked filter stays checked.
        For Each objCommando In Filtros1.Commands
            If objCommando.IsChecked AndAlso objCommando.Key <> e.Command.Key Then
                objCommando.Checked = Janus.Windows.UI.InheritableBoolean.False
            End If
        Next

        ' Finds the saved filter whose id matches the clicked command's key; only a match loads
        ' anything.
        For Each objDatos In FiltrosPrograma
            If objDatos.IDFiltro = e.Command.Key Then
                'limpiemos la grid para que sea mas visual
                ClearFilter.InvokeOnClick()

                'Recuperamos el where  para mostrarlo
                If Length(objDatos.WhereAvanzada) > 0 Then
                    mstrWhereAvanzada = objDatos.WhereAvanzada
                End If

                If Length(mstrWhereAvanzada) > 0 Then
                    'Cargamos los controles generales
                    objGeneral = New BdgFiltroCIGeneral
                    ' Loads the general values stored under this filter's key, writes them into
                    ' the tab's controls, and only after that builds the where.
                    FiltrosGenerales = ExpertisApp.ExecuteTask(Of Integer, BdgFiltroCIGeneral.FiltroGeneralInfo())(AddressOf BdgFiltroCIGeneral.CargarFiltros, e.Command.Key)
                    CargarCamposEnGeneral()

                    'Generamos el where para los filtros
                    ConstruirWhereConsulta()

                    ' Keeping the loaded object lets a later Save_Click update this same filter
                    ' object.
                    FiltroAvanzadoInfo = objDatos

                    'Cargamos los controles de la derecha

                    If Not objDatos.Filtro1 Is Nothing Then
                        txtCriterioFinca.Text = objDatos.Filtro1.strWhere
                        chkFinca.Checked = objDatos.Filtro1.blnIN
                        If objDatos.Filtro1.strOperador > -1 Then
                            cmbOperadorFinca.Value = objDatos.Filtro1.strOperador
                        End If
                        ActivarControles("BdgFinca")
                    End If
                    If Not objDatos.Filtro2 Is Nothing Then
                        txtCriterioObra.Text = objDatos.Filtro2.strWhere
                        chkObra.Checked = objDatos.Filtro2.blnIN
                        If objDatos.Filtro2.strOperador > -1 Then
                            cmbOperadorObra.Value = objDatos.Filtro2.strOperador
                        End If
                        ActivarControles("ObraCabecera")
                    End If
                    If Not objDatos.Filtro3 Is Nothing Then
                        txtCriterioOperario.Text = objDatos.Filtro3.strWhere
                        chkOperario.Checked = objDatos.Filtro3.blnIN
                        If objDatos.Filtro3.strOperador > -1 Then
                            cmbOperadorOperario.Value = objDatos.Filtro3.strOperador
                        End If
                        ActivarControles("Operario")
                    End If
                    If Not objDatos.Filtro4 Is Nothing Then
                        txtCriterioCentro.Text = objDatos.Filtro4.strWhere
                        chkCentro.Checked = objDatos.Filtro4.blnIN
                        If objDatos.Filtro4.strOperador > -1 Then
                            cmbOperadorCentro.Value = objDatos.Filtro4.strOperador
                        End If
                        ActivarControles("Centro")
                    End If

                    'Ponemos el nombre del filtro en la pestaña retocada
                    CambiarNombrePestaña(objDatos.DescFiltro)

                End If

            End If
        Next

    End Sub

    ''' <summary>
    ''' Muestra el filtro avanzado
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Overridable Sub btnAbrirFiltro_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles btnAbrirFiltro1.Click

        Dim WhereAvanzada As String

        ' The current where is built first so the SQL viewer shows an up-to-date text for editing.
        ConstruirWhereConsulta()

        WhereAvanzada = VerSQL(mstrWhereAvanzada)

        'Si han cambiado algo obtengo el where
        If mstrWhereAvanzada <> WhereAvanzada Then
            mstrWhereAvanzada = WhereAvanzada
            ' Resetting mstrWhereConsulta before rebuilding means the query where is rebuilt from
            ' the edited advanced text, and the tab name is set to Nothing because the filter now
            ' differs from the one it was loaded from.
            mstrWhereConsulta = Nothing
            ConstruirWhereConsulta()
            CambiarNombrePestaña(Nothing)
        End If

    End Sub

    Protected Overridable Sub AbrirFincaDesdeFincasSigPac()
        ' The cell text must be non-empty before the value is cast to Guid; an empty key column
        ' opens nothing.
        If Length(GridFincasSigpac.GetValue("IDFincaSigPac").ToString) > 0 Then
            AbrirFinca(CType(GridFincasSigpac.GetValue("IDFincaSigPac"), Guid))
        End If
    End Sub

    Protected Overridable Sub AbrirFincaPadreDesdeFincasSigPac()
        ' Same guard as above, reading the parent finca column of the current row.
        If Length(GridFincasSigpac.GetValue("IDFincaPadre").ToString) > 0 Then
            AbrirFinca(CType(GridFincasSigpac.GetValue("IDFincaPadre"), Guid))
        End If
    End Sub

    Protected Overridable Sub AbrirFincaTrabajoDesdeFincasSigPac()
        ' Same guard, reading the working finca column instead.
        If Length(GridFincasSigpac.GetValue("IDFinca").ToString) > 0 Then
            AbrirFinca(CType(GridFincasSigpac.GetValue("IDFinca"), Guid))
        End If
    End Sub

    Protected Overridable Sub AbrirObraPadreDesdeFincasSigPac()
        ' Unlike the finca handlers there is no guard: an empty obra cell becomes 0 through Nz,
        ' and AbrirObra is called with 0.
        AbrirObra(CLng(Nz(GridFincasSigpac.GetValue("IDObra"), 0)))
    End Sub

    Protected Overridable Sub AbrirObraCampañaDesdeFincasSigPac()
        ' Same as above but for the campaign obra column; an empty cell also reaches AbrirObra as
        ' 0.
        AbrirObra(CLng(Nz(GridFincasSigpac.GetValue("IDObraCampaña"), 0)))
    End Sub

    Protected Overridable Sub AbrirFincaTrabajoDesdeOperario()
        ' Same guard as the SIGPAC finca handlers, reading the IDFinca column from the operators
        ' grid.
        If Length(GridOperarios.GetValue("IDFinca").ToString) > 0 Then
            AbrirFinca(CType(GridOperarios.GetValue("IDFinca"), Guid))
        End If
    End Sub
End Class
