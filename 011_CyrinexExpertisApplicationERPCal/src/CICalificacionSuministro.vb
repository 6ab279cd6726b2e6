' Lists delivery-note lines filtered by customer, article and an inclusive delivery-date range,
' and rates them against a chosen supply-rating criterion. Loading reads the consumption
' delivery-note type and the minimum demerit, fills the criterion combo, registers the rating
' action and runs the query at once if a customer arrived in the parameters. Rating sends the
' grid's current table and the criterion to a business task, keeps the returned table in DtData
' and re-queries. Row formatting then looks up each line in DtData to show a status image and its
' demerit.
Option Compare Text

Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class CICalificacionSuministro
    Inherits CIMnto

#Region "Variables Internas"
    ''' <summary>
    ''' Demerit value that counts as a clean rating: a line whose computed demerit equals it gets
    ''' image 0, any other value gets image 1.
    ''' </summary>
    Private MIntDemeritoMin As Integer
    ''' <summary>
    ''' Consumption delivery-note type; when it is non-empty, lines of that type are kept out of the
    ''' query.
    ''' </summary>
    Private MStrIDAlbConsumo As String
    ''' <summary>
    ''' Result of the last rating run, looked up by IDLineaAlbaran; it starts empty, so rows get no
    ''' marks until a run returns data.
    ''' </summary>
    Private DtData As New DataTable
#End Region

    ''' <summary>
    ''' Only a Hashtable parameter can pre-fill the customer; parameters of any other type are
    ''' ignored.
    ''' </summary>
    Private Sub LoadDatos()
        If Not Me.Params Is Nothing Then
            If TypeOf Me.Params Is Hashtable Then
                If CType(Me.Params, Hashtable).ContainsKey("IDCliente") Then
                    Me.AdvCliente.Value = Me.Params("IDCliente")
                End If
            End If
        End If

        EnumData.PopulateValueList("enumpvlEstado", Grid.Columns("Estado"))

        Dim BOParametros As New Cyrinex.Expertis.Business.General.Parametro
        MStrIDAlbConsumo = BOParametros.TipoAlbaranDeConsumo()
        MIntDemeritoMin = BOParametros.CalidadDemeritoMinimo()

        Dim CriterioVal As New Cyrinex.Expertis.Business.Calidad.CriterioValoracion
        ' The combo is bound only if supply-rating criteria exist; otherwise it stays empty and
        ' the rating action can only show the warning.
        Dim DtCriterio As DataTable = CriterioVal.Filter(New Cyrinex.Expertis.Engine.FilterItem("TipoCriterio", FilterOperator.Equal, BusinessEnum.enumCriteriosCalidad.CriteriosCalificacionSuministro, FilterType.Numeric), Nothing, Nothing)
        If Not DtCriterio Is Nothing AndAlso DtCriterio.Rows.Count > 0 _
        Then
            CmbCriterioCalif.DataSource = DtCriterio
        End If

        Me.FormActions.Add("Calificación de Suministro", AddressOf CalificacionSuministro)

        ' Runs last so the query filter already has the consumption type read above.
        If Length(Me.AdvCliente.Value) > 0 Then
            Me.Execute()
        End If

    End Sub
    Private Sub AplicarFiltros(ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs)
        e.Filter.Add("IDCliente", FilterOperator.Equal, Me.AdvCliente.Value, FilterType.String)
        e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.AdvArticulo.Value, FilterType.String)
        ' Together with the next filter this makes an inclusive FechaEntrega range.
        e.Filter.Add("FechaEntrega", FilterOperator.MajorOrEqual, Me.ClbFechaDesde.Value, FilterType.Date)
        e.Filter.Add("FechaEntrega", FilterOperator.MinorOrEqual, Me.ClbFechaHasta.Value, FilterType.Date)
        If Length(MStrIDAlbConsumo) > 0 Then
            ' SOLO SUMARIZAMOS SI EL ALBARÁN ES NORMAL 
            e.Filter.Add("IDTipoAlbaran", FilterOperator.Different, MStrIDAlbConsumo, FilterType.String)
        End If
    End Sub
    ''' <summary>
    ''' Clears both value and text of each filter control; the criterion combo and DtData are kept.
    ''' </summary>
    Private Sub LimpiarFiltros()
        Me.AdvCliente.Value = Nothing
        Me.AdvCliente.Text = String.Empty
        Me.AdvArticulo.Value = Nothing
        Me.AdvArticulo.Text = String.Empty
        Me.ClbFechaDesde.Value = Nothing
        Me.ClbFechaDesde.Text = String.Empty
        Me.ClbFechaHasta.Value = Nothing
        Me.ClbFechaHasta.Text = String.Empty
        Me.ULblDescCliente.Text = String.Empty
        Me.UlblDescArticulo.Text = String.Empty
        Me.ULblDescCritSel.Text = String.Empty
    End Sub
    ''' <summary>
    ''' Does nothing when the grid has no records; the criterion check comes first so a missing
    ''' criterion always warns.
    ''' </summary>
    Private Sub CalificacionSuministro()
        If Length(CmbCriterioCalif.Value) > 0 Then
            If Not Me.Grid.DataSource Is Nothing AndAlso Me.Grid.RecordCount > 0 Then
                Dim Dt As DataTable = Me.Grid.DataSource
                Dim Data As New Cyrinex.Expertis.Business.Calidad.CriterioValoracion.DataCriterio
                Data.Dt = Dt
                Data.Criterio = CInt(CmbCriterioCalif.Value)
                ' DtData is replaced by whatever the task returns, so an empty or Nothing result
                ' removes the marks from the previous run.
                DtData = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Calidad.CriterioValoracion.DataCriterio, DataTable) _
                        (AddressOf Cyrinex.Expertis.Business.Calidad.CriterioValoracion.CalificacionSuministro, Data)
                ' Re-executing makes the grid reformat every row, which is when the new demerits
                ' are drawn.
                If Not DtData Is Nothing AndAlso DtData.Rows.Count > 0 Then
                    ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Execute()
                End If
            End If
        Else
            ExpertisApp.GenerateMessage("El Criterio Calificación es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub
    ''' <summary>
    ''' The separator splits the master-data actions from the document actions.
    ''' </summary>
    Private Sub LoadGridActions()
        Grid.Actions.Add("Abrir Articulo", AddressOf AccionAbrirArticulo)
        Grid.Actions.Add("Abrir Cliente", AddressOf AccionAbrirCliente)
        Grid.AddSeparator()
        Grid.Actions.Add("Abrir Pedido", AddressOf AccionAbrirPedido)
        Grid.Actions.Add("Abrir Albarán", AddressOf AccionAbrirAlbaran)


    End Sub
    ''' <summary>
    ''' Closing an open form first makes the new filter on the current row's value take effect; the
    ''' three actions below follow the same pattern.
    ''' </summary>
    Private Sub AccionAbrirArticulo()
        If ExpertisApp.IsFormOpen("MARTICULO") Then
            ExpertisApp.CloseForm("MARTICULO")
        End If
        ExpertisApp.OpenForm("MARTICULO", New Cyrinex.Expertis.Engine.FilterItem("IDArticulo", FilterOperator.Equal, Grid.GetValue("IDArticulo")), Nothing, Nothing)
    End Sub
    Private Sub AccionAbrirCliente()
        If ExpertisApp.IsFormOpen("MCLIENTE") Then
            ExpertisApp.CloseForm("MCLIENTE")
        End If
        ExpertisApp.OpenForm("MCLIENTE", New Cyrinex.Expertis.Engine.FilterItem("IDCliente", FilterOperator.Equal, Grid.GetValue("IDCliente")), Nothing, Nothing)
    End Sub
    Private Sub AccionAbrirPedido()
        If ExpertisApp.IsFormOpen("MPED") Then
            ExpertisApp.CloseForm("MPED")
        End If
        ExpertisApp.OpenForm("MPED", New Cyrinex.Expertis.Engine.FilterItem("IDPedido", FilterOperator.Equal, Grid.GetValue("IDPedido")), Nothing, Nothing)
    End Sub
    Private Sub AccionAbrirAlbaran()
        If ExpertisApp.IsFormOpen("MALB") Then
            ExpertisApp.CloseForm("MALB")
        End If
        ExpertisApp.OpenForm("MALB", New Cyrinex.Expertis.Engine.FilterItem("IDAlbaran", FilterOperator.Equal, Grid.GetValue("IDAlbaran")), Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Skipped in the designer so no business parameters or queries are loaded there.
    ''' </summary>
    Private Sub CICalificacionSuministro_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadDatos()
            LoadGridActions()
        End If
    End Sub
    Private Sub CICalificacionSuministro_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        AplicarFiltros(e)
    End Sub
    Private Sub CICalificacionSuministro_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        LimpiarFiltros()
    End Sub
    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        If Not DtData Is Nothing AndAlso DtData.Rows.Count > 0 Then
            Dim Rw() As DataRow = DtData.Select("IDLineaAlbaran =" & e.Row.Cells("IDLineaAlbaran").Value)
            If Rw.Length > 0 Then
                If Rw(0).Item("Demerito") = MIntDemeritoMin Then
                    e.Row.Cells("EstadoCalificacion").Image = ImgList.Images(0)
                Else
                    e.Row.Cells("EstadoCalificacion").Image = ImgList.Images(1)
                End If
                e.Row.Cells("IDDemerito").Text = CStr(Rw(0).Item("Demerito"))
                e.Row.Cells("IDDemerito").Value = Rw(0).Item("Demerito")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows the description column of the selected criterion row, or clears it when nothing is
    ''' selected.
    ''' </summary>
    Private Sub CmbCriterioCalif_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCriterioCalif.ValueChanged
        If Length(CmbCriterioCalif.Value) > 0 Then
            Me.ULblDescCritSel.Text = CStr(CmbCriterioCalif.SelectedItem("DescCriterio"))
        Else
            Me.ULblDescCritSel.Text = String.Empty
        End If
    End Sub
    ''' <summary>
    ''' The detail form is only asked to open when a criterion is selected, using its id and
    ''' description.
    ''' </summary>
    Private Sub CmdDetalleCrit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdDetalleCrit.Click
        Dim FrmCrit As New frmCriterioValoracionLinea
        If Length(CmbCriterioCalif.Value) > 0 Then
            FrmCrit.AbrirCriterioValLinea(CStr(CmbCriterioCalif.Value), CStr(CmbCriterioCalif.SelectedItem("DescCriterio")), BusinessEnum.enumCriteriosCalidad.CriteriosCalificacionSuministro, False)
        End If
    End Sub
End Class
