' Drives a maintenance form for supplier ratings with two tabs: a grid of ratings and a tree of
' per-delivery-note demerit details. From the grid tab the user checks rows, picks a date range
' and has the business layer compute new ratings, which replace the grid contents; a second action
' packs the checked rows into a table and sends them back to be stored. The detail tab builds a
' Filter from the provider and date controls and turns the business rows into an albarán → line →
' demerit tree. The dates of the last calculation, the CALDEM reference value and the provider
' saved on tab switches are kept in fields shared across these steps.
Option Compare Text
Option Strict Off
Option Explicit On
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Calidad
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class ProveedorValoracion
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase
    ''' <summary>
    ''' Tells DatosGrid which column layout to build; only ActualizarCalificacion adds the result
    ''' and CC columns.
    ''' </summary>
    Private Enum enumAction
        NuevaCalificacion = 1000
        ActualizarCalificacion = 1001
    End Enum

    ''' <summary>
    ''' Date range chosen in the last AccionCalcularNuevaCalificacion; DatosGrid stamps it on rows
    ''' sent for update, so the update should follow a calculation.
    ''' </summary>
    Private MDteFechaDesde As Date
    Private MDteFechaHasta As Date
    ''' <summary>
    ''' Reference demerit value read from parameter CALDEM; stays 0 if the parameter is missing, in
    ''' which case every non-zero demerit marks its albarán red.
    ''' </summary>
    Private MDblCalDem As Double
    ''' <summary>
    ''' Provider code and description saved when leaving the Calificacion tab and restored when
    ''' returning, because the Detalle tab overwrites the provider control from the current grid
    ''' row.
    ''' </summary>
    Private MStrProv, MStrDescProv As String

#Region "Load Toolbar and GridAction"
    Private Sub LoadToolbarActions()
        Me.FormActions.Add("Calcular Nueva Calificación", New ActionProcedure(AddressOf AccionCalcularNuevaCalificacion))
        Me.FormActions.Add("Actualizar Calificación Actual", New ActionProcedure(AddressOf AccionActualizarCalificacion))
    End Sub
    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Proveedor", New ActionProcedure(AddressOf AccionAbrirProveedor))
    End Sub
#End Region

    Private Sub AccionAbrirProveedor()
        ' Closing an already open MPROV form first makes it reopen filtered on the provider of the
        ' current grid row instead of keeping its old filter.
        If ExpertisApp.IsFormOpen("MPROV") Then ExpertisApp.CloseForm("MPROV")
        ExpertisApp.OpenForm("MPROV", New FilterItem("IDProveedor", FilterOperator.Equal, Me.Grid.GetValue("IDProveedor")), Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Does nothing unless at least one row is checked; if the date dialog is cancelled, the stored
    ''' dates and the grid are left untouched.
    ''' </summary>
    Private Sub AccionCalcularNuevaCalificacion()
        Dim DtGrid As DataTable
        Dim fechaIndicada As frmSeleccionarFechaDesdeHasta

        If ((Me.Grid.CheckedRecordsCount > 0)) Then
            DtGrid = Me.Grid.CheckedRecords
            fechaIndicada = New frmSeleccionarFechaDesdeHasta()
            If (fechaIndicada.ShowDialog = DialogResult.OK) Then
                MDteFechaDesde = fechaIndicada.FechaDesdeSeleccionada
                MDteFechaHasta = fechaIndicada.FechaHastaSeleccionada

                Dim infoDatos As New Cyrinex.Expertis.Business.Calidad.ProveedorValoracion.infoCalificacionDatos
                infoDatos.DtData = DtGrid
                infoDatos.DteFechaDesde = MDteFechaDesde.Date
                infoDatos.DteFechaHasta = MDteFechaHasta.Date
                ' The business task receives the checked rows plus the date range, with time parts
                ' dropped by .Date, and returns a new table that replaces the grid's data source.
                Dim dt As DataTable = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Calidad.ProveedorValoracion.infoCalificacionDatos, DataTable)(AddressOf Cyrinex.Expertis.Business.Calidad.ProveedorValoracion.NuevaCalificacion, infoDatos)
                Me.Grid.UnCheckAllRecords()
                Me.Grid.DataSource = dt
                ' The info panel and pale-yellow background mark that the grid shows computed, not
                ' yet stored, ratings; the next Calificacion query hides the panel again.
                Me.PnlInfo.Visible = True
                Me.LblInfo.Text = "Calificación calculada desde " & MDteFechaDesde & " hasta " & MDteFechaHasta
                Me.FrmColor.BackColor = Color.FromArgb(255, 255, 192)
                ExpertisApp.GenerateMessage(Me.LblInfo.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            fechaIndicada.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Sends the checked rows, reshaped by DatosGrid, to the business layer; the grid is refetched
    ''' and requeried only when the task returns at least one row.
    ''' </summary>
    Private Sub AccionActualizarCalificacion()
        Dim DtGrid As DataTable = DatosGrid(enumAction.ActualizarCalificacion)
        Dim rowsAffected As DataTable

        If (DtGrid IsNot Nothing) AndAlso (DtGrid.Rows.Count > 0) Then
            rowsAffected = ExpertisApp.ExecuteTask(Of DataTable, DataTable)(AddressOf Cyrinex.Expertis.Business.Calidad.ProveedorValoracion.ActualizarCalificacion, DtGrid)
            If (rowsAffected IsNot Nothing) AndAlso (rowsAffected.Rows.Count > 0) Then
                Me.Grid.Refetch()
                ExpertisApp.GenerateMessage("Actualización terminada", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.UnCheckAllRecords()
                Me.Execute()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds a detached table with the column layout the business layer expects, copying only the
    ''' key fields of each checked row. With no checked rows it warns and returns an empty table
    ''' rather than Nothing, so callers must test Rows.Count.
    ''' </summary>
    Private Function DatosGrid(ByVal Accion As enumAction) As DataTable

        Dim dtGrid As DataTable = Me.Grid.CheckedRecords
        Dim dtTemp As New DataTable
        If (dtGrid IsNot Nothing) AndAlso (dtGrid.Rows.Count > 0) Then
            With dtTemp
                .Columns.Add("IDProveedor", GetType(System.String))
                .Columns.Add("DescProveedor", GetType(System.String))
                .Columns.Add("FechaDesdeCalificada", GetType(System.DateTime))
                .Columns.Add("FechaHastaCalificada", GetType(System.DateTime))
                .Columns.Add("FechaUltimaCalificacion", GetType(System.DateTime))
                .Columns.Add("IDCalificacion", GetType(System.String))
                .Columns.Add("Homologable", GetType(System.Boolean))

                ' The update layout adds the computed results for both the main rating and the CC
                ' rating, plus the period they cover.
                If Accion = enumAction.ActualizarCalificacion Then
                    .Columns.Add("ResultadoActual", GetType(System.Double))
                    .Columns.Add("IDCalificacionCC", GetType(System.String))
                    .Columns.Add("ResultadoActualCC", GetType(System.Double))
                    .Columns.Add("FechaDesde", GetType(System.DateTime))
                    .Columns.Add("FechaHasta", GetType(System.DateTime))
                End If

                Dim rowCheck As DataRow
                Dim rowTemp As DataRow
                For Each rowCheck In dtGrid.Select
                    rowTemp = .NewRow
                    rowTemp("IDProveedor") = rowCheck("IDProveedor")
                    rowTemp("DescProveedor") = rowCheck("DescProveedor")
                    rowTemp("IDCalificacion") = rowCheck("IDCalificacion")
                    If Accion = enumAction.ActualizarCalificacion Then
                        ' A row with a computed final rating has its IDCalificacion overwritten by
                        ' that final value; rows without one keep the original rating and get null
                        ' results and dates.
                        If Length(rowCheck("IDCalificacionFinal")) > 0 Then
                            rowTemp("IDCalificacion") = rowCheck("IDCalificacionFinal")
                            rowTemp("ResultadoActual") = rowCheck("ResultadoActual")
                            rowTemp("FechaDesde") = MDteFechaDesde.Date
                            rowTemp("FechaHasta") = MDteFechaHasta.Date
                        End If
                        ' The CC rating is filled independently, so a row can carry a main result,
                        ' a CC result, both or neither; both branches write the same dates.
                        If Length(rowCheck("IDCalificacionFinalCC")) > 0 Then
                            rowTemp("IDCalificacionCC") = rowCheck("IDCalificacionFinalCC")
                            rowTemp("ResultadoActualCC") = rowCheck("ResultadoActualCC")
                            rowTemp("FechaDesde") = MDteFechaDesde.Date
                            rowTemp("FechaHasta") = MDteFechaHasta.Date
                        End If
                    End If
                    .Rows.Add(rowTemp)
                Next
            End With
        Else
            ExpertisApp.GenerateMessage("No ha seleccionado ningún registro", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

        Return dtTemp

    End Function
    ''' <summary>
    ''' Adds equality filters for provider and rating and a date window: FechaDesdeCalificada must
    ''' be on or after the Desde control and FechaHastaCalificada on or before the Hasta control.
    ''' </summary>
    Private Sub AplicarFiltros(ByRef e As QueryExecutingEventArgs)
        e.Filter.Add("IDProveedor", FilterOperator.Equal, Me.AdvProveedor.Value)
        e.Filter.Add("IDCalificacion", FilterOperator.Equal, Me.AdvCalificacion.Value)
        e.Filter.Add("FechaDesdeCalificada", FilterOperator.GreaterThanOrEqual, Me.ClbFechaDesde.Value, FilterType.Date)
        e.Filter.Add("FechaHastaCalificada", FilterOperator.LessThanOrEqual, Me.ClbFechaHasta.Value, FilterType.Date)
    End Sub
    ''' <summary>
    ''' Both Value and Text are cleared on each control so the lookup boxes and their description
    ''' labels don't keep stale text; detaching the grid data source empties the grid.
    ''' </summary>
    Private Sub LimpiarFiltros()
        Me.AdvProveedor.Value = Nothing
        Me.AdvProveedor.Text = String.Empty
        Me.UlblProveedor.Text = String.Empty
        Me.AdvCalificacion.Value = Nothing
        Me.AdvCalificacion.Text = String.Empty
        Me.UlblCalificacion.Text = String.Empty
        Me.ClbFechaDesde.Value = Nothing
        Me.ClbFechaDesde.Text = String.Empty
        Me.ClbFechaHasta.Value = Nothing
        Me.ClbFechaHasta.Text = String.Empty
        If Me.Grid.DataSource IsNot Nothing Then
            Me.Grid.DataSource = Nothing
        End If
    End Sub
    Private Sub LoadParams()
        Dim odtParam As DataTable

        ' Reads the single CALDEM parameter row; its Valor column is converted with CDbl, so it
        ' must be numeric.
        odtParam = (New Parametro).SelOnPrimaryKey("CALDEM")
        If ((odtParam IsNot Nothing) AndAlso (odtParam.Rows.Count > 0)) Then
            MDblCalDem = CDbl(odtParam.Rows(0)("Valor"))
        End If

    End Sub
    ''' <summary>
    ''' Copies the provider and the rated period of the current grid row into the filter controls. A
    ''' missing provider leaves the provider control as it was, whereas a missing date clears that
    ''' date control.
    ''' </summary>
    Private Sub MostrarCriteriosFiltrado()
        If (Not IsDBNull(Me.Grid.GetValue("IDProveedor"))) AndAlso (Length(Me.Grid.GetValue("IDProveedor")) > 0) Then
            Me.AdvProveedor.Text = CStr(Me.Grid.GetValue("IDProveedor"))
            Me.AdvProveedor.Value = Me.Grid.GetValue("IDProveedor")
            Me.UlblProveedor.Text = CStr(Me.Grid.GetValue("DescProveedor"))
        End If

        If (Not IsDBNull(Me.Grid.GetValue("FechaDesdeCalificada"))) AndAlso (Length(Grid.GetValue("FechaDesdeCalificada")) > 0) Then
            ClbFechaDesde.Value = Grid.GetValue("FechaDesdeCalificada")
            ClbFechaDesde.Text = CStr(Grid.GetValue("FechaDesdeCalificada"))
        Else
            ClbFechaDesde.Value = Nothing
            ClbFechaDesde.Text = String.Empty
        End If
        If (Not IsDBNull(Me.Grid.GetValue("FechaHastaCalificada"))) AndAlso (Length(Grid.GetValue("FechaHastaCalificada")) > 0) Then
            ClbFechaHasta.Value = Me.Grid.GetValue("FechaHastaCalificada")
            ClbFechaHasta.Text = CStr(Me.Grid.GetValue("FechaHastaCalificada"))
        Else
            ClbFechaHasta.Value = Nothing
            ClbFechaHasta.Text = String.Empty
        End If

    End Sub
    Private Sub MostrarCalificacion(ByVal MostrarCal As Boolean)
        Me.LblCalificacion.Visible = MostrarCal
        Me.AdvCalificacion.Visible = MostrarCal
        Me.UlblCalificacion.Visible = MostrarCal
    End Sub
    ''' <summary>
    ''' Rebuilds the detail tree from scratch with three levels: albarán, albarán line, demerit.
    ''' Nodes are created whenever the albarán or line id changes from the previous row, so the rows
    ''' must arrive grouped by IDAlbaran and then IDLineaAlbaran, or duplicate parent nodes appear.
    ''' </summary>
    Private Sub DetalleCal(ByVal FilCal As Filter)
        Dim dtDetalle As DataTable = ExpertisApp.ExecuteTask(Of Filter, DataTable)(AddressOf Cyrinex.Expertis.Business.Calidad.ProveedorValoracion.ObtenerProvDetalleValoracion, FilCal)
        Dim curAlbaran As Integer
        Dim pos As Integer
        Dim curLinea As Integer
        Dim posLinea As Integer
        Dim nodAlbaran As TreeNode
        Dim nodLinea As TreeNode
        Dim nodDemerito As TreeNode
        Dim strDemerito As String

        Me.TvDetalles.Nodes.Clear()
        If Not (dtDetalle Is Nothing) AndAlso (dtDetalle.Rows.Count > 0) Then
            curAlbaran = 0
            ' pos indexes the current albarán node among the roots and posLinea the current line
            ' node under it; both start at -1 and are incremented when a node is added.
            pos = -1
            For Each drDetalle As DataRow In dtDetalle.Select()
                If (curAlbaran <> drDetalle("IDAlbaran")) Then
                    ' Resetting curLinea makes the first line of each new albarán always get its
                    ' own node, even if its line id equals the last line of the previous albarán.
                    curLinea = 0
                    curAlbaran = CInt(drDetalle("IDAlbaran"))
                    nodAlbaran = New TreeNode
                    nodAlbaran.Text = "Albarán: " & drDetalle("NAlbaran") & " ; Fecha " & CStr(drDetalle("FechaAlbaran"))
                    ' The albarán id stored in Tag is what the double-click handler uses to open
                    ' that delivery note.
                    nodAlbaran.Tag = curAlbaran
                    nodAlbaran.ImageIndex = 0
                    nodAlbaran.SelectedImageIndex = 0
                    Me.TvDetalles.Nodes.Add(nodAlbaran)
                    pos += 1
                    posLinea = -1
                End If

                If (curLinea <> drDetalle("IDLineaAlbaran")) Then

                    curLinea = CInt(drDetalle("IDLineaAlbaran"))
                    nodLinea = New TreeNode
                    nodLinea.Text = "Artículo: " & drDetalle("IDArticulo") & " , " & drDetalle("DescArticulo")
                    nodLinea.Tag = "Artículo: " & drDetalle("IDArticulo") & " , " & drDetalle("DescArticulo")
                    nodLinea.ImageIndex = 1
                    nodLinea.SelectedImageIndex = 1
                    Me.TvDetalles.Nodes(pos).Nodes.Add(nodLinea)
                    posLinea += 1
                End If

                ' Pads the score so descriptions line up: a two-character score such as 10 gets
                ' Space(13), making 15 characters; a one-character score such as 5, or a null
                ' shown as 0, takes the else branch and gets 15 spaces.
                If Len(CStr(Nz(drDetalle("IDDemerito"), 0))) >= 2 Then
                    strDemerito = "Puntuación: " & drDetalle("IDDemerito") & Space(15 - Length(CStr(drDetalle("IDDemerito")))) & drDetalle("DescCriterio")
                Else
                    strDemerito = "Puntuación: " & Nz(drDetalle("IDDemerito"), 0) & Space(15) & drDetalle("DescCriterio")
                End If
                nodDemerito = New TreeNode
                nodDemerito.Text = strDemerito
                nodDemerito.Tag = strDemerito
                nodDemerito.ImageIndex = 2
                nodDemerito.SelectedImageIndex = 2

                ' Any demerit differing from the CALDEM value colours its whole albarán node red,
                ' e.g. with CALDEM 0 a score of 10 flags the albarán while a score of 0 does not.
                If (Nz(drDetalle("IDDemerito"), 0) <> MDblCalDem) Then
                    nodAlbaran.ForeColor = System.Drawing.Color.Red
                End If

                Me.TvDetalles.Nodes(pos).Nodes(posLinea).Nodes.Add(nodDemerito)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Actions and CALDEM are loaded before the first Execute so the grid is the primary object and
    ''' the reference value exists when queries run.
    ''' </summary>
    Private Sub ProveedorValoracion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LoadToolbarActions()
        Call LoadGridActions()
        LoadParams()
        Me.CIPrimaryObject = Me.Grid
        Me.Execute()
    End Sub
    Private Sub ProveedorValoracion_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        Call LimpiarFiltros()
    End Sub
    ''' <summary>
    ''' On the Calificacion tab the standard grid query runs with the form filters. On any other tab
    ''' the detail tree is built from the provider and albarán dates instead, and the grid query is
    ''' cancelled.
    ''' </summary>
    Private Sub ProveedorValoracion_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        Dim filCal As Filter
        If Me.TbcConsulta.SelectedTab.Key = "Calificacion" Then
            AplicarFiltros(e)
            PnlInfo.Visible = False
        Else
            filCal = New Filter

            If Len(Me.AdvProveedor.Text) > 0 Then
                filCal.Add("IDProveedor", FilterOperator.Equal, Me.AdvProveedor.Text)
            End If
            If Length(ClbFechaDesde.Value) > 0 Then
                filCal.Add("FechaAlbaran", FilterOperator.GreaterThanOrEqual, ClbFechaDesde.Value, FilterType.Date)
            End If
            If Length(ClbFechaHasta.Value) > 0 Then
                filCal.Add("FechaAlbaran", FilterOperator.LessThanOrEqual, ClbFechaHasta.Value, FilterType.Date)
            End If
            Call DetalleCal(filCal)
            e.Cancel = True
        End If
    End Sub
    Private Sub TvwDetalles_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TvDetalles.DoubleClick
        With TvDetalles.SelectedNode
            ' Only root nodes, the albarán level, open the delivery-note form; line and demerit
            ' nodes are ignored.
            If Not (TvDetalles.SelectedNode Is Nothing) AndAlso .Parent Is Nothing Then
                If Length(.Tag) > 0 Then
                    ExpertisApp.OpenForm("MALBC", New FilterItem("IDAlbaran", FilterOperator.Equal, .Tag), Nothing, Nothing)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Leaving for Detalle saves the provider, fills the filters from the current grid row and
    ''' draws the tree at once; returning to Calificacion restores the saved provider value and
    ''' description.
    ''' </summary>
    Private Sub TabConsulta_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles TbcConsulta.SelectedTabChanged
        Dim filCal As Filter
        Select Case Me.TbcConsulta.SelectedTab.Key
            Case "Calificacion"
                Call MostrarCalificacion(True)
                Me.AdvProveedor.Value = MStrProv
                Me.UlblProveedor.Text = MStrDescProv
            Case "Detalle"
                Call MostrarCalificacion(False)
                MStrProv = CStr(Me.AdvProveedor.Value)
                MStrDescProv = Me.UlblProveedor.Text

                Call MostrarCriteriosFiltrado()

                filCal = New Filter

                If Len(Me.AdvProveedor.Text) > 0 Then
                    filCal.Add("IDProveedor", FilterOperator.Equal, Me.AdvProveedor.Text)
                End If
                If Length(ClbFechaDesde.Value) > 0 Then
                    filCal.Add("FechaAlbaran", FilterOperator.GreaterThanOrEqual, ClbFechaDesde.Value, FilterType.Date)
                End If
                If Length(ClbFechaHasta.Value) > 0 Then
                    filCal.Add("FechaAlbaran", FilterOperator.LessThanOrEqual, ClbFechaHasta.Value, FilterType.Date)
                End If

                Call DetalleCal(filCal)
        End Select
    End Sub

End Class
