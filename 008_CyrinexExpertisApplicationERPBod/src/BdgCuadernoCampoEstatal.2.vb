' Adds context-menu actions to the record's detail grids, each opening a related screen for the
' selected row: operator, centre, plot, zone, item, grouped part, works, delivery note, invoice or
' client. Editing is also switched on or off from the current record's SoloLectura flag.
' LoadGridActions gives each grid a separator and one or more keyed actions, each bound to an
' overridable handler. Each handler reads one key column from the grid's current row and hands it
' to an opener such as AbrirFinca, AbrirObra or AbrirArticulo. Both the Navigated and
' RecordStateChanged events call BloquearDatos, which does nothing while the form's RecordsState
' is Locked.
#Region " Imports "

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.CommonMembers
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.DAConstants
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

#End Region

Partial Public Class BdgCuadernoCampoEstatal
  Inherits SimpleMnto

#Region " Interface de usuario "

#Region " Propiedades Protegidas "

#End Region

#Region " Métodos Protegidos"

  ''' <summary>
  ''' Registers the row actions for every grid. Each Actions.Add takes a key constant, the handler
  ''' delegate and an icon from ExpertisApp.GetIcon. The same key constant, for example
  ''' cnABRIR_FINCA_TRABAJO, is added to several grids because each grid has its own Actions
  ''' collection. Overriding classes can call this and then add more actions.
  ''' </summary>
  Protected Overridable Sub LoadGridActions()

    Me.GridOperarios.AddSeparator()
    Me.GridOperarios.Actions.Add(cnABRIR_OPERARIO, New ActionProcedure(AddressOf Me.AbrirOperarioDesdeOperario), Engine.UI.ExpertisApp.GetIcon("xPartesTrabajo.ico"))

    Me.GridCentros.AddSeparator()
    Me.GridCentros.Actions.Add(cnABRIR_CENTRO, New ActionProcedure(AddressOf Me.AbrirCentroDesdeCentros), Engine.UI.ExpertisApp.GetIcon("xCentroTrabajo.ico"))

    Me.GridAsesores.AddSeparator()
    Me.GridAsesores.Actions.Add(cnABRIR_OPERARIO, New ActionProcedure(AddressOf Me.AbrirOperarioDesdeGridAsesor), Engine.UI.ExpertisApp.GetIcon("xPartesTrabajo.ico"))

    Me.GridFincasSigpac.AddSeparator()
    ' Both plot actions on this grid end in AbrirFinca. The working-plot action passes the row's
    ' IDFinca, while the SIGPAC action passes IDFincaSigPac.
    Me.GridFincasSigpac.Actions.Add(cnABRIR_FINCA_TRABAJO, New ActionProcedure(AddressOf Me.AbrirFincaTrabajoDesdeFincasSigPac), Engine.UI.ExpertisApp.GetIcon("component_red.ico"))
    Me.GridFincasSigpac.Actions.Add(cnABRIR_FINCA_SIGPAC, New ActionProcedure(AddressOf Me.AbrirFincaDesdeFincasSigPac), Engine.UI.ExpertisApp.GetIcon("component_green.ico"))

    Me.GridZonas.AddSeparator()
    Me.GridZonas.Actions.Add(cnABRIR_ZONA, New ActionProcedure(AddressOf Me.AbrirZonaDesdeZonas), Engine.UI.ExpertisApp.GetIcon("xConsultaVisitas.ico"))

    Me.GridFitoParcela.AddSeparator()
    Me.GridFitoParcela.Actions.Add(cnABRIR_FINCA_TRABAJO, New ActionProcedure(AddressOf Me.AbrirFincaTrabajoDesdeFitoParcela), Engine.UI.ExpertisApp.GetIcon("component_red.ico"))
    ' The second separator splits the plot action from the item, grouped-part and works actions;
    ' the phytosanitary, advised-plot, seed, analysis, fertilisation and sales grids follow the
    ' same layout.
    Me.GridFitoParcela.AddSeparator()
    Me.GridFitoParcela.Actions.Add(cnABRIR_ARTICULO, New ActionProcedure(AddressOf Me.AbrirArticuloDesdeFitoParcela), Engine.UI.ExpertisApp.GetIcon("xArticulos.ico"))
    Me.GridFitoParcela.Actions.Add(cnABRIR_PARTE_AGRUPADO, New ActionProcedure(AddressOf Me.AbrirParteAgrupadoDesdeFitoParcela), Engine.UI.ExpertisApp.GetIcon("businessman_preferences.ico"))
    Me.GridFitoParcela.Actions.Add(cnABRIR_OBRA, New ActionProcedure(AddressOf Me.AbrirObraDesdeFitoParcela), Engine.UI.ExpertisApp.GetIcon("component_new.ico"))

    Me.GridParcelaAsesorada.AddSeparator()
    Me.GridParcelaAsesorada.Actions.Add(cnABRIR_FINCA_TRABAJO, New ActionProcedure(AddressOf Me.AbrirFincaTrabajoDesdeParcelaAsesorada), Engine.UI.ExpertisApp.GetIcon("component_red.ico"))
    Me.GridParcelaAsesorada.AddSeparator()
    Me.GridParcelaAsesorada.Actions.Add(cnABRIR_ARTICULO, New ActionProcedure(AddressOf Me.AbrirArticuloDesdeParcelaAsesorada), Engine.UI.ExpertisApp.GetIcon("xArticulos.ico"))
    Me.GridParcelaAsesorada.Actions.Add(cnABRIR_PARTE_AGRUPADO, New ActionProcedure(AddressOf Me.AbrirParteAgrupadoDesdeParcelaAsesorada), Engine.UI.ExpertisApp.GetIcon("businessman_preferences.ico"))
    Me.GridParcelaAsesorada.Actions.Add(cnABRIR_OBRA, New ActionProcedure(AddressOf Me.AbrirObraDesdeParcelaAsesorada), Engine.UI.ExpertisApp.GetIcon("component_new.ico"))

    Me.GridSemilla.AddSeparator()
    Me.GridSemilla.Actions.Add(cnABRIR_FINCA_TRABAJO, New ActionProcedure(AddressOf Me.AbrirFincaTrabajoDesdeSemilla), Engine.UI.ExpertisApp.GetIcon("component_red.ico"))
    Me.GridSemilla.AddSeparator()
    Me.GridSemilla.Actions.Add(cnABRIR_ARTICULO, New ActionProcedure(AddressOf Me.AbrirArticuloDesdeSemilla), Engine.UI.ExpertisApp.GetIcon("xArticulos.ico"))
    Me.GridSemilla.Actions.Add(cnABRIR_PARTE_AGRUPADO, New ActionProcedure(AddressOf Me.AbrirParteAgrupadoDesdeSemilla), Engine.UI.ExpertisApp.GetIcon("businessman_preferences.ico"))
    Me.GridSemilla.Actions.Add(cnABRIR_OBRA, New ActionProcedure(AddressOf Me.AbrirObraDesdeSemilla), Engine.UI.ExpertisApp.GetIcon("component_new.ico"))

    ' The post-harvest grid gets no plot action, only item, grouped part and works.
    Me.GridPostcosecha.AddSeparator()
    Me.GridPostcosecha.Actions.Add(cnABRIR_ARTICULO, New ActionProcedure(AddressOf Me.AbrirArticuloDesdePostcosecha), Engine.UI.ExpertisApp.GetIcon("xArticulos.ico"))
    Me.GridPostcosecha.Actions.Add(cnABRIR_PARTE_AGRUPADO, New ActionProcedure(AddressOf Me.AbrirParteAgrupadoDesdePostcosecha), Engine.UI.ExpertisApp.GetIcon("businessman_preferences.ico"))
    Me.GridPostcosecha.Actions.Add(cnABRIR_OBRA, New ActionProcedure(AddressOf Me.AbrirObraDesdePostcosecha), Engine.UI.ExpertisApp.GetIcon("component_new.ico"))

    Me.GridLocales.AddSeparator()
    Me.GridLocales.Actions.Add(cnABRIR_ARTICULO, New ActionProcedure(AddressOf Me.AbrirArticuloDesdeLocales), Engine.UI.ExpertisApp.GetIcon("xArticulos.ico"))
    Me.GridLocales.Actions.Add(cnABRIR_CENTRO, New ActionProcedure(AddressOf Me.AbrirCentroDesdeLocales), Engine.UI.ExpertisApp.GetIcon("xCentroTrabajo.ico"))

    Me.GridTransporte.AddSeparator()
    Me.GridTransporte.Actions.Add(cnABRIR_ARTICULO, New ActionProcedure(AddressOf Me.AbrirArticuloDesdeTransporte), Engine.UI.ExpertisApp.GetIcon("xArticulos.ico"))
    Me.GridTransporte.Actions.Add(cnABRIR_CENTRO, New ActionProcedure(AddressOf Me.AbrirCentroDesdeTransporte), Engine.UI.ExpertisApp.GetIcon("xCentroTrabajo.ico"))

    Me.GridAnalisisFitosanitarios.AddSeparator()
    Me.GridAnalisisFitosanitarios.Actions.Add(cnABRIR_FINCA_TRABAJO, New ActionProcedure(AddressOf Me.AbrirFincaTrabajoDesdeAnalisis), Engine.UI.ExpertisApp.GetIcon("component_red.ico"))
    Me.GridAnalisisFitosanitarios.AddSeparator()
    ' The header-analysis action sits between the plot action and the grouped-part action in this
    ' grid's menu.
    Me.GridAnalisisFitosanitarios.Actions.Add(cnABRIR_ANALISIS_CABECERA,
                                             New ActionProcedure(AddressOf Me.AbrirAnalisisDesdeAnalisis), Engine.UI.ExpertisApp.GetIcon("xEstadistica.ico"))
    Me.GridAnalisisFitosanitarios.Actions.Add(cnABRIR_PARTE_AGRUPADO, New ActionProcedure(AddressOf Me.AbrirParteAgrupadoDesdeAnalisis), Engine.UI.ExpertisApp.GetIcon("businessman_preferences.ico"))
    Me.GridFertilizacion.AddSeparator()
    Me.GridFertilizacion.Actions.Add(cnABRIR_FINCA_TRABAJO, New ActionProcedure(AddressOf Me.AbrirFincaTrabajoDesdeFertilizacion), Engine.UI.ExpertisApp.GetIcon("component_red.ico"))
    Me.GridFertilizacion.AddSeparator()
    Me.GridFertilizacion.Actions.Add(cnABRIR_ARTICULO, New ActionProcedure(AddressOf Me.AbrirArticuloDesdeFertilizacion), Engine.UI.ExpertisApp.GetIcon("xArticulos.ico"))
    Me.GridFertilizacion.Actions.Add(cnABRIR_PARTE_AGRUPADO, New ActionProcedure(AddressOf Me.AbrirParteAgrupadoDesdeFertilizacion), Engine.UI.ExpertisApp.GetIcon("businessman_preferences.ico"))
    Me.GridFertilizacion.Actions.Add(cnABRIR_OBRA, New ActionProcedure(AddressOf Me.AbrirObraDesdeFertilizacion), Engine.UI.ExpertisApp.GetIcon("component_new.ico"))

    ' The sales grid adds delivery-note, invoice and client actions after the item action, so a
    ' sale row can reach the documents it came from.
    Me.GridVentas.AddSeparator()
    Me.GridVentas.Actions.Add(cnABRIR_FINCA_TRABAJO, New ActionProcedure(AddressOf Me.AbrirFincaTrabajoDesdeVentas), Engine.UI.ExpertisApp.GetIcon("component_red.ico"))
    Me.GridVentas.AddSeparator()
    Me.GridVentas.Actions.Add(cnABRIR_ARTICULO, New ActionProcedure(AddressOf Me.AbrirArticuloDesdeVentas), Engine.UI.ExpertisApp.GetIcon("xArticulos.ico"))
    Me.GridVentas.Actions.Add(cnABRIR_AV, New ActionProcedure(AddressOf AbrirAlbaranVentaDesdeVentas), Engine.UI.ExpertisApp.GetIcon("xAlbaranesVenta.ico"))
    Me.GridVentas.Actions.Add(cnABRIR_FV, New ActionProcedure(AddressOf AbrirFacturaVentaDesdeVentas), Engine.UI.ExpertisApp.GetIcon("xFacturaVenta.ico"))
    Me.GridVentas.Actions.Add(cnABRIR_CLIENTE, New ActionProcedure(AddressOf AbrirClienteDesdeVentas), Engine.UI.ExpertisApp.GetIcon("xClientes.ico"))
  End Sub

  ''' <summary>
  ''' Runs on each record move so the panels and grids match the read-only state of the newly shown
  ''' row.
  ''' </summary>
  Private Sub BdgCuadernoCampoEstatal_Navigated(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
    Call BloquearDatos()
  End Sub

  ''' <summary>
  ''' Applies the lock again when the record state changes, for example from browsing to editing.
  ''' </summary>
  Private Sub BdgCuadernoCampoEstatal_RecordStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordStateChanged
    Call BloquearDatos()
  End Sub

  ''' <summary>
  ''' Sets panels and grids from the current row's SoloLectura. Example: SoloLectura True gives
  ''' blnDatosEdicion False, so every grid refuses add, edit and delete. SoloLectura False with
  ''' ChkSemilla unchecked leaves most grids editable but GridSemilla not. A null SoloLectura
  ''' becomes False through Nz, so the record is editable.
  ''' </summary>
  Private Sub BloquearDatos()
    ' While the form's RecordsState is Locked, controls keep their current state and SoloLectura
    ' is not read.
    If Not Me.RecordsState = RecordsState.Locked Then
      Dim blnSoloLectura As Boolean = Nz(Me.CurrentRow("SoloLectura"), False)
      Dim blnDatosEdicion As Boolean = Not blnSoloLectura

      ' The three header containers receive the read-only flag itself, while the grids below
      ' receive its negation.
      BloquearInformacion(Me.PanelCabecera, blnSoloLectura, Me.cboEstado)
      BloquearInformacion(Me.FraExplotacion, blnSoloLectura, Me.cboEstado)
      BloquearInformacion(Me.FraRepresentanteExplotacion, blnSoloLectura, Me.cboEstado)

      HabilitarGrid(Me.GridOperarios, blnDatosEdicion)
      HabilitarGrid(Me.GridCentros, blnDatosEdicion)
      HabilitarGrid(Me.GridAsesores, blnDatosEdicion)
      HabilitarGrid(Me.GridFincasSigpac, blnDatosEdicion)
      HabilitarGrid(Me.GridZonas, blnDatosEdicion)
      HabilitarGrid(Me.GridFitoParcela, blnDatosEdicion)
      HabilitarGrid(Me.GridParcelaAsesorada, blnDatosEdicion)
      ' These four grids also need their section checkbox ticked. The checkbox state is only
      ' re-read when BloquearDatos runs.
      HabilitarGrid(Me.GridSemilla, blnDatosEdicion And Me.ChkSemilla.Checked)
      HabilitarGrid(Me.GridPostcosecha, blnDatosEdicion And Me.ChkPostcosecha.Checked)
      HabilitarGrid(Me.GridLocales, blnDatosEdicion And Me.ChkLocales.Checked)
      HabilitarGrid(Me.GridTransporte, blnDatosEdicion And Me.ChkTransporte.Checked)
      HabilitarGrid(Me.GridAnalisisFitosanitarios, blnDatosEdicion)
      HabilitarGrid(Me.GridVentas, blnDatosEdicion)
      HabilitarGrid(Me.GridFertilizacion, blnDatosEdicion)
    End If
  End Sub

  ''' <summary>
  ''' Turns a Boolean into Janus InheritableBoolean True or False, never Default, so the grid's own
  ''' add, edit and delete settings are set explicitly rather than inherited.
  ''' </summary>
  Private Sub HabilitarGrid(ByVal jGrid As Grid, ByVal BlnEnabled As Boolean)
    Dim blnValue As Janus.Windows.GridEX.InheritableBoolean
    If BlnEnabled Then
      blnValue = Janus.Windows.GridEX.InheritableBoolean.True
    Else
      blnValue = Janus.Windows.GridEX.InheritableBoolean.False
    End If

    ' Repeats the lock check so that any caller leaves the grid unchanged while the form is
    ' Locked.
    If Not Me.RecordsState = RecordsState.Locked Then

      jGrid.AllowAddNew = blnValue
      jGrid.AllowEdit = blnValue
      jGrid.AllowDelete = blnValue
    End If

  End Sub

#End Region

#Region " Actions "

#Region "GridOperarios"

  Protected Overridable Sub AbrirOperarioDesdeOperario()
    ' Nz turns a null IDOperario into 0 before the call.
    AbrirOperario(Nz(Me.GridOperarios.GetValue("IDOperario"), 0))
  End Sub

#End Region

#Region "GridCentros"

  Protected Overridable Sub AbrirCentroDesdeCentros()
    AbrirCentro(Nz(Me.GridCentros.GetValue("IDCentro"), 0))
  End Sub

#End Region

#Region "GridAsesores"

  Protected Overridable Sub AbrirOperarioDesdeGridAsesor()
    ' The advisor grid's IDAsesor goes to the same AbrirOperario opener, so an advisor is opened
    ' as an operator record.
    AbrirOperario(Nz(Me.GridAsesores.GetValue("IDAsesor"), 0))
  End Sub

#End Region

#Region "GridFincasSigPAC"

  'Abrir Finca desde el Grid de sigPac
  Protected Overridable Sub AbrirFincaDesdeFincasSigPac()
    ' The action only runs when the key's text is non-empty. DBNull.ToString returns an empty
    ' string, so a blank SIGPAC key does nothing.
    If Length(Me.GridFincasSigpac.GetValue("IDFincaSigPac").ToString) > 0 Then
      Call Me.AbrirFinca(Me.GridFincasSigpac.GetValue("IDFincaSigPac"))
    End If
  End Sub

  'Abrir Finca de trabajo desde el GridSigpac
  Protected Overridable Sub AbrirFincaTrabajoDesdeFincasSigPac()

    ' Same check as the SIGPAC action, but on the working plot's IDFinca column.
    If Length(Me.GridFincasSigpac.GetValue("IDFinca").ToString) > 0 Then
      Call Me.AbrirFinca(Me.GridFincasSigpac.GetValue("IDFinca"))
    End If

  End Sub

#End Region

#Region "GridZonas"

  Protected Overridable Sub AbrirZonaDesdeZonas()
    ' A zone needs two checks before it opens: non-empty text, then not Guid.Empty. A row holding
    ' the empty Guid passes the first check but is stopped by the second.
    If Length(Me.GridZonas.GetValue("IDZonaEspecifica").ToString) > 0 Then
      If Not Me.GridZonas.GetValue("IDZonaEspecifica").Equals(Guid.Empty) Then
        ' Opens the maintenance screen keyed "FINCZONESP", filtered to this single zone by a
        ' Guid-typed equality filter on IDZonaEspecifica.
        CargarMantenimiento("FINCZONESP", New FilterItem("IDZonaEspecifica", FilterOperator.Equal, Me.GridZonas.GetValue("IDZonaEspecifica"), FilterType.Guid))
      End If
    End If
  End Sub

#End Region

#Region "GridFitoParcela"

  'Abrir Finca de trabajo desde el Grid de Fitoparela
  Protected Overridable Sub AbrirFincaTrabajoDesdeFitoParcela()
    ' The plot opens only when IDFinca has non-empty text; otherwise the action is silently
    ' ignored.
    If Length(Me.GridFitoParcela.GetValue("IDFinca").ToString) > 0 Then
      Call Me.AbrirFinca(Me.GridFitoParcela.GetValue("IDFinca"))
    End If
  End Sub

  Protected Overridable Sub AbrirObraDesdeFitoParcela()
    ' A null IDObra reaches AbrirObra as 0.
    AbrirObra(Nz(Me.GridFitoParcela.GetValue("IDObra"), 0))
  End Sub

  Protected Overridable Sub AbrirArticuloDesdeFitoParcela()
    ' Appending String.Empty turns the item key into a string, so a Nothing value becomes "".
    AbrirArticulo(Me.GridFitoParcela.GetValue("IDArticulo") & String.Empty)
  End Sub

  Protected Overridable Sub AbrirParteAgrupadoDesdeFitoParcela()
    ' Guards with the text-length check, then still wraps the value in Nz, so AbrirParteAgrupado
    ' gets a 0 default only in a case the check has not already caught.
    If Length(Me.GridFitoParcela.GetValue("IDParteAgrupado").ToString) > 0 Then
      Call Me.AbrirParteAgrupado(Nz(Me.GridFitoParcela.GetValue("IDParteAgrupado"), 0))
    End If
  End Sub

#End Region

#Region "GridParcelaAsesorada"

  'Abrir Finca de trabajo desde el Grid de Parcela Asesorada
  Protected Overridable Sub AbrirFincaTrabajoDesdeParcelaAsesorada()
    ' Same plot guard as the phytosanitary grid, applied to the advised-plot row.
    If Length(Me.GridParcelaAsesorada.GetValue("IDFinca").ToString) > 0 Then
      Call Me.AbrirFinca(Me.GridParcelaAsesorada.GetValue("IDFinca"))
    End If
  End Sub

  Protected Overridable Sub AbrirObraDesdeParcelaAsesorada()
    AbrirObra(Nz(Me.GridParcelaAsesorada.GetValue("IDObra"), 0))
  End Sub

  Protected Overridable Sub AbrirArticuloDesdeParcelaAsesorada()
    ' Item key passed as a string, with Nothing becoming "".
    AbrirArticulo(Me.GridParcelaAsesorada.GetValue("IDArticulo") & String.Empty)
  End Sub


  Protected Overridable Sub AbrirParteAgrupadoDesdeParcelaAsesorada()
    If Length(Me.GridParcelaAsesorada.GetValue("IDParteAgrupado").ToString) > 0 Then
      Call Me.AbrirParteAgrupado(Nz(Me.GridParcelaAsesorada.GetValue("IDParteAgrupado"), 0))
    End If
  End Sub

#End Region

#Region "GridSemilla"

  'Abrir Finca de trabajo desde el Grid de Semilla
  Protected Overridable Sub AbrirFincaTrabajoDesdeSemilla()
    ' Seed rows open their working plot only when IDFinca is present.
    If Length(Me.GridSemilla.GetValue("IDFinca").ToString) > 0 Then
      Call Me.AbrirFinca(Me.GridSemilla.GetValue("IDFinca"))
    End If
  End Sub

  Protected Overridable Sub AbrirObraDesdeSemilla()
    ' Works key from the seed row, with 0 when null.
    AbrirObra(Nz(Me.GridSemilla.GetValue("IDObra"), 0))
  End Sub

  Protected Overridable Sub AbrirArticuloDesdeSemilla()
    AbrirArticulo(Me.GridSemilla.GetValue("IDArticulo") & String.Empty)
  End Sub

  Protected Overridable Sub AbrirParteAgrupadoDesdeSemilla()
    If Length(Me.GridSemilla.GetValue("IDParteAgrupado").ToString) > 0 Then
      Call Me.AbrirParteAgrupado(Nz(Me.GridSemilla.GetValue("IDParteAgrupado"), 0))
    End If
  End Sub

#End Region

#Region "GridPostcosecha"

  ''' <summary>
  ''' Post-harvest rows pass IDObra, with 0 when null.
  ''' </summary>
  Protected Overridable Sub AbrirObraDesdePostcosecha()
    AbrirObra(Nz(Me.GridPostcosecha.GetValue("IDObra"), 0))
  End Sub

  Protected Overridable Sub AbrirArticuloDesdePostcosecha()
    AbrirArticulo(Me.GridPostcosecha.GetValue("IDArticulo") & String.Empty)
  End Sub

  Protected Overridable Sub AbrirParteAgrupadoDesdePostcosecha()
    ' The grouped part opens only when the post-harvest row has a non-empty IDParteAgrupado.
    If Length(Me.GridPostcosecha.GetValue("IDParteAgrupado").ToString) > 0 Then
      Call Me.AbrirParteAgrupado(Nz(Me.GridPostcosecha.GetValue("IDParteAgrupado"), 0))
    End If
  End Sub

#End Region

#Region "GridLocales"

  Protected Overridable Sub AbrirCentroDesdeLocales()
    ' Nz turns a null IDCentro from the premises grid into 0 for AbrirCentro.
    AbrirCentro(Nz(Me.GridLocales.GetValue("IDCentro"), 0))
  End Sub

  Protected Overridable Sub AbrirArticuloDesdeLocales()
    ' Premises item key passed as a string, with Nothing becoming "".
    AbrirArticulo(Me.GridLocales.GetValue("IDArticulo") & String.Empty)
  End Sub

#End Region

#Region "GridTransportes"

  Protected Overridable Sub AbrirCentroDesdeTransporte()
    ' Transport rows open their centre by IDCentro, with a null value sent as 0.
    AbrirCentro(Nz(Me.GridTransporte.GetValue("IDCentro"), 0))
  End Sub

#End Region

#End Region

#End Region

#Region "Mensaje Activacion Ventana"

#End Region

End Class
