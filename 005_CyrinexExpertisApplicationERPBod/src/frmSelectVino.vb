' A dialog for picking a wine held in a deposit at a given date, filtered by article, deposit and
' lot. Callers can prefill the filters through the property setters, and the form searches on load
' if any filter is set. BuscarVinos asks the business layer for the wines at that date, loads
' "frmBdgSelectVinoAnalisis" rows for the returned IDVino values, and adds each one's QFecha as
' CantidadFecha. Double-clicking a row closes the form with OK, and the caller then reads the
' getters, which take their values from the grid through GetValue.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI

Public Class frmSelectVino
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    ''' <summary>
    ''' The getter reads the grid while the setter writes the deposit filter, so a set value comes
    ''' back only after a search has filled the grid.
    ''' </summary>
    Public Property Deposito() As String
        Get
            Return Grid.GetValue("IdDeposito")
        End Get
        Set(ByVal value As String)
            AdvDeposito.Value = value
        End Set
    End Property
    Public ReadOnly Property DescDeposito() As String
        Get
            ' Appending String.Empty makes a null cell come back as an empty string.
            Return Grid.GetValue("DescDeposito") & String.Empty
        End Get
    End Property
    Public Property Articulo() As String
        Get
            Return Grid.GetValue("IdArticulo")
        End Get
        Set(ByVal value As String)
            AdvArticulo.Value = value
        End Set
    End Property
    Public ReadOnly Property DescArticulo() As String
        Get
            Return Grid.GetValue("DescArticulo") & String.Empty
        End Get
    End Property
    Public ReadOnly Property EstadoVino() As String
        Get
            Return Grid.GetValue("DescEstadoVino") & String.Empty
        End Get
    End Property
    Public ReadOnly Property FechaVino() As Date
        Get
            ' The date goes through its column format as text and is converted back to Date, so
            ' anything the format omits, such as a time of day, is lost.
            Return Format(Grid.GetValue("Fecha"), Grid.Columns("Fecha").FormatString)
        End Get
    End Property
    Public ReadOnly Property Vino() As Guid
        Get
            Dim aux As Object = Grid.GetValue("IdVino")
            Return CType(aux, Guid)
        End Get
    End Property
    Public WriteOnly Property Fecha() As Date
        Set(ByVal Value As Date)
            cbxFecha.Value = Nz(Value, Date.Now)
        End Set
    End Property

    Public Property Lote() As String
        Get
            Return Grid.GetValue("Lote")
        End Get
        Set(ByVal value As String)
            txtLote.Text = value
        End Set
    End Property

    Public ReadOnly Property CantidadEnFecha() As Double
        Get
            Return Grid.GetValue("CantidadFecha")
        End Get
    End Property

    Private Sub frmSelectVino_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The search runs automatically only when a setter has prefilled at least one filter;
        ' otherwise the grid stays empty until the user searches.
        If (Length(AdvDeposito.Value) > 0 OrElse Length(AdvArticulo.Value) > 0 OrElse Length(txtLote.Text) > 0) Then
            BuscarVinos()
        End If
    End Sub

#Region " Consultar Datos "

    Private Sub btnFiltrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFiltrar.Click
        Me.BuscarVinos()
    End Sub
    Private Sub btnFiltrar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnFiltrar.KeyDown
        If e.KeyCode = Keys.F5 Or e.KeyCode = Keys.Return Then Me.BuscarVinos()
    End Sub
    ''' <summary>
    ''' Clears the filter values, their texts and the description labels, but keeps the date and
    ''' does not rerun the search.
    ''' </summary>
    Private Sub btnBorrarFiltros_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBorrarFiltros.Click
        AdvArticulo.Value = DBNull.Value
        AdvArticulo.Text = String.Empty
        AdvDeposito.Value = DBNull.Value
        AdvDeposito.Text = String.Empty
        txtLote.Text = String.Empty
        UllArticulo.Text = String.Empty
        ullDeposito.Text = String.Empty
    End Sub
    Private Sub Grid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.DoubleClick
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Public Sub BuscarVinos()
        ' A date is required because the quantities are computed at that date; without one, the
        ' grid is left untouched.
        If Length(cbxFecha.Value) = 0 Then
            ExpertisApp.GenerateMessage("Introduce la fecha.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Each filled control adds one equality condition, and empty controls add nothing.
        Dim oFil As New Filter
        If Length(AdvArticulo.Value) > 0 Then
            oFil.Add("IDArticulo", FilterOperator.Equal, AdvArticulo.Value)
        End If
        If Length(AdvDeposito.Value) > 0 Then
            oFil.Add("IDDeposito", FilterOperator.Equal, AdvDeposito.Value)
        End If
        If (Length(txtLote.Text) > 0) Then
            oFil.Add("Lote", FilterOperator.Equal, Me.txtLote.Text)
        End If
        Dim oTemp As New Business.Bodega.BdgVino.StDepositosEnFecha(CDate(cbxFecha.Value), oFil, False)

        Dim tbl As DataTable = ExpertisApp.ExecuteTask(Of Business.Bodega.BdgVino.StDepositosEnFecha, DataTable)(AddressOf Business.Bodega.BdgVino.DepositosEnFecha, oTemp)
        Dim tbl1 As DataTable = Nothing
        If (Not tbl Is Nothing AndAlso tbl.Rows.Count > 0) Then
            ' The upper bound is Rows.Count - 1, so there is one slot per row: three rows give
            ' indices 0 to 2.
            Dim qBusqueda(tbl.Rows.Count - 1) As Object
            For i As Integer = 0 To qBusqueda.Length - 1
                qBusqueda(i) = tbl.Rows(i).Item("IDVino")
            Next
            Dim f As Filter
            tbl1 = New DataEngine().Filter("frmBdgSelectVinoAnalisis", New InListFilterItem("IDVino", qBusqueda, FilterType.String), Nothing, Nothing, False, False)
            If (Not tbl1 Is Nothing AndAlso tbl1.Rows.Count > 0) Then
                ' The quantity column exists only on this second table. It is filled by looking up
                ' rows in the first table with the same IdVino. If several rows match, the last
                ' QFecha wins. If none matches, the cell stays null.
                tbl1.Columns.Add("CantidadFecha", GetType(Double))
                For Each rw As DataRow In tbl1.Rows
                    f = New Filter
                    f.Add("IdVino", FilterOperator.Equal, rw("IdVino"), FilterType.String)
                    For Each aux As DataRow In tbl.Select(f.Compose(New AdoFilterComposer))
                        rw("CantidadFecha") = CDbl(aux("QFecha"))
                    Next
                Next
            End If
        End If
        ' tbl1 is still Nothing when the first query returns no rows, so the grid is cleared.
        Me.Grid.DataSource = tbl1
    End Sub
    ''' <summary>
    ''' F5 in any filter control or in the grid reruns the search with the current filters.
    ''' </summary>
    Private Sub F5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLote.KeyDown, AdvDeposito.KeyDown, AdvArticulo.KeyDown, Grid.KeyDown
        If e.KeyCode = Keys.F5 Then
            BuscarVinos()
        End If
    End Sub
#End Region
End Class
