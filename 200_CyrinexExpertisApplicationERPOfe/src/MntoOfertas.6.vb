' Builds the offer form's economic breakdown grid and its attached-documents grid, refreshes the
' follow-up trees, and checks prices during business calls. DesgloseEconomico fetches the
' breakdown through ExecuteTask and appends the totals row flagged in a TotalRow column. It rounds
' the amounts and binds the table to grxDesglose, whose FormattingRow handler styles that row and
' any negative cells. The document grid handlers open or pick files through DocumentoOferta, and a
' picked file arrives through its AlSeleccionarDocumento event in AlSeleccionarFichero.
' BusinessCalling records the price and whether it was typed in form fields, and BusinessCalled
' reads them afterwards to offer restoring an automatically changed price.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports System.Math
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Imports Cyrinex.Expertis.Business.Comercial
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Application.ERP.Presupuesto

Partial Public Class MntoOfertas
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    ' Indica si hay que mostrar el evaluador
    ' Indica si se ha cambiado manualmente el precio
    ' Precio anterior a la llamada al negocio

    Protected Overridable Sub grxDesglose_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles grxDesglose.FormattingRow
        ' The TotalRow column exists only because DesgloseEconomico adds it, and only the appended
        ' totals row carries True.
        If CBool(e.Row.Cells("TotalRow").Value) Then
            e.Row.RowStyle = Me.grxDesglose.FormatStyles("TotalRow")
        End If

        Dim col As Janus.Windows.GridEX.GridEXColumn
        ' Every column except the identifier, the description and the flag is compared as a
        ' number, so a Desviacion of -150 gets the ValorNegativo style while 0 does not.
        For Each col In Me.grxDesglose.Columns
            If col.Key <> "IDConcepto" And col.Key <> "DescConcepto" And col.Key <> "TotalRow" Then
                If e.Row.Cells(col.Key).Value < 0 Then
                    e.Row.Cells(col.Key).FormatStyle = Me.grxDesglose.FormatStyles("ValorNegativo")
                End If
            End If
        Next

    End Sub

    Protected Overridable Sub DesgloseEconomico()
        ' The breakdown is loaded only in View state, so a record being edited or created keeps
        ' whatever the grid already shows.
        If Not Me.CurrentRow Is Nothing And Me.RecordsState = Engine.UI.RecordsState.View Then
            Dim ds As DataSet = ExpertisApp.ExecuteTask(Of Integer, DataSet)(AddressOf OfertaComercialCabecera.DesgloseEconomico, Me.CurrentRow("IDOfertaComercial"))

            If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
                Dim tablaOfertaDetalle, tablaTotales As DataTable
                tablaOfertaDetalle = ds.Tables("Detalle")
                ' With the concept tab hidden, the first detail row takes the amounts shown in the
                ' header boxes instead of the server figures, so the grid matches the header.
                If Me.TabPageConcepto.TabVisible = False Then
                    tablaOfertaDetalle.Rows(0)("FacturacionPrevista") = Me.ntxImpOferta.Value
                    tablaOfertaDetalle.Rows(0)("CosteEstimado") = Me.ntxImpCoste.Value
                    tablaOfertaDetalle.Rows(0)("MargenEstimado") = Me.ntxMargen.Value
                End If
                ' The flag column lets FormattingRow tell the totals line from detail lines, and
                ' every detail row starts as False.
                tablaOfertaDetalle.Columns.Add("TotalRow", GetType(Boolean))
                For Each dr As DataRow In tablaOfertaDetalle.Rows
                    dr("TotalRow") = False
                Next

                tablaTotales = ds.Tables("Totales")
                tablaTotales.Columns.Add("TotalRow", GetType(Boolean))
                If Not tablaTotales Is Nothing AndAlso tablaTotales.Rows.Count > 0 Then
                    tablaTotales.Rows(0)("TotalRow") = True
                    ' ItemArray is copied by position, so the Totales columns must line up with
                    ' Detalle's; both tables get TotalRow as their last column for this reason.
                    tablaOfertaDetalle.Rows.Add(tablaTotales.Rows(0).ItemArray)
                End If

                ' Rounding runs after the totals row is appended, so the totals line is rounded
                ' like the details.
                Me.grxDesglose.DataSource = Me.AplicarDecimalesDesglose(tablaOfertaDetalle)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Money columns are rounded to the offer currency's NDecimalesImporte, while the two margin
    ''' columns and Desviacion always keep two decimals. Every listed column must exist in the
    ''' table, or the DataRow indexer throws. A Nothing table is returned as Nothing.
    ''' </summary>
    Private Function AplicarDecimalesDesglose(ByVal dt As DataTable) As DataTable
        If Not dt Is Nothing Then
            For Each dr As DataRow In dt.Rows
                dr("FacturacionPrevista") = xRound(dr("FacturacionPrevista"), Me.mMonedaOferta.NDecimalesImporte)
                dr("VentaCurso") = xRound(dr("VentaCurso"), Me.mMonedaOferta.NDecimalesImporte)
                dr("AlbaranPendiente") = xRound(dr("AlbaranPendiente"), Me.mMonedaOferta.NDecimalesImporte)
                dr("FacturacionReal") = xRound(dr("FacturacionReal"), Me.mMonedaOferta.NDecimalesImporte)
                dr("CosteEstimado") = xRound(dr("CosteEstimado"), Me.mMonedaOferta.NDecimalesImporte)
                dr("CosteReal") = xRound(dr("CosteReal"), Me.mMonedaOferta.NDecimalesImporte)
                dr("MargenEstimado") = xRound(dr("MargenEstimado"), 2)
                dr("Desviacion") = xRound(dr("Desviacion"), 2)
                dr("MargenReal") = xRound(dr("MargenReal"), 2)
            Next
        End If
        Return dt
    End Function

    Protected Overridable Sub grxDoc_Click(ByVal sender As Object, ByVal e As EventArgs) Handles grxDoc.Click
        ' Control de la colección del grid
        Dim ga As Janus.Windows.GridEX.GridArea = Me.grxDoc.HitTest()
        ' The handler acts only for the two hit-test areas it checks, and only when the current
        ' column is Cdg, whose image FormattingRow sets by row type.
        If ga = 9 Or ga = 13 Then
            Dim Column As Janus.Windows.GridEX.GridEXColumn
            Dim Row As Janus.Windows.GridEX.GridEXRow
            ' Si el evento se produce sobre el botón abrir para añadir un link
            Column = Me.grxDoc.CurrentColumn
            If Not IsNothing(Column) AndAlso Column.Key = "Cdg" Then
                Dim objDocumento As New DocumentoOferta
                ' The handler is attached before either action, so a file chosen in the picker
                ' reaches the current grid row through AlSeleccionarFichero.
                AddHandler objDocumento.AlSeleccionarDocumento, AddressOf AlSeleccionarFichero
                Row = Me.grxDoc.GetRow()
                ' On the empty new-record row the picker is opened, and the chosen path reaches
                ' the grid through the selection event. On a saved row, the stored Ruta is opened,
                ' with a null value passed as Nothing.
                If Row.RowType = Janus.Windows.GridEX.RowType.NewRecord Then
                    ' Se está en un registro vacío
                    ' es una asignación
                    Dim ruta As String = objDocumento.Seleccionar()
                ElseIf Row.RowType = Janus.Windows.GridEX.RowType.Record Then
                    objDocumento.Abrir(Nz(Row.Cells("Ruta").Value, Nothing))
                End If
            End If
        End If
    End Sub

    Protected Overridable Sub AlSeleccionarFichero(ByVal filepath As String)
        ' An empty or Nothing path is ignored, since Len returns 0 for both.
        If Len(filepath) > 0 Then
            Dim Row As Janus.Windows.GridEX.GridEXRow
            Row = Me.grxDoc.GetRow
            ' Saved rows are put into edit mode so that the three cell writes commit as one edit.
            ' The new-record row is left open for the grid's normal add.
            If Row.RowType = Janus.Windows.GridEX.RowType.Record Then
                Row.BeginEdit()
            End If
            Row.Cells("Ruta").Value = filepath
            ' For C:\Docs\Plano.v2.pdf the description becomes Plano.v2.pdf and the code becomes
            ' Plano.v2, because only the last extension is stripped.
            Row.Cells("DescDocumento").Value = System.IO.Path.GetFileName(filepath)
            Row.Cells("CodigoDocumento").Value = System.IO.Path.GetFileNameWithoutExtension(System.IO.Path.GetFileName(filepath))
            If Row.RowType = Janus.Windows.GridEX.RowType.Record Then
                Row.EndEdit()
            End If
        End If
    End Sub

    Protected Overridable Sub grxDoc_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles grxDoc.ColumnButtonClick
        ' Control de la columna si es la descripción del documento
        If e.Column.Key = "DescDocumento" Then
            ' Mostramos texto largo
            FormularioTexto(Me.grxDoc, e.Column.Key, False)
        End If
    End Sub

    Protected Overridable Sub grxDoc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grxDoc.KeyDown
        ' Control del botón F4
        If e.KeyCode = Keys.F4 And Not e.Shift Then
            Dim columna As Janus.Windows.GridEX.GridEXColumn = Me.grxDoc.CurrentColumn
            If Not columna Is Nothing AndAlso columna.Key = "DescDocumento" Then
                ' Mostramos texto largo
                FormularioTexto(Me.grxDoc, columna.Key, False)
            End If
        End If
    End Sub

    Protected Overridable Sub grxDoc_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles grxDoc.FormattingRow
        ' Image 1 marks the add slot and image 0 marks a saved document, the same row types that
        ' decide between picking and opening in grxDoc_Click.
        If e.Row.RowType = Janus.Windows.GridEX.RowType.NewRecord Then
            e.Row.Cells("Cdg").ImageIndex = 1
        ElseIf e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
            e.Row.Cells("Cdg").ImageIndex = 0
        End If
    End Sub

    Protected Overridable Sub Seguimiento()
        ' Only the selected tab's tree is reloaded, and only when its NeedUpdate is set. The tree
        ' is cleared before the record check, so a missing row or another state leaves it empty.
        Select Case Me.tabSeguimiento.SelectedTab.Key
            Case "SeguimientoVentas"
                If Me.TreeVentas.NeedUpdate Then
                    Me.TreeVentas.Nodes.Clear()
                    If Not Me.CurrentRow Is Nothing And (Me.RecordsState = Engine.UI.RecordsState.View Or Me.RecordsState = Engine.UI.RecordsState.Edit) Then
                        Me.TreeVentas.DataSource = ExpertisApp.ExecuteTask(Of Integer, DataTable)(AddressOf OfertaComercialCabecera.SeguimientoVentas, Me.CurrentRow("IDOfertaComercial"))
                        Me.TreeVentas.RefreshView()
                    End If
                End If
            Case "SeguimientoCompras"
                If Me.TreeCompras.NeedUpdate Then
                    Me.TreeCompras.Nodes.Clear()
                    If Not Me.CurrentRow Is Nothing And (Me.RecordsState = Engine.UI.RecordsState.View Or Me.RecordsState = Engine.UI.RecordsState.Edit) Then
                        Me.TreeCompras.DataSource = ExpertisApp.ExecuteTask(Of Integer, DataTable)(AddressOf OfertaComercialCabecera.SeguimientoCompras, Me.CurrentRow("IDOfertaComercial"))
                        Me.TreeCompras.RefreshView()
                    End If
                End If
            Case "SeguimientoProyectos"
                If Me.TreeProyectos.NeedUpdate Then
                    Me.TreeProyectos.Nodes.Clear()
                    If Not Me.CurrentRow Is Nothing And (Me.RecordsState = Engine.UI.RecordsState.View Or Me.RecordsState = Engine.UI.RecordsState.Edit) Then
                        Me.TreeProyectos.DataSource = ExpertisApp.ExecuteTask(Of Integer, DataTable)(AddressOf OfertaComercialCabecera.SeguimientoProyectos, Me.CurrentRow("IDOfertaComercial"))
                        Me.TreeProyectos.RefreshView()
                    End If
                End If
        End Select
    End Sub
    Protected Overridable Sub tabSeguimiento_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tabSeguimiento.Click
        Me.Seguimiento()
    End Sub

    ''' <summary>
    ''' Before the rules run for line, detail and detail-price entities, the header's offer date,
    ''' currency and both exchange rates are added to the context. Then the whole current header row
    ''' is set as context.
    ''' </summary>
    Protected Overridable Sub MntoOfertas_BusinessCalling(ByVal sender As Object, ByVal e As BusinessCallingEventArgs) Handles Me.BusinessCalling
        Select Case e.EntityName
            Case "OfertaComercialLinea", "OfertaComercialDetalle", _
                "OfertaComercialDetallePrecio"
                ' Añadimos a los datos de contexto los campos de la cabecera
                e.Data.Context.Add("Fecha", Me.CurrentData.Rows(0)("FechaOferta"))
                e.Data.Context.Add("IDMoneda", Me.CurrentRow("IDMoneda"))
                e.Data.Context.Add("CambioA", Me.ntxCambioA.Value)
                e.Data.Context.Add("CambioB", Me.ntxCambioB.Value)

                e.Data.SetContext(Me.CurrentRow)

                ' These are reset on every call. The price before the rule runs and whether this
                ' call itself edits Precio are kept for BusinessCalled to compare.
                mblnCambioPrecioManual = False
                mPrecioAnterior = CDbl(e.Data.CurrentData("Precio"))

                If e.Data.NewData.Contains("Precio") Then
                    mblnCambioPrecioManual = True
                End If
        End Select
    End Sub

    Protected Overridable Sub MntoOfertas_BusinessCalled(ByVal sender As Object, ByVal e As BusinessCalledEventArgs) Handles Me.BusinessCalled
        If Not IsNothing(e.Data) Then
            Select Case e.EntityName
                Case "OfertaComercialDetalle"
                    ' A returned Configurable value sets mblnAbrirEvaluador, and a call that does
                    ' not return it leaves the previous value in place.
                    If e.Data.ContainsKey("Configurable") Then
                        mblnAbrirEvaluador = CBool(e.Data("Configurable"))
                    End If
                    ' The question is asked only when an article row is selected, Precio was not
                    ' the edited field, and the returned price differs from the saved one. For
                    ' example, if a saved 10 comes back as 9.5 after a quantity change and the
                    ' user answers Yes, the Precio rule is reapplied with 10 so that dependent
                    ' fields are recomputed from it.
                    If Me.grxArticulo.Row <> -1 AndAlso mblnCambioPrecioManual = False AndAlso mPrecioAnterior <> e.Data("Precio") Then
                        If ExpertisApp.GenerateMessage("Ha cambiado el precio de manera automática. ¿Desea mantener el precio anterior?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            ' Recalculamos
                            e.Data = New OfertaComercialDetalle().ApplyBusinessRule("Precio", mPrecioAnterior, e.Data, New BusinessData(Me.CurrentRow))
                        End If
                    End If
            End Select
        End If
    End Sub

    Private Structure PropiedadesTipoOferta
        Public PermiteLanzarCompra As Boolean
        Public PermiteLanzarVenta As Boolean
        Public PermiteActualizarCliente As Boolean
    End Structure

    Private Structure PropiedadesEstadoOferta
        Public LanzarAccion As Boolean
        Public ModificarOferta As Boolean
        Public Sistema As Boolean
    End Structure
End Class
