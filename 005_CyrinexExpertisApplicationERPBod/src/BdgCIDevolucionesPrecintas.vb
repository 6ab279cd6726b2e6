' Lists seal returns filtered by lot, series and an inclusive date range, and lets the user open a
' row's article or undo the returns of the checked rows. Undoing asks for confirmation and a date,
' which defaults to and must not precede the latest Fecha among the checked rows. It then sends
' the return IDs and the date to a business task, shows the stock updates it returns, clears the
' checks and re-runs the query.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Bodega

Public Class BdgCIDevolucionesPrecintas

    ''' <summary>
    ''' Form key used both to close and to reopen the article form.
    ''' </summary>
    Private Const CN_Art As String = "MARTICULO"

    Private Sub BdgCIHistoricoPrecintas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadToolbarActions()
        LoadGridActions()
    End Sub

    ''' <summary>
    ''' Only non-empty boxes add a filter, and all added filters apply together; both date bounds
    ''' are inclusive.
    ''' </summary>
    Private Sub BdgCIHistoricoPrecintas_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        If Length(txtLote.Text) > 0 Then e.Filter.Add(New Engine.LikeFilterItem("Lote", txtLote.Text))

        If Length(txtSerie.Text) > 0 Then e.Filter.Add(New Engine.LikeFilterItem("SeriePrecinta", txtSerie.Text))

        If Length(CldFechaD.Text) > 0 Then e.Filter.Add(New Engine.DateFilterItem("Fecha", FilterOperator.GreaterThanOrEqual, CldFechaD.Value))

        If Length(CldFechaH.Text) > 0 Then e.Filter.Add(New Engine.DateFilterItem("Fecha", FilterOperator.LessThanOrEqual, CldFechaH.Value))

    End Sub


    Private Sub LoadToolbarActions()

        'Acciones de herramientas
        Me.FormActions.Add("Deshacer devolución", AddressOf AccionDeshacerDevolucion)

    End Sub

    Private Sub LoadGridActions()

        Grid.Actions.Add("Abrir artículo", AddressOf AccionAbrirArticulo, ExpertisApp.GetIcon("xArticulos.ico", Nothing))

    End Sub

    Private Sub AccionAbrirArticulo()

        ' Opción Comprobación de parámetro ID de entrada
        If Length(Grid.GetValue("IDArticulo")) = 0 Then Exit Sub
        ' Opción Cargar la ficha
        If ExpertisApp.IsFormOpen(CN_Art) Then ExpertisApp.CloseForm(CN_Art)
        ExpertisApp.OpenForm(CN_Art, New StringFilterItem("IDArticulo", FilterOperator.Equal, Grid.GetValue("IDArticulo")), Nothing, Nothing)

    End Sub

    Private Sub AccionDeshacerDevolucion()

        ' Nothing is asked or run unless at least one row is checked.
        If CheckedRecords Is Nothing OrElse CheckedRecords.Rows.Count = 0 Then
            ExpertisApp.GenerateMessage("No se han seleccionado registros.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If ExpertisApp.GenerateMessage("¿Desea deshacer la devolución al Consejo?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            Dim F As New frmFechas
            ' Default date is the latest Fecha of the checked rows, e.g. rows dated 3 and 10 March
            ' propose 10 March.
            F.Fecha = CType(Me.CheckedRecords.Compute("MAX(Fecha)", String.Empty), Date)
            If F.ShowDialog() = DialogResult.OK Then

                If Not CBool(ValidarFecha(F.Fecha)) Then Exit Sub

                ' The array starts empty (UBound -1), so the first ReDim gives one slot at index 0
                ' and each checked row adds one ID.
                Dim LisrReg() As System.Guid = {}
                For Each dr As DataRow In Me.CheckedRecords.Rows
                    ReDim Preserve LisrReg(UBound(LisrReg) + 1)
                    LisrReg(UBound(LisrReg)) = CType(dr("IDDevolucionPrecinta"), System.Guid)
                Next

                Dim DATA As New Business.Bodega.BdgDevolucionesPrecinta.stDeshacerDevoluciones(LisrReg, F.Fecha)

                ' The task returns the stock updates it made, which the detail dialog then lists.
                Dim Actualizaciones() As Negocio.StockUpdateData = _
                    ExpertisApp.ExecuteTask(Of BdgDevolucionesPrecinta.stDeshacerDevoluciones, Negocio.StockUpdateData())(AddressOf Business.Bodega.BdgDevolucionesPrecinta.DeshacerDevoluciones, DATA)

                ' Mostrar las actualizaciones realizadas
                Dim ACtualizacionesStockForm As New ERP.CommonClasses.DetalleActualizacionStock
                ACtualizacionesStockForm.DataSource = Actualizaciones
                ACtualizacionesStockForm.ShowDialog()

                ' Unchecking and re-querying refresh the grid after the undo.
                Me.UnCheckAllRecords()
                Me.ExecuteQuery.InvokeOnClick()

            End If

        End If


    End Sub

    Private Function ValidarFecha(ByVal fecha As Date)

        If Me.CheckedRecords Is Nothing OrElse Me.CheckedRecords.Rows.Count = 0 Then Return Today

        Dim FechaMaxima = CType(Me.CheckedRecords.Compute("MAX(Fecha)", String.Empty), Date)

        ' A date equal to the latest Fecha passes, since CompareTo then returns 0.
        If fecha.CompareTo(FechaMaxima) < 0 Then ' Si la fecha que selecciono es < que el ultimo movimiento
            ExpertisApp.GenerateMessage("No se puede deshacer la devolución de una precinta en una fecha anterior a la misma.", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        Return True

    End Function

End Class
