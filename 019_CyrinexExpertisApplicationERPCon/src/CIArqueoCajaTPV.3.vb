' Partial class of a reconciliation form for point-of-sale cash registers. It fills the date
' filters, terminal lists and enum lists on load, and shows or hides tabs from parameters. It also
' handles actions on cash closings, sales invoices and parked tickets. Each action gathers values
' from the grids or the filter controls into a data object and passes it to a business task
' through ExpertisApp.ExecuteTask. It then calls Execute so the grids show the result. Option
' Compare Text makes every string comparison here ignore case, including the program alias check.
Option Compare Text
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.TPV
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Negocio.Utilidades
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Business.General
Partial Public Class CIArqueoCajaTPV
    Inherits CIMntoBase

#Region " Writen Code "

    ''' <summary>
    ''' Opens the final-balance dialog in edit mode for the selected closing. It does nothing unless
    ''' a row is selected, and a row whose Cerrado column is true gets an information message
    ''' instead.
    ''' </summary>
    Protected Overridable Sub AccionEditarCierre()
        Dim frm As frmSaldoFinalCajaTPV
        Dim StrIDMoneda As String

        If GrdCierresCaja.RowCount > 0 AndAlso GrdCierresCaja.Row <> -1 Then
            If Not GrdCierresCaja.GetValue("Cerrado") Then
                frm = New frmSaldoFinalCajaTPV

                ' The currency is resolved for the "from" date, or for today if that filter is
                ' empty. If no currency comes back, StrIDMoneda stays Nothing and is passed to the
                ' dialog that way.
                Dim MonedaInf As MonedaInfo = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Nz(ClbFechaAlbDesde.Value, Today))
                If Not MonedaInf Is Nothing Then
                    StrIDMoneda = MonedaInf.ID
                End If
                frm.ModoForm = frmSaldoFinalCajaTPV.enumModoForm.EditarCierre
                frm.SelDataTPV = New DataTPV With {.IDMoneda = StrIDMoneda, _
                                                     .IDCierre = GrdCierresCaja.GetValue("ID"), _
                                                     .IDMaquina = GrdCierresCaja.GetValue("IDTPV"), _
                                                     .FechaAlbaran = GrdCierresCaja.GetValue("Fecha"), _
                                                     .IDVendedor = Nz(GrdCierresCaja.GetValue("IDVendedorTPV"), String.Empty)}
                frm.ShowDialog()
                ' The grids are refreshed however the dialog was closed, because it may have
                ' changed the closing.
                Execute()
            Else
                ExpertisApp.GenerateMessage("No se puede editar este cierre, está arqueado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    Protected Overridable Sub AccionAbrirFacturaVenta()
        ' Opens the sales invoice form filtered to the IDFactura of the current invoice grid row.
        ExpertisApp.OpenForm("MFACTV", New NumberFilterItem("IDFactura", GrdVentasFact.Value("IDFactura")), Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Reads the initial cash amount from parameters and sets every date filter and the closing
    ''' date to today.
    ''' </summary>
    Protected Overridable Sub LoadData()
        MDblSaldoInicial = New Parametro().CajaInicial()

        ClbFechaAlbDesde.Value = Today.Date
        ClbFechaAlbHasta.Value = Today.Date

        ClbFechaFacturaDesde.Value = Today.Date
        ClbFechaFacturaHasta.Value = Today.Date

        ClbFechaApunteDesde.Value = Today.Date
        ClbFechaApunteHasta.Value = Today.Date

        ClbFechaCierre.Value = Today.Date

        ' Under this alias the form is limited to the local terminal: the date range is fixed,
        ' four tabs are hidden and the terminal combo is locked to the computer name.
        If Me.ProgramInfo.Alias = "CIARQUEOVEND" Then
            ClbFechaAlbDesde.ReadOnly = True
            ClbFechaAlbHasta.ReadOnly = True
            CmdVerFiltros.InvokeOnClick()
            tbCtlArqueo.TabPages("tbVentasFact").TabVisible = False
            tbCtlArqueo.TabPages("tbMovCaja").TabVisible = False
            tbCtlArqueo.TabPages("tbVentasAlb").TabVisible = False
            tbCtlArqueo.TabPages("tbArtTPV").TabVisible = False
            CmbTPV.ReadOnly = True
            CmbTPV.Text = ExpertisApp.ComputerName
        End If


        EnumData.PopulateValueList("enumTipoMovimientoCaja", Me.GrdMovCaja.Columns("IDTipoMovimiento"))

        ' Runs after the alias branch, so the filter command ends checked and the filter panel
        ' visible whether or not it was toggled above.
        UiCommandManager1.CommandBars(0).Commands("CmdVerFiltros").Checked = Janus.Windows.UI.InheritableBoolean.True
        FrmFiltrosArqueo.Visible = True

        ' Each terminal combo is loaded from the management centre of its own tab, except that the
        ' invoice combo reuses the main centre.
        CmbTPV.DataSource = LoadMaquinas(AdvCentroGestion.Text)
        CmbTPVCierre.DataSource = LoadMaquinas(AdvCentroGestionCierre.Text)
        CmbTPVVentasFact.DataSource = LoadMaquinas(AdvCentroGestion.Text)
        CmbFacturado.DataSource = EnumData.EnumView("enumBoolean")
        CmbFacturado.Value = 0
        CmbTPVMovCaja.DataSource = LoadMaquinas(AdvCentroGestMovCaja.Text)

    End Sub

    Protected Overridable Sub SettingForm()
        ' Apertado 14216 - Control Caja TPV 61
        Dim BlnVentAlb As Boolean

        ' When the terminal is managed by invoices, the delivery-note tab is hidden, the second
        ' ticket panel is collapsed and the parked tab is relabelled for sales.
        BlnVentAlb = New Parametro().TPVGestionPorFacturas
        Me.tbCtlArqueo.TabPages("tbVentasAlb").TabVisible = Not BlnVentAlb
        Me.SplTicketsAlb.Panel2Collapsed = BlnVentAlb
        If BlnVentAlb Then
            Me.tbCtlArqueo.TabPages("tbAlbApar").Text = ExpertisApp.Traslate("Ventas aparcadas")
        End If
    End Sub

    ''' <summary>
    ''' Returns the terminals of a management centre, always including the local computer. A Nothing
    ''' centre is filtered as an empty string.
    ''' </summary>
    Protected Overridable Function LoadMaquinas(ByVal StrCentrogest As String) As DataTable
        Dim dtCentroGestionMaquinas As DataTable
        Dim DrFila As DataRow
        Dim DrFilas() As DataRow
        Dim Dt As DataTable
        Dim DrMaquintpv As DataRow

        dtCentroGestionMaquinas = New PCCentroGestion().Filter(New FilterItem("IDCentroGestion", FilterOperator.Equal, Nz(StrCentrogest, String.Empty)), Nothing, Nothing)

        If dtCentroGestionMaquinas IsNot Nothing AndAlso dtCentroGestionMaquinas.Rows.Count > 0 Then
            DrFilas = dtCentroGestionMaquinas.Select("IDTPV = '" & ExpertisApp.ComputerName & "'")

            ' If the centre has terminals but none named after this computer, a row for it is
            ' appended so the local machine can always be chosen.
            If DrFilas.Length <= 0 Then
                DrFila = dtCentroGestionMaquinas.NewRow
                DrFila("IDMaquina") = New Guid
                DrFila("IDTPV") = ExpertisApp.ComputerName
                dtCentroGestionMaquinas.Rows.Add(DrFila)
            End If

            Return dtCentroGestionMaquinas
        Else
            'Si no hay ninguna máquina tpv en centro de gestión mandamos la máquina local 
            Dt = New DataTable
            Dt.Columns.Add("IDMaquina", GetType(Guid))
            Dt.Columns.Add("IDTPV", GetType(String))
            DrMaquintpv = Dt.NewRow()
            DrMaquintpv.Item("IDMaquina") = Guid.Empty
            DrMaquintpv.Item("IDTPV") = ExpertisApp.ComputerName
            Dt.Rows.Add(DrMaquintpv)
            ' AcceptChanges leaves the added row in the Unchanged state.
            Dt.AcceptChanges()
            Return Dt
        End If
    End Function

    ''' <summary>
    ''' Deletes every parked ticket currently listed in the grid, after a Yes confirmation. One
    ''' DataAlbaran is built per grid row from IDAlbaran and IDLineaAlbaran.
    ''' </summary>
    Protected Overridable Sub AccionEliminarAlbAparcados()
        Dim DtDatos As DataTable
        Dim DtiDatos As DataTable
        Dim DatosDelAlbaran As TPV.AlbaranVentaFormaPago.DataBorrarAlbaranesAparcados
        Dim IntFila As Integer

        DtDatos = CType(Me.GrdAlbAparcados.DataSource, DataTable)
        If Not DtDatos Is Nothing AndAlso DtDatos.Rows.Count > 0 Then

            If ExpertisApp.GenerateMessage("¿Desea borrar los tickets aparcados en pantalla?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                DatosDelAlbaran = New TPV.AlbaranVentaFormaPago.DataBorrarAlbaranesAparcados
                ' The upper bound is Count - 1, so three grid rows give indexes 0 to 2 and exactly
                ' three entries.
                ReDim DatosDelAlbaran.Albaranes(DtDatos.Rows.Count - 1)
                For IntFila = 0 To DtDatos.Rows.Count - 1
                    DatosDelAlbaran.Albaranes(IntFila) = New TPV.AlbaranVentaFormaPago.DataAlbaran
                    DatosDelAlbaran.Albaranes(IntFila).ID = DtDatos.Rows(IntFila).Item("IDAlbaran")
                    DatosDelAlbaran.Albaranes(IntFila).IDLinea = DtDatos.Rows(IntFila).Item("IDLineaAlbaran")
                Next
                ExpertisApp.ExecuteTask(Of TPV.AlbaranVentaFormaPago.DataBorrarAlbaranesAparcados)(AddressOf TPV.AlbaranVentaFormaPago.BorrarAlbaranesAparcados, DatosDelAlbaran)
                ' The outcome is judged by re-reading the grid after the refresh: an empty grid
                ' means everything was deleted, and any remaining row is reported as pending
                ' collection.
                Execute()
                DtiDatos = CType(Me.GrdAlbAparcados.DataSource, DataTable)
                If DtiDatos Is Nothing OrElse DtiDatos.Rows.Count = 0 Then
                    ExpertisApp.GenerateMessage("Se han borrado correctamente los tickets aparcados.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    ExpertisApp.GenerateMessage("Hay tickets aparcados pendientes de cobrar.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        Else
            ExpertisApp.GenerateMessage("No hay tickets aparcados en el listado para borrar.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Undoes a cash closing, but only when MBlnConsultaLanzada is true. The current filters and
    ''' the chosen closing are packed into a DataArqueo, passed to ArqueoDesArqueo, and then the
    ''' grids are refreshed.
    ''' </summary>
    Protected Overridable Sub AccionDesCierreCaja()
        Dim DatSituacion As TPV.General.DataArqueo

        If MBlnConsultaLanzada Then
            DatSituacion = New TPV.General.DataArqueo
            DatSituacion.IDCentroGestion = Nz(Me.AdvCentroGestion.Value, Nothing)
            DatSituacion.IDTPV = Nz(Me.CmbTPV.Text, Nothing)
            DatSituacion.FechaDesde = Nz(ClbFechaAlbDesde.Value, Nothing)
            DatSituacion.FechaHasta = Nz(ClbFechaAlbHasta.Value, Nothing)
            ' False marks this call as undoing rather than performing the reconciliation.
            DatSituacion.ModoArqueo = False
            DatSituacion.IDCierre = Nz(CmbCierres.Value, Nothing)
            ExpertisApp.ExecuteTask(Of TPV.General.DataArqueo)(AddressOf TPV.General.ArqueoDesArqueo, DatSituacion)
            ExpertisApp.GenerateMessage("Se ha deshecho el cierre.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Execute()
        End If
    End Sub

#End Region

End Class
