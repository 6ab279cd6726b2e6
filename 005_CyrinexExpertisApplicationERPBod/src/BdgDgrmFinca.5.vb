' Option Compare Text makes every string comparison in this file case-insensitive. The form works
' with fincas drawn as shapes in grf. The accept button saves a grouped work order from the rows
' in GridTratamientos and can also generate an analysis for each saved line. PresentarTrabajos
' splits one finca's jobs into a pending grid and a finished grid. TratarDetalleTrabajos writes
' worked-surface totals into each row of GridDetalleTrabajos, using mSuperficiesTrabajadas,
' mSuperficiesTrabajadasTotales and the visible shapes. Clicking that grid reads those totals back
' and recolours the shapes, and leaving the grid clears the colours.
Option Compare Text

Imports System.Drawing.Drawing2D
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.GlobalActions
Imports Cyrinex.Expertis.Business.BusinessEnum.Bodega

Partial Public Class BdgDgrmFinca
    Inherits SimpleMnto

#Region "Enumeraciones"
    Private Enum State
        Move 'Mover
        Paint 'Pintar  
        Zoom
    End Enum
#End Region

#Region "CualidadFinca"
    ''' <summary>
    ''' Only stores the name, table and column passed to the constructor, with no behaviour of its
    ''' own.
    ''' </summary>
    Private Class CualidadFinca
        Public Nombre As String
        Public Tabla As String
        Public Campo As String

        Sub New(ByVal pNombre As String, ByVal pTabla As String, ByVal pCampo As String)
            Nombre = pNombre
            Tabla = pTabla
            Campo = pCampo
        End Sub
    End Class
#End Region

    ''' <summary>
    ''' Saves the header first and then the lines that point to it. When an analysis is selected it
    ''' re-reads the saved lines and runs one analysis task per line. It finishes by reopening
    ''' OPARTRAGEN filtered on the new header; with no rows it shows an error and saves nothing.
    ''' </summary>
    Private Sub btnAceptarParte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptarParte.Click
        Dim dtTratam As DataTable = GridTratamientos.DataSource

        If dtTratam.Rows.Count > 0 Then

            Dim boParte As New Business.Bodega.ObraParteAgrupado
            Dim dtParteAgru As DataTable = boParte.AddNewForm
            ' Only the first treatment row supplies the work type fields for the header; the other
            ' rows' values are not compared with it.
            dtParteAgru.Rows(0)("IDSubTipoTrabajo") = dtTratam.Rows(0)("IDSubTipoTrabajo")
            dtParteAgru.Rows(0)("IDTipoObra") = dtTratam.Rows(0)("IDTipoObra")
            dtParteAgru.Rows(0)("IDTipoTrabajo") = dtTratam.Rows(0)("IDTipoTrabajo")

            If Not advSubtipoTrabajo.SelectedRow Is Nothing AndAlso Length(advSubtipoTrabajo.SelectedRow("IDAnalisis")) > 0 Then
                dtParteAgru.Rows(0)("IDAnalisis") = advSubtipoTrabajo.SelectedRow("IDAnalisis")
            End If

            ' The header is saved before the lines so that its IDParteAgrupado can be copied into
            ' every line row in the loop below.
            boParte.Update(dtParteAgru)

            'añadimos las fincas
            Dim boTratamientos As New Business.Bodega.ObraParteAgrupadoLinea
            ' The treatments grid table may lack the key columns the line entity needs, so they
            ' are added empty before the rows are stamped and saved.
            If Not dtTratam.Columns.Contains("IDParteAgrupado") Then
                dtTratam.Columns.Add("IDParteAgrupado", GetType(Guid))
            End If

            If Not dtTratam.Columns.Contains("IDParteAgrupadoLinea") Then
                dtTratam.Columns.Add("IDParteAgrupadoLinea", GetType(Guid))
            End If

            'pasamos al DataTable el IDParteAgrupado recien creado
            For Each dr As DataRow In dtTratam.Rows
                dr("IDParteAgrupado") = dtParteAgru.Rows(0)("IDParteAgrupado")
            Next

            boTratamientos.Update(dtTratam)

            If Not advSubtipoTrabajo.SelectedRow Is Nothing AndAlso Length(advSubtipoTrabajo.SelectedRow("IDAnalisis")) > 0 Then

                ' The lines are read back by header ID because the analysis task needs each saved
                ' line's IDParteAgrupadoLinea, which the grid rows may not carry.
                Dim dtTratamGuardados As DataTable = boTratamientos.Filter( _
                    New FilterItem("IDParteAgrupado", FilterOperator.Equal, dtParteAgru.Rows(0)("IDParteAgrupado")))

                For Each drTratamGuardado As DataRow In dtTratamGuardados.Select()

                    Dim dataPDT As Business.Bodega.ObraParteAgrupado.DataGenerarAnaliticaFinca
                    ' Each task receives the line ID, the selected analysis, the date from
                    ' cbxFecha and that line's finca.
                    dataPDT = New Business.Bodega.ObraParteAgrupado.DataGenerarAnaliticaFinca(drTratamGuardado("IDParteAgrupadoLinea"), advSubtipoTrabajo.SelectedRow("IDAnalisis"), cbxFecha.Value, drTratamGuardado("IDFinca"))
                    ExpertisApp.ExecuteTask(Of Business.Bodega.ObraParteAgrupado.DataGenerarAnaliticaFinca) _
                        (AddressOf Business.Bodega.ObraParteAgrupado.GenerarAnaliticaFinca, dataPDT)
                Next
            End If

            'Buscamos si ya está abierto el formulario de OPARTRAGEN
            If ExpertisApp.IsFormOpen("OPARTRAGEN") Then
                ' Any open instance is closed first so the form comes back showing only the new
                ' header.
                ExpertisApp.CloseForm("OPARTRAGEN")
            End If

            Dim bfFiltro As New Filter()
            bfFiltro.Add("IDParteAgrupado", FilterOperator.Equal, dtParteAgru.Rows(0)("IDParteAgrupado"))
            ExpertisApp.OpenForm("OPARTRAGEN", bfFiltro)
        Else
            ExpertisApp.GenerateMessage("No hay ninguna finca seleccionada.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Expects GridDetalleTrabajos to already be bound to a DataTable. It zeroes the six total
    ''' columns in every row and in the matching text boxes, and unbinds the two job grids.
    ''' </summary>
    Private Sub ResetGridsTrabajos()
        GridTrabajosPendientes.DataSource = Nothing
        GridTrabajosTerminados.DataSource = Nothing
        Dim dtTrabajosFinca As DataTable = CType(GridDetalleTrabajos.DataSource, DataTable)
        For Each row As DataRow In dtTrabajosFinca.Rows
            row("SuperficieViñedoTotal") = 0
            row("SuperficieViñedoTotalTerminada") = 0
            row("PorcSuperficieViñedoTotal") = 0
            row("SuperficieViñedoPantalla") = 0
            row("SuperficieViñedoPantallaTerminada") = 0
            row("PorcSuperficieViñedoPantalla") = 0
        Next

        txtSVTotal.Value = 0
        txtSVTotalTerminada.Value = 0
        txtSVPantalla.Value = 0
        txtSVPantallaTerminada.Value = 0
        txtPorcSVPantalla.Value = 0
        txtPorcSVTotal.Value = 0
    End Sub

    Private Sub PresentarTrabajos(ByVal IDFinca As Guid)
        ' Loads every job row of the given finca from vBdgTrabajosFinca; the caption is taken from
        ' the first row.
        Dim dtTrabajosFinca As DataTable = New DataEngine().RetrieveData("vBdgTrabajosFinca", , New GuidFilterItem("IDFinca", IDFinca))

        If Not dtTrabajosFinca Is Nothing AndAlso dtTrabajosFinca.Rows.Count > 0 Then
            ulDescObraCampaña.Text = dtTrabajosFinca.Rows(0)("NObra") & " - " & dtTrabajosFinca.Rows(0)("DescObra") & String.Empty

            Dim dv As DataView

            ' Each grid gets its own copy because a table has a single DefaultView, so two filters
            ' on it would overwrite each other. Estado 0 rows go to the pending grid and Estado 3
            ' rows to the finished one; rows with any other Estado appear in neither.
            dv = dtTrabajosFinca.Copy.DefaultView
            dv.RowFilter = "Estado=" & 0
            GridTrabajosPendientes.DataSource = dv

            dv = dtTrabajosFinca.Copy.DefaultView
            dv.RowFilter = "Estado=" & 3
            GridTrabajosTerminados.DataSource = dv
        Else
            ulDescObraCampaña.Text = String.Empty
            GridTrabajosPendientes.DataSource = Nothing
            GridTrabajosTerminados.DataSource = Nothing
        End If
    End Sub

    ''' <summary>
    ''' For each job row it filters by whichever of IDTipoObra, IDTipoTrabajo and IDSubtipoTrabajo
    ''' are filled. It then computes two figures: the worked surface over the whole vineyard, from
    ''' mSuperficiesTrabajadasTotales against mblnTotalSuperficieViñedo, and the worked surface of
    ''' the visible shapes, from mSuperficiesTrabajadas against txtValorTotalSuperficiesPantalla.
    ''' </summary>
    Private Sub TratarDetalleTrabajos()
        txtSVTotalTerminada.Value = 0
        txtPorcSVTotal.Value = 0
        txtSVPantallaTerminada.Value = 0
        txtPorcSVPantalla.Value = 0

        Dim dtTrabajosFinca As DataTable = CType(GridDetalleTrabajos.DataSource, DataTable)
        If Not dtTrabajosFinca Is Nothing AndAlso dtTrabajosFinca.Rows.Count > 0 Then

            Dim dfFilter As Filter

            Dim dblSTT As Double
            Dim dblPSTT As Double
            Dim dblSPT As Double
            Dim dblPSPT As Double
            Dim shp As Shape

            Dim fltTrabajo As New Filter

            'obtenemos las superficie total trabajada acumulada, para el calculo posterior
            For Each drTrabajo As DataRow In dtTrabajosFinca.Rows

                ' The same filter object is reused for every row, so it is cleared to stop the
                ' previous row's conditions from accumulating.
                fltTrabajo.Clear()

                dblSTT = 0
                dblPSTT = 0
                dblSPT = 0
                dblPSPT = 0

                ' Both calculations run only when mSuperficiesTrabajadas has rows; otherwise the
                ' row gets zero worked surface and zero percentages.
                If (Not mSuperficiesTrabajadas Is Nothing) AndAlso mSuperficiesTrabajadas.Rows.Count > 0 Then
                    'TOTAL FINCA
                    'Filter con los trabajos del grid
                    If Length(drTrabajo("IDTipoObra")) > 0 Then fltTrabajo.Add(New StringFilterItem("IDTipoObra", drTrabajo("IDTipoObra")))
                    If Length(drTrabajo("IDTipoTrabajo")) > 0 Then fltTrabajo.Add(New StringFilterItem("IDTipoTrabajo", drTrabajo("IDTipoTrabajo")))
                    If Length(drTrabajo("IDSubtipoTrabajo")) > 0 Then fltTrabajo.Add(New StringFilterItem("IDSubtipoTrabajo", drTrabajo("IDSubtipoTrabajo")))

                    'filtramos en el dataview
                    mSuperficiesTrabajadasTotales.DefaultView.RowFilter = fltTrabajo.Compose(New AdoFilterComposer)
                    If mSuperficiesTrabajadasTotales.DefaultView.Count > 0 Then
                        ' Only the first matching row is used. With SuperficieTotal 12.5 and
                        ' mblnTotalSuperficieViñedo 50, the percentage is 12.5 * 100 / 50 = 25.
                        ' This is Double division, so a zero total gives Infinity or NaN rather
                        ' than an exception.
                        dblSTT = mSuperficiesTrabajadasTotales.DefaultView.Item(0)("SuperficieTotal")
                        'calculamos el total
                        dblPSTT = dblSTT * 100 / mblnTotalSuperficieViñedo
                    End If

                    'TOTAL PANTALLA
                    'Filter con los trabajos del grid
                    If Not grf Is Nothing AndAlso grf.Shapes.Count > 0 Then
                        ' The fincas are ORed so that a row matches any visible shape; shapes that
                        ' are hidden or have an empty key are left out.
                        dfFilter = New Filter(FilterUnionOperator.Or)
                        For Each shp In grf.Shapes
                            If Len(shp.Key) > 0 And shp.Visible = True Then dfFilter.Add(New GuidFilterItem("IDFinca", shp.Key))
                        Next

                        ' Nesting gives job conditions AND (finca1 OR finca2 ...).
                        fltTrabajo.Add(dfFilter)

                    End If
                    'filtramos en el dataview
                    mSuperficiesTrabajadas.DefaultView.RowFilter = fltTrabajo.Compose(New AdoFilterComposer)
                    If mSuperficiesTrabajadas.DefaultView.Count > 0 Then
                        For Each drv As DataRowView In mSuperficiesTrabajadas.DefaultView
                            ' Every matching row is summed here, unlike the single row read for
                            ' the whole-vineyard total. Rows of 3 and 2 on a screen total of 20
                            ' give 5, which is 25%.
                            dblSPT = dblSPT + drv.Row("SuperficieViñedo")
                        Next
                        'calculamos el total
                        If txtValorTotalSuperficiesPantalla.Value > 0 Then
                            ' A zero screen total leaves the percentage at 0 instead of dividing.
                            dblPSPT = (dblSPT * 100) / txtValorTotalSuperficiesPantalla.Value
                        End If
                    End If
                End If

                'Asignamos los totales
                drTrabajo("SuperficieViñedoTotal") = Format(mblnTotalSuperficieViñedo, "##,##0.00")
                ' Values are stored as formatted text, so 1234.5 becomes "1,234.50" with the
                ' culture's separators; the click handler reads these strings back.
                drTrabajo("SuperficieViñedoTotalTerminada") = Format(dblSTT, "##,##0.00")
                drTrabajo("PorcSuperficieViñedoTotal") = Format(dblPSTT, "##,##0.00")
                drTrabajo("SuperficieViñedoPantalla") = Format(txtValorTotalSuperficiesPantalla.Value, "##,##0.00")
                drTrabajo("SuperficieViñedoPantallaTerminada") = Format(dblSPT, "##,##0.00")
                drTrabajo("PorcSuperficieViñedoPantalla") = Format(dblPSPT, "##,##0.00")

                ' The filters on both shared tables' default views are cleared so that no stale
                ' filter is left on them.
                mSuperficiesTrabajadas.DefaultView.RowFilter = ""
                mSuperficiesTrabajadasTotales.DefaultView.RowFilter = ""
            Next

            ' The text boxes start with the first row's figures; clicking another row replaces
            ' them.
            txtSVTotalTerminada.Value = dtTrabajosFinca.Rows(0)("SuperficieViñedoTotalTerminada")
            txtPorcSVTotal.Value = dtTrabajosFinca.Rows(0)("PorcSuperficieViñedoTotal")
            txtSVPantallaTerminada.Value = dtTrabajosFinca.Rows(0)("SuperficieViñedoPantallaTerminada")
            txtPorcSVPantalla.Value = dtTrabajosFinca.Rows(0)("PorcSuperficieViñedoPantalla")

            GridDetalleTrabajos.DataSource = dtTrabajosFinca

            txtSVTotal.Value = mblnTotalSuperficieViñedo
            txtSVPantalla.Value = txtValorTotalSuperficiesPantalla.Value
        End If
    End Sub

#Region "Eventos Grid Detalle Trabajos"

    ''' <summary>
    ''' Shows the selected row's stored totals, then colours every shape. A shape starts with the
    ''' pending colour and gets the finished colour only when its finca's first row in the view,
    ''' sorted by IDFinca and then Estado, has Estado 3. A finca with rows in Estado 0 and 3
    ''' therefore stays pending.
    ''' </summary>
    Private Sub GridDetalleTrabajos_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDetalleTrabajos.Click

        If Not GridDetalleTrabajos Is Nothing Then
            With GridDetalleTrabajos
                txtPorcSVTotal.Value = .Value("PorcSuperficieViñedoTotal")
                txtSVTotalTerminada.Value = .Value("SuperficieViñedoTotalTerminada")
                txtPorcSVPantalla.Value = .Value("PorcSuperficieViñedoPantalla")
                txtSVPantallaTerminada.Value = .Value("SuperficieViñedoPantallaTerminada")

                Dim fltTrabajo As New Filter
                If Length(.Value("IDTipoObra")) > 0 Then fltTrabajo.Add(New StringFilterItem("IDTipoObra", .Value("IDTipoObra")))
                If Length(.Value("IDTipoTrabajo")) > 0 Then fltTrabajo.Add(New StringFilterItem("IDTipoTrabajo", .Value("IDTipoTrabajo")))
                If Length(.Value("IDSubtipoTrabajo")) > 0 Then fltTrabajo.Add(New StringFilterItem("IDSubtipoTrabajo", .Value("IDSubtipoTrabajo")))

                If Not grf Is Nothing AndAlso grf.Shapes.Count > 0 Then
                    'AÑADIMOS LAS FINCAS VISIBLES
                    Dim dfFilter As New Filter(FilterUnionOperator.Or)
                    Dim shp As Shape
                    For Each shp In grf.Shapes
                        If Len(shp.Key) > 0 And shp.Visible = True Then dfFilter.Add(New GuidFilterItem("IDFinca", shp.Key))
                    Next

                    fltTrabajo.Add(dfFilter)

                    Dim strFilter As String = fltTrabajo.Compose(New AdoFilterComposer)

                    ' A copy is used so that this sort and filter leave the default view of
                    ' mSuperficiesTrabajadas untouched.
                    Dim dv As New DataView(mSuperficiesTrabajadas.Copy)
                    dv.RowFilter = strFilter
                    dv.Sort = "IDFinca,Estado"

                    'Filtramos para pintar solo los parcelas con los trabajos de color diferente
                    For Each shp In grf.Shapes

                        ' Hidden shapes and shapes without a key are also reset to the pending
                        ' colour.
                        shp.BackColor = ColorTrabajoPendiente

                        If Len(shp.Key) Then

                            ' The current shape's finca is appended to the base filter; the base
                            ' filter is restored below so the conditions do not pile up from shape
                            ' to shape.
                            dv.RowFilter = dv.RowFilter & " AND " & New StringFilterItem("IDFinca", shp.Key).Compose(New AdoFilterComposer)
                            If dv.Count > 0 Then
                                If dv(0).Row("Estado") = 3 Then
                                    shp.BackColor = ColorTrabajoTerminado
                                End If
                            End If
                        End If

                        dv.RowFilter = strFilter
                    Next
                End If

                ' Repainting is needed for the new colours to show.
                Me.PaintPanel.Refresh()

            End With
        End If
    End Sub

    ''' <summary>
    ''' Leaving the grid drops the job colouring applied by the click handler.
    ''' </summary>
    Private Sub GridDetalleTrabajos_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridDetalleTrabajos.Leave
        InicializaFinca()
    End Sub

    Private Sub InicializaFinca()
        ' Clears every shape's colour and text, and repaints only when there are shapes.
        If Not grf Is Nothing AndAlso grf.Shapes.Count > 0 Then
            For Each shp As Shape In grf.Shapes
                shp.BackColor = Color.Empty
                shp.VarText = String.Empty
            Next

            Me.PaintPanel.Refresh()
        End If
    End Sub


#End Region

#Region "Close Form"
    Private Sub BdgDgrmFinca_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Persists the width of AdditionalPanel under cnNAME_SIZE_PANEL when the form closes.
        SaveSizePanel(AdditionalPanel.Width, cnNAME_SIZE_PANEL)
    End Sub

#End Region

End Class
