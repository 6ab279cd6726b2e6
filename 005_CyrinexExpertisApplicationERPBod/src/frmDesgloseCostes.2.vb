' Shows the cost breakdown of the wine in the current record and lets the user jump from its lines
' to related forms or export them to Excel. LoadParam, run from the Load handler, fills Fdesde and
' Fhasta from the form parameters, and the Navigated handler reads them for each record. The
' Navigated handler runs the wine cost task, binds each cost list to its grid as a DataTable and
' copies the totals into the summary boxes. The grid actions added at load find their source row
' through whichever grid has focus. Option Compare Text makes string comparisons here, such as the
' column-key Select Case, case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine

Partial Public Class frmDesgloseCostes
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region "PROPIEDADES Y CAMPOS PRIVATE"

    ''' <summary>
    ''' Runs on every change of current record and recalculates the whole breakdown; it does nothing
    ''' without a current row.
    ''' </summary>
    Protected Overridable Sub frmDesgloseCostes_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        If Not Me.DesignMode Then
            If CurrentRow Is Nothing Then Exit Sub
            Dim oVino As BdgVino
            Dim oCosteVino As CosteVino
            ' CType throws if IDVino is DBNull, so every row must carry a wine id.
            Dim idVino As Guid = CType(CurrentRow("IDVino"), Guid)
            oVino = New BdgVino()

            ' A set Fhasta means a date range came in the form parameters, so the cost is computed
            ' from Fdesde to Fhasta. The calculation date shown is read back from the parameter
            ' object after the task, not from Fhasta.
            If Fhasta <> System.DateTime.MinValue Then
                Dim oST As New BdgVino.StCoste(idVino, Fdesde, Fhasta)
                oCosteVino = ExpertisApp.ExecuteTask(Of BdgVino.StCoste, CosteVino)(AddressOf BdgVino.Coste, oST)
                cbFechaCalculo.Value = oST.FHasta
            Else
                ' Without a range both dates go as DateTime.MinValue, and the date displayed is
                ' whatever oST.FHasta holds once the task returns.
                Dim oST As New BdgVino.StCoste(idVino, System.DateTime.MinValue, System.DateTime.MinValue)
                oCosteVino = ExpertisApp.ExecuteTask(Of BdgVino.StCoste, CosteVino)(AddressOf BdgVino.Coste, oST)
                cbFechaCalculo.Value = oST.FHasta
            End If

            ' Pestaña Compras
            GridCompras.DataSource = General.GenericListToDataTable(oCosteVino.ComprasDeVino)
            ' Pestaña Materiales
            GridMaterial.DataSource = General.GenericListToDataTable(oCosteVino.Materiales)
            ' Pestaña Centros
            GridCentro.DataSource = General.GenericListToDataTable(oCosteVino.Centros)
            ' Pestaña Mano de Obra
            GridMOD.DataSource = General.GenericListToDataTable(oCosteVino.ManoDeObra)
            ' Pestaña Varios
            GridVarios.DataSource = General.GenericListToDataTable(oCosteVino.Varios)
            ' Pestaña Desglose de tasas
            GridCosteTasas.DataSource = General.GenericListToDataTable(oCosteVino.Tasas)

            ' Each grid is bound to a DataTable built from the result lists. AcumularVarios and
            ' the export actions cast DataSource back to DataTable and depend on these bindings.
            GridElaboracion.DataSource = General.GenericListToDataTable(oCosteVino.Elaboracion)

            GridUvas.DataSource = General.GenericListToDataTable(oCosteVino.Uvas)

            GridEstanciaNave.DataSource = General.GenericListToDataTable(oCosteVino.EstanciaNave)

            GridCosteInicial.DataSource = General.GenericListToDataTable(oCosteVino.CostesIniciales)

            ' The origin control receives a one-element id array. Concatenating String.Empty turns
            ' a null deposit value into an empty string.
            BdgOrigenVino1.SetIDVino(New Guid() {idVino}, CurrentRow("IDDeposito") & String.Empty)


            ' With a quantity of zero or less the totals are cleared, the quantity label is hidden
            ' and the record state is not set.
            If oCosteVino.Cantidad > 0.0 Then
                Me.ntRTDirecto.Value = oCosteVino.CosteDirecto
                Me.ntRTIndirecto.Value = oCosteVino.CosteIndirecto
                ' The combined boxes are sums of the two parts, so a direct cost of 1.20 and an
                ' indirect cost of 0.30 show 1.50.
                Me.ntRTDirectoMasIndirecto.Value = oCosteVino.CosteDirecto + oCosteVino.CosteIndirecto
                Me.ntRTFijo.Value = oCosteVino.CosteFijo
                Me.ntRTVariable.Value = oCosteVino.CosteVariable
                ' Same pairing for fixed and variable cost, e.g. 0.80 + 0.70 = 1.50.
                Me.ntRTFijoMasVariable.Value = oCosteVino.CosteFijo + oCosteVino.CosteVariable
                Me.ntRTFiscal.Value = oCosteVino.CosteFiscal
                Me.ntRTVino.Value = oCosteVino.CosteCompraVino
                Me.ntRtElab.Value = oCosteVino.CosteElaboracion
                Me.ntRTMaq.Value = oCosteVino.CosteCentros
                Me.ntRTMat.Value = oCosteVino.CosteMateriales
                Me.ntRTMod.Value = oCosteVino.CosteMod
                Me.ntRTVar.Value = oCosteVino.CosteVarios
                Me.ntRTUva.Value = oCosteVino.CosteUvas
                Me.nTrtEstanciaNave.Value = oCosteVino.CosteEstanciaNave
                Me.nTrtCosteInicial.Value = oCosteVino.CosteInicial
                Me.ntRTMatMerma.Value = oCosteVino.CosteMaterialesMerma
                Me.FwiOcupacion.Value = oCosteVino.Cantidad
                Me.ntCosteUnit.Value = oCosteVino.CosteUnitario

                ' Only the first total is used. With no totals the box keeps the value from the
                ' previously shown record.
                If oCosteVino.Totales.Count > 0 Then
                    Me.FwiImporteActual.Value = oCosteVino.Totales(0).CosteTotalAcum
                End If

                ' The label text is "Cantidad " plus the short date of the calculation date,
                ' passed through the application's translation before display.
                If Length(cbFechaCalculo.Value) > 0 Then
                    lblQFechaCalculo.Visible = True
                    ntbQFechaCalculo.Visible = True
                    Dim sQtable As String = "Cantidad " & cbFechaCalculo.Value.ToShortDateString()
                    lblQFechaCalculo.Text = ExpertisApp.Traslate(sQtable)
                    ntbQFechaCalculo.Value = oCosteVino.QFechaCalculo
                Else
                    lblQFechaCalculo.Visible = False
                    ntbQFechaCalculo.Visible = False
                End If

                ' Marks the form's records as modified after a successful load of totals.
                Me.RecordsState = RecordsState.Modified
            Else
                ' Every total box, the quantity and the accumulated amount are zeroed so no
                ' figures from the previous record remain.
                Me.ntRTDirecto.Value = 0
                Me.ntRTIndirecto.Value = 0
                Me.ntRTDirectoMasIndirecto.Value = 0
                Me.ntRTFijo.Value = 0
                Me.ntRTVariable.Value = 0
                Me.ntRTFijoMasVariable.Value = 0
                Me.ntRTFiscal.Value = 0
                Me.ntRTVino.Value = 0
                Me.ntRtElab.Value = 0
                Me.ntRTMaq.Value = 0
                Me.ntRTMat.Value = 0
                Me.ntRTMod.Value = 0
                Me.ntRTVar.Value = 0
                Me.ntRTUva.Value = 0
                Me.nTrtEstanciaNave.Value = 0
                Me.nTrtCosteInicial.Value = 0
                Me.ntRTMatMerma.Value = 0
                Me.FwiOcupacion.Value = 0
                Me.ntCosteUnit.Value = 0
                Me.FwiImporteActual.Value = 0
                lblQFechaCalculo.Visible = False
                ntbQFechaCalculo.Visible = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' Adds up one numeric column, "Importe" by default, over all rows. An empty table returns 0.
    ''' Rows of 10.5 and 4.5 give 15.0. A DBNull cell makes the addition fail.
    ''' </summary>
    Protected Overridable Function ImporteTotal(ByVal dtt As DataTable, Optional ByVal strColumName As String = "Importe") As Double
        Dim total As Double = 0.0
        For Each row As DataRow In dtt.Rows
            total += row(strColumName)
        Next
        Return total
    End Function

    ''' <summary>
    ''' Adds the amounts of the GridVarios table into the caller's accumulators, which are not
    ''' reset, so the caller seeds them. TipoCosteFV 0 counts as both direct and fixed, any other
    ''' value as both indirect and variable. Fiscal is tested separately. A row of 100 with type 0
    ''' and Fiscal true adds 100 to dblTD, dblTF and dblFiscal.
    ''' </summary>
    Protected Overridable Sub AcumularVarios(ByRef dblTF As Double, ByRef dblTV As Double, ByRef dblTD As Double, ByRef dblTI As Double, ByRef dblFiscal As Double)
        For Each oRow As DataRow In CType(GridVarios.DataSource, DataTable).Rows
            If CInt(oRow("TipoCosteFV")) = 0 Then dblTD = dblTD + oRow("Importe") Else dblTI = dblTI + oRow("Importe")
            If CInt(oRow("TipoCosteFV")) = 0 Then dblTF = dblTF + oRow("Importe") Else dblTV = dblTV + oRow("Importe")
            If CBool(oRow("Fiscal")) Then dblFiscal = dblFiscal + oRow("Importe")
        Next

    End Sub

    ''' <summary>
    ''' Controls which GridCentro cells may be edited.
    ''' </summary>
    Protected Overridable Sub GridCentro_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs)
        With GridCentro
            Select Case e.Column.Key
                Case "IDCentro"
                    ' Row -1 is the new-row position, the only place where a centre can be chosen.
                    If .Row = -1 Then
                        ' Si es registro nuevo se muestra el ButtonStyle y se permite la edición de la columna IDCentro
                        .Columns(e.Column.Index).EditType = EditType.Combo
                        .Columns(e.Column.Index).ButtonStyle = ButtonStyle.AlwaysVisible
                    Else
                        ' Si el registro es cualquiera de los incluidos ya en la tabla se oculta el ButtonStyle y no se permite la edición de la columna
                        e.Cancel = True
                        .Columns(e.Column.Index).ButtonStyle = ButtonStyle.NoButton
                    End If
                ' Description and amount are never editable, in any row.
                Case "DescCentro", "Importe"
                    e.Cancel = True
            End Select
        End With
    End Sub


    ''' <summary>
    ''' LoadParam runs first so that the dates are set. The grid actions and the side panel are then
    ''' set up once per load, and none of this runs in the designer.
    ''' </summary>
    Protected Overridable Sub frmDesgloseCostes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then

            LoadParam()
            LoadGridActions()
            LoadAdicionalPanel()

        End If
    End Sub


    ''' <summary>
    ''' Params must be a Hashtable. A missing FechaDesde becomes DateTime.MinValue through Nz. A
    ''' missing FechaHasta gives Nothing, which CDate turns into DateTime.MinValue, sending the
    ''' Navigated handler down the no-range branch. A DBNull FechaHasta makes CDate throw.
    ''' </summary>
    Protected Overridable Sub LoadParam()
        If Not Me.Params Is Nothing Then
            Dim oHs As Hashtable = CType(Params, Hashtable)

            If oHs.Count > 0 Then
                Fdesde = CDate(Nz(oHs("FechaDesde"), System.DateTime.MinValue))
                Fhasta = CDate(oHs("FechaHasta"))
            End If
        End If
    End Sub


    ''' <summary>
    ''' Actions shared by several grids, such as opening an operation or a centre, use one handler
    ''' that works out its source from grid focus.
    ''' </summary>
    Protected Overridable Sub LoadGridActions()
        GridMaterial.Actions.Add("Exportar a Excel", AddressOf AccionExportExcelMateriales, ExpertisApp.GetIcon("xMovimStock.ico"))

        GridMaterial.Actions.Add("Abrir Operación", AddressOf AccionOperacion, ExpertisApp.GetIcon("xConfigFormula.ico"))
        GridMOD.Actions.Add("Abrir Operación", AddressOf AccionOperacion, ExpertisApp.GetIcon("xConfigFormula.ico"))
        GridMOD.Actions.Add("Exportar a Excel", AddressOf AccionExportExcelManoObra, ExpertisApp.GetIcon("xMovimStock.ico"))

        GridCentro.Actions.Add("Abrir Operación", AddressOf AccionOperacion, ExpertisApp.GetIcon("xConfigFormula.ico"))
        GridCentro.Actions.Add("Exportar a Excel", AddressOf AccionExportExcelCentros, ExpertisApp.GetIcon("xMovimStock.ico"))
        GridCentro.Actions.Add("Abrir Centro", AddressOf AccionAbrirCentro, ExpertisApp.GetIcon("xCentroTrabajo.ico"))

        GridCosteTasas.Actions.Add("Abrir Operación", AddressOf AccionOperacion, ExpertisApp.GetIcon("xConfigFormula.ico"))
        GridCosteTasas.Actions.Add("Exportar a Excel", AddressOf AccionExportExcelDesgloseTasasCentros, ExpertisApp.GetIcon("xMovimStock.ico"))
        GridCosteTasas.Actions.Add("Abrir Centro", AddressOf AccionAbrirCentro, ExpertisApp.GetIcon("xCentroTrabajo.ico"))

        GridVarios.Actions.Add("Abrir Operación", AddressOf AccionOperacion, ExpertisApp.GetIcon("xConfigFormula.ico"))
        GridVarios.Actions.Add("Exportar a Excel", AddressOf AccionExportExcelVarios, ExpertisApp.GetIcon("xMovimStock.ico"))

        GridCompras.Actions.Add("Abrir Entrada Vino", AddressOf AccionEntradaVino, ExpertisApp.GetIcon("xConfigFormula.ico"))
        GridCompras.Actions.Add("Exportar a Excel", AddressOf AccionExportExcelCompras, ExpertisApp.GetIcon("xMovimStock.ico"))

        GridElaboracion.Actions.Add("Ver Histórico Coste Elaboración", AddressOf AccionVerCosteElaboracion, ExpertisApp.GetIcon("xConfigFormula.ico"))
        GridElaboracion.Actions.Add("Lanzar Coste Elaboración", AddressOf AccionLanzarCosteElaboracion, ExpertisApp.GetIcon("xConfigFormula.ico"))

        GridElaboracion.Actions.Add("Exportar a Excel", AddressOf AccionExportExcelElaboracion, ExpertisApp.GetIcon("xMovimStock.ico"))

        GridUvas.Actions.Add("Abrir Entrada de Uva", AddressOf AccionEntradaUva, ExpertisApp.GetIcon("xConfigFormula.ico"))
        GridUvas.Actions.Add("Exportar a Excel", AddressOf AccionExportExcelUvas, ExpertisApp.GetIcon("xMovimStock.ico"))
        GridCosteInicial.Actions.Add("Exportar a Excel", AddressOf AccionExportExcelCosteInicial, ExpertisApp.GetIcon("xMovimStock.ico"))

        GridEstanciaNave.Actions.Add("Exportar a Excel", AddressOf AccionExportExcelEstanciaNave, ExpertisApp.GetIcon("xMovimStock.ico"))
        GridEstanciaNave.Actions.Add("Abrir Centro", AddressOf AccionAbrirCentro, ExpertisApp.GetIcon("xCentroTrabajo.ico"))

    End Sub

    ''' <summary>
    ''' Takes IDCentro from whichever of the three grids has focus. If none has focus, the filter
    ''' value stays Nothing.
    ''' </summary>
    Protected Overridable Sub AccionAbrirCentro()

        Dim sIDCentro As String

        If GridCentro.Focused Then
            sIDCentro = GridCentro.GetValue("IDCentro")
        End If
        If GridCosteTasas.Focused Then
            sIDCentro = GridCosteTasas.GetValue("IDCentro")
        End If
        If GridEstanciaNave.Focused Then
            sIDCentro = GridEstanciaNave.GetValue("IDCentro")
        End If
        ' An open centre form is closed first so it reopens with the new filter.
        If ExpertisApp.IsFormOpen("MC") Then ExpertisApp.CloseForm("MC")
        ExpertisApp.OpenForm("MC", New FilterItem("IDCentro", FilterOperator.Equal, sIDCentro))

    End Sub

    ''' <summary>
    ''' Same focus test as AccionAbrirCentro across five grids, reading NOperacion. The last
    ''' matching test wins.
    ''' </summary>
    Protected Overridable Sub AccionOperacion()

        Dim sOperacion As String

        If GridMaterial.Focused Then
            sOperacion = GridMaterial.GetValue("NOperacion")
        End If
        If GridCentro.Focused Then
            sOperacion = GridCentro.GetValue("NOperacion")
        End If
        If GridVarios.Focused Then
            sOperacion = GridVarios.GetValue("NOperacion")
        End If
        If GridMOD.Focused Then
            sOperacion = GridMOD.GetValue("NOperacion")
        End If
        If GridCosteTasas.Focused Then
            sOperacion = GridCosteTasas.GetValue("NOperacion")
        End If

        If ExpertisApp.IsFormOpen("BDGOPERCN") Then
            ExpertisApp.CloseForm("BDGOPERCN")
        End If


        ExpertisApp.OpenForm("BDGOPERCN", New StringFilterItem("NOperacion", sOperacion))


    End Sub

    ''' <summary>
    ''' Opens the wine entry of the selected purchase line, filtered by its entry number.
    ''' </summary>
    Protected Overridable Sub AccionEntradaVino()
        ExpertisApp.OpenForm("BDGENTVIN", New StringFilterItem("NEntrada", GridCompras.GetValue("NEntrada")))
    End Sub
    ''' <summary>
    ''' Same for the grape entry of the selected grape line.
    ''' </summary>
    Protected Overridable Sub AccionEntradaUva()
        ExpertisApp.OpenForm("BDGENTR", New StringFilterItem("NEntrada", GridUvas.GetValue("NEntrada")))
    End Sub

    ''' <summary>
    ''' Shows the elaboration cost history of the selected line's wine as a modal dialog, disposed
    ''' on close.
    ''' </summary>
    Protected Overridable Sub AccionVerCosteElaboracion()
        Using frm As New frmCosteVendimiaHist
        frm.IDVino = CType(GridElaboracion.Value("IDVino"), Guid)
        frm.ShowDialog()
        End Using
    End Sub
    ''' <summary>
    ''' Asks for date, article, unit cost and vintage, then creates the elaboration cost for the
    ''' selected line's wine. A cancelled dialog returns before the task. The grids are not reloaded
    ''' afterwards.
    ''' </summary>
    Protected Overridable Sub AccionLanzarCosteElaboracion()
        Using frmDialog As New frmLanzarCosteVendimiaAgrup
        frmDialog.ShowDialog()

        If frmDialog.Cancel Then Return

        Dim oSt As New BdgVinoMaterial.StCrearCosteVendimiaVino(frmDialog.Fecha, frmDialog.IDArticulo, frmDialog.CosteUnitario, frmDialog.Vendimia, CType(GridElaboracion.Value("IDVino"), Guid))
        ExpertisApp.ExecuteTask(Of BdgVinoMaterial.StCrearCosteVendimiaVino, Object)(AddressOf BdgVinoMaterial.CrearCosteVendimiaVino, oSt)
        ExpertisApp.GenerateMessage("Operación realizada con éxito.")
        End Using
    End Sub

    Protected Overridable Sub LoadAdicionalPanel()
        Dim oPanel As New Janus.Windows.UI.Dock.UIPanel(cnDETALLEVINO)

        oPanel.Image = Me.ImageList1.Images(2)
        ' The side panel is made 5 pixels wider than the origin panel, so a width of 300 gives
        ' 305.
        Me.AdditionalPanel.Width = (Me.pnlCtlOrigenVino.Width) + 5
        Me.AdditionalPanel.Panels.Add(oPanel)
        Me.AdditionalPanel.SelectedPanel = oPanel
        ' The origin panel is moved into the new dock panel and filled into it.
        oPanel.InnerContainer.Controls.Add(Me.pnlCtlOrigenVino)
        Me.pnlCtlOrigenVino.Dock = DockStyle.Fill
        Me.pnlCtlOrigenVino.Visible = True

    End Sub


    Protected Overridable Sub GridEstanciaNave_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridEstanciaNave.FormattingRow

        ' Rows with no stay start date get the error format style.
        If Length(e.Row.Cells("FechaInicioCosteNave").Value) = 0 Then
            e.Row.RowStyle = GridEstanciaNave.FormatStyles("FormatErrorFecha")
        End If

    End Sub
    Protected Overridable Sub GridElaboracion_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridElaboracion.FormattingRow
        ' Any non-zero litre difference, positive or negative, marks the row with the
        ' missing-litres style.
        If e.Row.Cells("DifQElab").Value <> 0 Then e.Row.RowStyle = GridElaboracion.FormatStyles("FormatFaltanLitros")
    End Sub
    Protected Overridable Sub AccionExportExcelMateriales()
        ExportToExcel(CType(GridMaterial.DataSource, DataTable))
    End Sub
    Protected Overridable Sub AccionExportExcelManoObra()
        ExportToExcel(CType(GridMOD.DataSource, DataTable))
    End Sub
    Protected Overridable Sub AccionExportExcelCentros()
        ExportToExcel(CType(GridCentro.DataSource, DataTable))
    End Sub
    Protected Overridable Sub AccionExportExcelDesgloseTasasCentros()
        ExportToExcel(CType(GridCosteTasas.DataSource, DataTable))
    End Sub
    Protected Overridable Sub AccionExportExcelVarios()
        ExportToExcel(CType(GridVarios.DataSource, DataTable))
    End Sub
    Protected Overridable Sub AccionExportExcelCompras()
        ExportToExcel(CType(GridCompras.DataSource, DataTable))
    End Sub
    Protected Overridable Sub AccionExportExcelElaboracion()
        ExportToExcel(CType(GridElaboracion.DataSource, DataTable))
    End Sub
    Protected Overridable Sub AccionExportExcelUvas()
        ExportToExcel(CType(GridUvas.DataSource, DataTable))
    End Sub
    Protected Overridable Sub AccionExportExcelCosteInicial()
        ExportToExcel(CType(GridCosteInicial.DataSource, DataTable))
    End Sub
    Protected Overridable Sub AccionExportExcelEstanciaNave()
        ExportToExcel(CType(GridEstanciaNave.DataSource, DataTable))
    End Sub
    ''' <summary>
    ''' Exports a grid's table, or shows a message when it has no rows instead of producing an empty
    ''' file.
    ''' </summary>
    Protected Overridable Sub ExportToExcel(ByVal dt As DataTable)
        If dt.Rows.Count > 0 Then
            Util.DataTableToExcel(dt)
        Else
            ExpertisApp.GenerateMessage("No hay datos para exportar.")
        End If
    End Sub

#End Region

End Class
