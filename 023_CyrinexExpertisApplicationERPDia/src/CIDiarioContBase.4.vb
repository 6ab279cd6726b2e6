' Implements the grid and Tools-menu actions of the accounting journal screen. Each action reads
' the selected grid row or the current fiscal year in DiarioContableGeneral.mstrEjercicioActual,
' checks whether the year or period is closed where it matters, and then opens another registered
' form, passing either a Hashtable of input parameters or a NumberFilterItem. The entry-editing
' forms (MASINUE and CISIMUCONT) get FrmActionClosed attached, so the journal re-runs its query
' when they go away. mblnModificandoAsiento is set only by the edit path and tells FrmActionClosed
' to also reload the analytic data. Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Consolidacion
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.FilterDT
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Business.Financiero

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
    Partial Public Class CIDiarioContBase
        Inherits Cyrinex.Expertis.Engine.UI.CIMnto

#Region " Acciones de Grid "


        Protected Overridable Sub AccionGridModificarAsiento()
            Dim dtLinea As System.Data.DataTable
            ' The whole action runs only when the EjercicioCerrado task reports the current year
            ' as open; for a closed year the method does nothing and shows no message.
            If ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf EjercicioContable.EjercicioCerrado, DiarioContableGeneral.mstrEjercicioActual) = False Then
                Dim objLineaDiarioContable As New Cyrinex.Expertis.Business.Financiero.DiarioContable
                ' Reloads the selected entry line from the database by its IDApunte, so the
                ' closure check uses current data rather than what the grid showed when it was
                ' loaded.
                dtLinea = objLineaDiarioContable.SelOnPrimaryKey(Me.Grid.Value(Me.Grid.Columns("IDApunte").Index))
                If dtLinea.Rows.Count > 0 Then
                    ' A non-null MesCierre marks the line as belonging to a closed month, which
                    ' blocks the edit outright, without the confirmation that automatic entries
                    ' get.
                    If IsDBNull(dtLinea.Rows(0).Item("MesCierre")) = False Then
                        ExpertisApp.GenerateMessage("Algún apunte pertenece a un periodo ya cerrado.")
                        Exit Sub
                    End If
                    ' For automatic entries the user must answer Yes before the edit form opens;
                    ' manual entries go straight to ModificarAsientoGrid.
                    If Me.Grid.GetValue("TipoGeneracion") = enumTipoGeneracionApunte.Automatic Then
                        If ExpertisApp.GenerateMessage("Los apuntes del Asiento Seleccionado son automáticos. Si los modifica pasarán a ser manuales.|¿Desea Continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbCrLf) = DialogResult.Yes Then
                            ModificarAsientoGrid()
                        End If
                    Else
                        ModificarAsientoGrid()
                    End If
                End If
            End If
        End Sub

        Protected Overridable Sub ModificarAsientoGrid()
            ' Abrimos el asiento en MASINUE, según tipo de Asiento....
            Dim hstParam As New Hashtable

            ' MASINUE receives the year, the Edit screen mode and the entry number of the selected
            ' row, and works out the rest of the entry itself.
            hstParam.Add("IDEjercicio", DiarioContableGeneral.mstrEjercicioActual)
            hstParam.Add("TipoPantallaAsiento", enumTipoPantallaAsiento.Edit)
            hstParam.Add("NAsiento", Grid.Value("NAsiento"))

            ' Closes any open MASINUE first, so a new instance always starts with these parameters
            ' instead of reusing one left in another mode.
            If ExpertisApp.IsFormOpen("MASINUE") = True Then ExpertisApp.CloseForm("MASINUE")
            ' Set before the form opens so that FrmActionClosed, when the form is disposed, knows
            ' an edit took place and reloads the analytic data; the copy and insert paths leave it
            ' unset.
            Me.mblnModificandoAsiento = True
            Dim frm As Form = ExpertisApp.OpenForm("MASINUE", Nothing, hstParam, Me)
            ' Disposed fires when MASINUE is torn down, which triggers the grid refresh in
            ' FrmActionClosed.
            AddHandler frm.Disposed, AddressOf FrmActionClosed
        End Sub
        Protected Overridable Sub AccionGridCopiarAsiento()
            Dim frm As New frmSeleccionarEjercicio
            ' The dialog starts with the current year and the row's date; after OK, both
            ' properties hold the user's chosen destination year and date.
            frm.IDEjercicioDestino = DiarioContableGeneral.mstrEjercicioActual
            frm.FechaApunte = Me.Grid.Value("FechaApunte")
            If frm.ShowDialog() = DialogResult.OK Then
                CopiarAsientoGrid(frm.IDEjercicioDestino, frm.FechaApunte)
            End If
        End Sub

        Protected Overridable Sub CopiarAsientoGrid(ByVal IDEjercicioDestino As String, ByVal FechaApunte As Date)
            Dim hstParam As New Hashtable
            hstParam.Add("IDEjercicio", DiarioContableGeneral.mstrEjercicioActual)
            hstParam.Add("IDEjercicioDestino", IDEjercicioDestino)
            ' CopyLines mode tells MASINUE to build a new entry from the lines of NAsiento in the
            ' source year, placed in IDEjercicioDestino on FechaApunte.
            hstParam.Add("TipoPantallaAsiento", enumTipoPantallaAsiento.CopyLines)
            hstParam.Add("NAsiento", Grid.Value("NAsiento"))
            hstParam.Add("FechaApunte", FechaApunte)
            If ExpertisApp.IsFormOpen("MASINUE") = True Then ExpertisApp.CloseForm("MASINUE")
            Dim frm As Form = ExpertisApp.OpenForm("MASINUE", Nothing, hstParam, Me)
            AddHandler frm.Disposed, AddressOf FrmActionClosed
        End Sub

        Protected Overridable Sub AccionGridConsultaExtractos()
            Dim hstPars As New Hashtable
            ' Nz turns a null cell into an empty string, so the extracts form always gets a string
            ' account and year even when the row lacks one.
            hstPars.Add("IDCContable", Nz(Me.Grid.Value(Me.Grid.Columns("IDCContable").Index), String.Empty))
            hstPars.Add("IDEjercicio", Nz(Me.Grid.Value(Me.Grid.Columns("IDEjercicio").Index), String.Empty))

            If ExpertisApp.IsFormOpen("CIEXTRA") Then ExpertisApp.CloseForm("CIEXTRA")
            ExpertisApp.OpenForm("CIEXTRA", , hstPars, Me)
        End Sub
        Protected Overridable Sub AccionGridAcumuladoCuenta()
            Dim hstPars As New Hashtable
            hstPars.Add("IDCContable", Nz(Me.Grid.Value(Me.Grid.Columns("IDCContable").Index), String.Empty))
            hstPars.Add("IDEjercicio", Nz(Me.Grid.Value(Me.Grid.Columns("IDEjercicio").Index), String.Empty))

            If ExpertisApp.IsFormOpen("CUENTAACU") Then ExpertisApp.CloseForm("CUENTAACU")
            ExpertisApp.OpenForm("CUENTAACU", , hstPars, Me)
        End Sub
        Protected Overridable Sub AccionGridAbrirAlbaranVenta()
            If Length(Me.Grid.Value("IDDocumento")) > 0 Then
                Dim strMnt As String = "MALB"
                ' For delivery-note entries IDDocumento holds a delivery-line id, so it is looked
                ' up in AlbaranVentaLinea to get the header IDAlbaran that MALB opens by; with no
                ' matching line nothing opens.
                Dim dtAlbVenta As System.Data.DataTable = New Cyrinex.Expertis.Business.Negocio.AlbaranVentaLinea().Filter(New NumberFilterItem("IDLineaAlbaran", Me.Grid.Value("IDDocumento")))
                If dtAlbVenta.Rows.Count > 0 Then
                    If ExpertisApp.IsFormOpen(strMnt) Then ExpertisApp.CloseForm(strMnt)
                    ExpertisApp.OpenForm(strMnt, New NumberFilterItem("IDAlbaran", dtAlbVenta.Rows(0)("IDAlbaran")))
                End If
            End If
        End Sub
        Protected Overridable Sub AccionGridAbrirAlbaranCompra()
            If Length(Me.Grid.Value("IDDocumento")) > 0 Then
                Dim strMnt As String = "MALBC"
                ' Same line-to-header lookup as for sales, against purchase delivery lines, with
                ' MALBC as the target form.
                Dim dtAlbCompra As System.Data.DataTable = New Cyrinex.Expertis.Business.Negocio.AlbaranCompraLinea().Filter(New NumberFilterItem("IDLineaAlbaran", Me.Grid.Value("IDDocumento")))
                If dtAlbCompra.Rows.Count > 0 Then
                    If ExpertisApp.IsFormOpen(strMnt) Then ExpertisApp.CloseForm(strMnt)
                    ExpertisApp.OpenForm(strMnt, New NumberFilterItem("IDAlbaran", dtAlbCompra.Rows(0)("IDAlbaran")))
                End If
            End If
        End Sub
        Protected Overridable Sub AccionGridAbrirFacturaVenta()
            If Length(Me.Grid.Value("IDDocumento")) > 0 Then
                Dim strMnt As String : strMnt = "MFACTV"
                If ExpertisApp.IsFormOpen(strMnt) Then ExpertisApp.CloseForm(strMnt)
                ' For invoices IDDocumento is already the invoice id, so it filters MFACTV
                ' directly with no lookup.
                ExpertisApp.OpenForm(strMnt, New NumberFilterItem("IdFactura", Me.Grid.Value("IDDocumento")))
            End If
        End Sub
        Protected Overridable Sub AccionGridAbrirFacturaCompra()
            If Length(Me.Grid.Value("IDDocumento")) > 0 Then
                Dim strMnt As String : strMnt = "MFACC"
                If ExpertisApp.IsFormOpen(strMnt) Then ExpertisApp.CloseForm(strMnt)
                ExpertisApp.OpenForm(strMnt, New NumberFilterItem("IdFactura", Me.Grid.Value("IDDocumento")))
            End If
        End Sub
        Protected Overridable Sub AccionGridAbrirObra()
            ' Unlike the document actions, a missing IDObra produces a message instead of doing
            ' nothing.
            If Length(Me.Grid.Value("IDObra")) > 0 Then
                Dim strMnt As String : strMnt = "MGEO"
                If ExpertisApp.IsFormOpen(strMnt) Then ExpertisApp.CloseForm(strMnt)
                ExpertisApp.OpenForm(strMnt, New NumberFilterItem("IDObra", Me.Grid.Value("IDObra")))
            Else
                ExpertisApp.GenerateMessage("Compruebe que hay una Obra.")
            End If
        End Sub
        Protected Overridable Sub AccionGridAbrirOrdenFabricacion()
            If Length(Me.Grid.Value("IDDocumento")) > 0 Then
                Dim IDOrden As Integer
                Dim strMnt As String : strMnt = "MORDFABR"
                Dim objEngine As New DataEngine
                ' How IDDocumento maps to an order depends on IDTipoApunte: for
                ' manufacturing-order entries it is an IDOrdenRuta in tbOrdenRuta; for entries
                ' with and without product it is a movement line in vMovimientosControl; any other
                ' type leaves IDOrden at 0.
                If Me.Grid.Value("IDTipoApunte") = enumDiarioTipoApunte.DiarioTipoApunteOrdenFabricacion Then
                    Dim dtOrden As DataTable = objEngine.Filter("tbOrdenRuta", New NumberFilterItem("IDOrdenRuta", Me.Grid.Value("IDDocumento")))
                    If dtOrden.Rows.Count > 0 Then IDOrden = dtOrden.Rows(0)("IDOrden")
                ElseIf Me.Grid.Value("IDTipoApunte") = enumDiarioTipoApunte.DiarioTipoApunteEntradaConProducto _
                                OrElse Me.Grid.Value("IDTipoApunte") = enumDiarioTipoApunte.DiarioTipoApunteSalidaConProducto Then
                    Dim dtOrden As DataTable = objEngine.Filter("vMovimientosControl", New NumberFilterItem("IDLineaMovimiento", Me.Grid.Value("IDDocumento")))
                    If dtOrden.Rows.Count > 0 Then IDOrden = dtOrden.Rows(0)("IDOrden")
                End If
                ' IDOrden stays 0 when the type does not match or no row is found, so this guard
                ' also covers lookup misses.
                If IDOrden <> 0 Then
                    If ExpertisApp.IsFormOpen(strMnt) Then ExpertisApp.CloseForm(strMnt)
                    ExpertisApp.OpenForm(strMnt, New NumberFilterItem("IDOrden", IDOrden))
                End If
            End If
        End Sub

        Protected Overridable Sub AccionGridAbrirMovimiento()
            If Length(Me.Grid.Value("IDDocumento")) > 0 Then
                ' IDDocumento is a movement-line id, resolved through tbHistoricoMovimiento to the
                ' IDMovimiento that MSTOCK expects as an input parameter.
                Dim dtMovimiento As System.Data.DataTable = _
                    New DataEngine().Filter("tbHistoricoMovimiento", _
                                            New NumberFilterItem("IDLineaMovimiento", Me.Grid.Value("IDDocumento")))
                Dim IDMiovimiento As Integer
                If dtMovimiento.Rows.Count > 0 Then _
                    IDMiovimiento = dtMovimiento.Rows(0)!IDMovimiento

                If IDMiovimiento <> 0 Then
                    Dim hstInputParams As New Hashtable
                    hstInputParams.Item("IDMovimiento") = IDMiovimiento

                    Dim strMnt As String : strMnt = "MSTOCK"
                    If ExpertisApp.IsFormOpen(strMnt) Then ExpertisApp.CloseForm(strMnt)
                    ' Opened without an owner and without a close handler, so viewing a stock
                    ' movement does not refresh the journal.
                    ExpertisApp.OpenForm(strMnt, , hstInputParams)
                End If
            End If
        End Sub

        Protected Overridable Sub FrmActionClosed(ByVal sender As Object, ByVal e As EventArgs)
            ' Detaches itself from the form that raised the event so the handler does not stay
            ' attached to it.
            RemoveHandler CType(sender, Form).Disposed, AddressOf FrmActionClosed

            Dim flt As New CIMntoFilter
            ConstruirFiltroConsulta(flt)
            ' Re-runs the screen's query so the grid shows entries created, edited or copied in
            ' the form that just closed.
            Me.Execute()

            ' Reloads the analytic data only after an edit started from ModificarAsientoGrid, then
            ' clears the flag so later closes of other forms skip the reload.
            If Me.mblnModificandoAsiento Then
                LoadNeededDataAnalitica()
                Me.mblnModificandoAsiento = False
            End If
            ' Guards against an empty result or no selection before reading the account of the
            ' first selected row to refresh its description display.
            If Not Grid.DataSource Is Nothing AndAlso CType(Grid.DataSource, DataTable).Rows.Count > 0 Then
                If Not Grid.SelectedItems Is Nothing AndAlso Grid.SelectedItems.Count > 0 AndAlso Not Grid.SelectedItems(0).GetRow().DataRow Is Nothing Then
                    Dim r As DataRow = Grid.SelectedItems(0).GetRow().DataRow.Row
                    DisplayDescripcionCContable(r("IDCContable"))
                End If
            End If
        End Sub
#End Region

#Region " Acciones de Menú Herramientas "
        Protected Overridable Sub AccionAsientoNuevo()

            ' New entries are allowed only in an open year; a closed year gets an informational
            ' message that quotes the year instead.
            If ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf EjercicioContable.EjercicioCerrado, DiarioContableGeneral.mstrEjercicioActual) = False Then
                Dim hstParam As New Hashtable
                hstParam.Add("IDEjercicio", DiarioContableGeneral.mstrEjercicioActual)
                ' Insert mode opens MASINUE blank; unlike edit and copy, no entry number is
                ' passed.
                hstParam.Add("TipoPantallaAsiento", enumTipoPantallaAsiento.Insert)

                If ExpertisApp.IsFormOpen("MASINUE") = True Then ExpertisApp.CloseForm("MASINUE")
                Dim frm As Form = ExpertisApp.OpenForm("MASINUE", Nothing, hstParam, Me)
                AddHandler frm.Disposed, AddressOf FrmActionClosed
            Else
                ExpertisApp.GenerateMessage("El Ejercicio {0} está cerrado.", MessageBoxButtons.OK, MessageBoxIcon.Information, Quoted(DiarioContableGeneral.mstrEjercicioActual))
            End If
        End Sub

        Protected Overridable Sub AccionAsientoReparto()
            If ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf EjercicioContable.EjercicioCerrado, DiarioContableGeneral.mstrEjercicioActual) = False Then
                Dim frm As New frmAsientoReparto
                If frm.ShowDialog() = DialogResult.OK Then
                    ExpertisApp.GenerateMessage("Si existen Asientos correspondientes a Ejercicios predeterminados no existentes a la Fecha correspondiente, dicho Asientos no se generarán.")
                    ' Builds the distribution request from the dialog's predefined entry, date
                    ' range and periodicity unit and count, marked as Reparto for the current
                    ' year.
                    Dim dataInfoReparto As New DataSimulacionContableInfoReparto(frm.IDAsientoPredefinido, frm.FechaInicio, frm.FechaFin, frm.UnidadPeriodicidad, frm.Periodicidad)
                    dataInfoReparto.TipoContabilizacion = enumTipoContabilizacion.Reparto
                    dataInfoReparto.IDEjercicio = DiarioContableGeneral.mstrEjercicioActual
                    dataInfoReparto.Caption = ExpertisApp.Traslate("Simulación Contable - REPARTO -")

                    ' The simulation form receives the info object itself rather than a Hashtable;
                    ' its Closed event triggers the same refresh handler.
                    Dim frmSimulacionContable As Form = ExpertisApp.OpenForm("CISIMUCONT", , dataInfoReparto, Me)
                    AddHandler frmSimulacionContable.Closed, AddressOf FrmActionClosed
                End If
            Else
                ExpertisApp.GenerateMessage("El Ejercicio {0} está cerrado.", MessageBoxButtons.OK, MessageBoxIcon.Information, Quoted(DiarioContableGeneral.mstrEjercicioActual))
            End If

        End Sub

        Protected Overridable Sub AccionAsientoPredefinido()
            If ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf EjercicioContable.EjercicioCerrado, DiarioContableGeneral.mstrEjercicioActual) = False Then
                Dim frm As New frmAsientoPredefinido
                If frm.ShowDialog() = DialogResult.OK Then
                    ' The ContabilidadMultiple parameter picks the route: off opens the entry form
                    ' directly with the predefined template, on goes through the accounting
                    ' simulation form.
                    Dim blnMultiple As Boolean = (New General.Parametro).ContabilidadMultiple
                    If blnMultiple = False Then
                        Dim IDAsiento As String = frm.AsientoPredeterminado, tipoApunte As Integer = frm.TipoApunte
                        Dim FechaPredefinido As Date = frm.FechaPredefinido
                        Dim hstParam As New Hashtable
                        hstParam.Add("IDEjercicio", DiarioContableGeneral.mstrEjercicioActual)
                        hstParam.Add("TipoPantallaAsiento", enumTipoPantallaAsiento.Predefinido)
                        hstParam.Add("AsientoPredeterminado", IDAsiento)
                        ' TipoApunte and FechaPredefinido are passed as strings via CStr, so
                        ' MASINUE receives the date in the text form of the current culture.
                        hstParam.Add("TipoApunte", CStr(tipoApunte))
                        hstParam.Add("FechaPredefinido", CStr(FechaPredefinido))

                        If ExpertisApp.IsFormOpen("MASINUE") = True Then ExpertisApp.CloseForm("MASINUE")
                        Dim frmAsientoNuevo As Form = ExpertisApp.OpenForm("MASINUE", Nothing, hstParam, Me)
                        AddHandler frmAsientoNuevo.Disposed, AddressOf FrmActionClosed
                    Else
                        ' In multiple-accounting mode the predefined entry, date and entry type go
                        ' into a simulation info object, with the integer type cast to
                        ' enumDiarioTipoApunte.
                        Dim dataInfoPredefinido As New DataSimulacionContableInfoPredefinido(frm.AsientoPredeterminado, _
                                                                                                frm.FechaPredefinido, _
                                                                                                CType(frm.TipoApunte, enumDiarioTipoApunte))
                        dataInfoPredefinido.TipoContabilizacion = enumTipoContabilizacion.AsientoPredefinido
                        ' IDEjercicio is left empty here, unlike the distribution path, which sets
                        ' the current year.
                        dataInfoPredefinido.IDEjercicio = String.Empty
                        dataInfoPredefinido.Caption = "Simulación Contable - ASIENTO PREDEFINIDO -"

                        Dim frmSimulacionContable As Form = ExpertisApp.OpenForm("CISIMUCONT", Nothing, dataInfoPredefinido, Me)
                        AddHandler frmSimulacionContable.Closed, AddressOf FrmActionClosed
                    End If
                End If
            Else
                ' Same closed-year message as for new and distribution entries, with the year code
                ' quoted.
                ExpertisApp.GenerateMessage("El Ejercicio {0} está cerrado.", MessageBoxButtons.OK, MessageBoxIcon.Information, Quoted(DiarioContableGeneral.mstrEjercicioActual))
            End If
        End Sub

#End Region

    End Class

End Namespace
