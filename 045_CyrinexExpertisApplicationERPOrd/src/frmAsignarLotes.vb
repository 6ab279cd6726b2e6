' Lets the user pick stock lots of one article in one warehouse to cover a needed quantity. On
' load, lots with nonzero physical stock are read oldest first, and the earliest ones whose stock
' reaches the needed amount are marked as proposed and shown. Checking rows, editing QAsignada or
' typing a lot code keeps the running assigned total in step. The "all lots" button swaps in every
' lot while keeping checked rows, and CheckedRecords returns the checked rows to the caller.
' Option Compare Text makes string comparisons such as the Select Case on column keys
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.Produccion


Public Class frmAsignarLotes
    Inherits Cyrinex.Expertis.Engine.UI.FormBase
#Region " Inicialización "
    ''' <summary>
    ''' Read by the Load handler's filter, so the caller must set IDAlmacen before the form loads.
    ''' </summary>
    Private mIDAlmacen As String
    ''' <summary>
    ''' Every lot read on load, each carrying its Propuesta flag, kept so the "all lots" button can
    ''' show rows beyond the proposed ones.
    ''' </summary>
    Private mdtLotes As DataTable

#End Region
#Region " Propiedades "


    Public WriteOnly Property IDAlmacen() As String
        Set(ByVal Value As String)
            mIDAlmacen = Value
        End Set
    End Property

    ''' <summary>
    ''' Shows or hides the box for entering a lot code by hand.
    ''' </summary>
    Public WriteOnly Property CentroSMD() As Boolean
        Set(ByVal Value As Boolean)
            lblLote.Visible = Value
            txtLote.Visible = Value
        End Set
    End Property
#End Region
#Region " Propiedades de recuperación de datos "

    Public ReadOnly Property CheckedRecords() As DataRow()
        Get
            Dim drDatos() As DataRow
            Dim odtGrid As DataTable
            odtGrid = Grid.DataSource
            ' Keeps only grid rows whose check column is True, so the caller gets the lots the
            ' user ticked.
            drDatos = odtGrid.Select(New Expertis.Engine.BooleanFilterItem("Expertis.CheckValue", True).Compose(New Expertis.Engine.AdoFilterComposer))
            Return drDatos
        End Get

    End Property



#End Region
#Region " Load "

    Private Sub frmAsignarLotes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim oDatosFiltro As New Expertis.Engine.Filter
        oDatosFiltro.Add(New Expertis.Engine.StringFilterItem("IDArticulo", ulIDArticulo.Text))
        oDatosFiltro.Add(New Expertis.Engine.StringFilterItem("IDAlmacen", mIDAlmacen))
        ' Zero-stock lots are left out; sorting by creation date ascending puts the oldest lots
        ' first for TratarLotes.
        oDatosFiltro.Add(New Expertis.Engine.StringFilterItem("StockFisico", FilterOperator.NotEqual, 0))

        'Cargamos los Lotes de Articulo y los guardamos en un datatable:mdtLotes
        mdtLotes = New Expertis.Engine.BE.DataEngine().Filter("vfrmAsignarLotesPreparacionLotesAlmacen", oDatosFiltro, "IDArticulo, IDAlmacen, Lote, LoteInicial, Ubicacion, StockFisico", "FechaCreacionAudi Asc", False, False)

        mdtLotes.Columns.Add("QAsignada", GetType(Double))
        mdtLotes.Columns.Add("IDOrdenEstructura", GetType(Int32))
        mdtLotes.Columns.Add("Expertis.ChevkValue", GetType(Boolean))
        mdtLotes.Columns.Add("IDAlmacenOF", GetType(String))
        mdtLotes.Columns.Add("UbicacionOperacion", GetType(String))
        mdtLotes.Columns.Add("Secuencia", GetType(Int32))
        mdtLotes.Columns.Add("IDOrden", GetType(Int32))
        mdtLotes.Columns.Add("NOrden", GetType(String))
        mdtLotes.Columns.Add("StockFisicoNew", GetType(Double))

        mdtLotes.Columns.Add("Propuesta", GetType(Boolean))

        ' The check column is added before TratarLotes clones the table, so the proposed copy has
        ' it too.
        Grid.AddCheckColumnToDataSource(mdtLotes, Nothing)


        Grid.DataSource = TratarLotes()

    End Sub


#End Region
#Region " Metodos Privados"
    ''' <summary>
    ''' Walks lots in date order, marking each as proposed while the running stock is still below
    ''' the needed quantity. Example: need 10, stocks 6, 5, 3 gives 6 (sum 6), 5 (sum 11), and the 3
    ''' is not proposed, so the proposal may exceed the need. With a need of 0, no row is proposed
    ''' and the grid starts empty.
    ''' </summary>
    Private Function TratarLotes() As DataTable
        Dim SumStock As Double = 0
        Dim value As DataRow
        Dim odtTemp As DataTable
        odtTemp = mdtLotes.Clone()
        For Each value In mdtLotes.Select
            If SumStock < ntxQNecesaria.Value Then
                value("Propuesta") = True
                SumStock += value("StockFisico")
                ' Propuesta is set before ImportRow, so the copy keeps the flag for highlighting.
                odtTemp.ImportRow(value)
            Else
                value("Propuesta") = False
            End If
        Next
        Return odtTemp
    End Function

#End Region
#Region " Tablas "
    Private Sub txtLote_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLote.TextChanged
        ' Cuts the text at the first line break; the reassignment raises TextChanged again but
        ' then finds no break and stops.
        If txtLote.Text.IndexOf(vbCrLf) <> -1 Then
            txtLote.Text = TratarCadenaTexto(txtLote.Text, vbCrLf)
        End If
    End Sub

    ''' <summary>
    ''' Returns the text before the first occurrence of key, e.g. "L12" &amp; vbCrLf &amp; "X" gives
    ''' "L12". The key must occur in Texto; txtLote_TextChanged checks this before calling.
    ''' </summary>
    Public Function TratarCadenaTexto(ByVal Texto As String, ByVal key As String) As String
        TratarCadenaTexto = Texto.Substring(0, Texto.IndexOf(key))
    End Function

    Private Sub txtLote_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtLote.Validating
        If Grid.RowCount > 0 Then
            If Length(txtLote.Text) > 0 Then
                Dim objFilter As New Janus.Windows.GridEX.GridEXFilterCondition()
                objFilter.AddCondition()
                objFilter.Conditions(0).Column = Grid.Columns("Lote")
                objFilter.Conditions(0).ConditionOperator = Janus.Windows.GridEX.ConditionOperator.Equal
                objFilter.Conditions(0).Value1 = txtLote.Text

                If Grid.FindAll(objFilter) Then
                    Grid.CheckRecord()
                    Grid.SelectedItems.Clear()
                    Grid.Update()
                    Grid.Refresh()
                    ' Once enough is assigned, focus moves to Accept; otherwise the box is cleared
                    ' for the next lot code.
                    If ntxQAsignada.Value >= ntxQNecesaria.Value Then
                        cmbAceptar.Focus()
                    Else
                        txtLote.Text = Nothing
                        txtLote.Focus()
                    End If
                Else
                    'Mostrar mensaje:
                    'No hay lote              
                    ExpertisApp.GenerateMessage("El Lote Introducido no existe o no esta disponible", MessageBoxButtons.OK, MessageBoxIcon.Warning, txtLote.Text, txtLote.Text)
                    txtLote.Text = Nothing
                    txtLote.Focus()
                End If
            End If
        End If
    End Sub

#End Region


#Region " TodosLotes "

    Private Sub cmbTodosLosLotes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTodosLosLotes.Click
        Dim odtTemp As DataTable = mdtLotes.Copy
        Dim odrfiltered() As DataRow
        Dim odrCheck As DataRow
        Dim odcCol As DataColumn

        ' Each checked row is copied onto its matching lot in the full copy, matched by Lote and
        ' Ubicacion, first match only, so checks and assigned quantities survive the swap.
        If Grid.CheckedRecordsCount > 0 Then
            For Each odrCheck In Grid.CheckedRecords.Rows
                Dim oFiltro As New Filter
                oFiltro.Add(New StringFilterItem("Lote", odrCheck.Item("Lote")))
                oFiltro.Add(New StringFilterItem("Ubicacion", odrCheck.Item("Ubicacion")))
                Dim sFiltro As String = oFiltro.Compose(New AdoFilterComposer)
                odrfiltered = odtTemp.Select(sFiltro)
                If odrfiltered.Length > 0 Then
                    For Each odcCol In CType(Grid.DataSource, DataTable).Columns
                        odrfiltered(0).Item(odcCol.ColumnName) = odrCheck.Item(odcCol.ColumnName)
                    Next
                End If
            Next
        End If
        Grid.DataSource = odtTemp
    End Sub

    Private Sub Grid_CheckingRecord(ByVal sender As Object, ByVal e As CheckingEventArgs) Handles Grid.CheckingRecord

        ' Checking a row assigns its whole physical stock and adds it to the total, e.g. stock 6
        ' adds 6; unchecking subtracts the row's assigned amount and zeroes it.
        If e.CheckState = CheckStates.Unchecked Then
            e.Row.Cells("QAsignada").Value = e.Row.Cells("StockFisico").Value
            Me.ntxQAsignada.Value += e.Row.Cells("QAsignada").Value
        Else
            Me.ntxQAsignada.Value -= e.Row.Cells("QAsignada").Value
            e.Row.Cells("QAsignada").Value = 0
        End If

    End Sub

    Private Sub Grid_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles Grid.UpdatingCell
        Select Case e.Column.Key
            Case "QAsignada"
                ' A manual edit adds only the difference, e.g. changing 6 to 4 lowers the total by
                ' 2.
                Me.ntxQAsignada.Value += (e.Value - e.InitialValue)
        End Select
    End Sub

    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        If e.Row.RowType <> Janus.Windows.GridEX.RowType.GroupHeader Then
            ' Proposed lots are highlighted; a null flag counts as not proposed, and group header
            ' rows are skipped.
            If CBool(Nz(e.Row.Cells("Propuesta").Value, False)) Then
                e.Row.RowStyle = Grid.FormatStyles("FormatStylePropuesta")
            End If
        End If
    End Sub

    Private Sub cmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click

        ' Accept requires the assigned total to reach the needed quantity; otherwise a message
        ' names both labels.
        If ntxQAsignada.Value >= ntxQNecesaria.Value Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else

            ExpertisApp.GenerateMessage("La {0} es menor a la {1}.", MessageBoxButtons.OK, MessageBoxIcon.Information, lblQAsignada.Text, lblQNecesaria.Text)

        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

#End Region

End Class
