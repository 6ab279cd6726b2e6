' A modal dialog for viewing and editing how one source entry is split across client and article
' breakdown lines, shown in two grids on separate tabs. AbrirDetalle stores the source row, takes
' the origin ID and date from it unless they were already set through the properties, scopes each
' grid by origin ID and breakdown type, and opens the form. On load, and on each tab change, the
' selected grid gets default column values for new lines based on the origin type and the row's
' ImporteA. On accept, the Porcentaje totals are checked per grid and per income/expense class
' before UpdateData(True) runs. Option Compare Text makes the string comparisons below, on tab
' keys, column keys and grid names, case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Entity
Imports Cyrinex.Expertis.Engine.Exceptions
Imports Cyrinex.Expertis.Engine.Search
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Rentabilidad

Public Class frmDetalleReparto

    ''' <summary>
    ''' Source row passed to AbrirDetalle; when it is Nothing, no grid filters or default values are
    ''' set.
    ''' </summary>
    Private mRow As DataRow
    Private mTipoOrigen As PartidaOrigen
    Private mIDCliente As String
    ''' <summary>
    ''' Nullable so that an origin ID or date assigned through the properties before AbrirDetalle
    ''' takes precedence over the values read from the row.
    ''' </summary>
    Private mIDOrigen As Integer?
    Private mFecha As Date?

    Public Property Row() As DataRow
        Get
            Return mRow
        End Get
        Set(ByVal Value As DataRow)
            mRow = Value
        End Set
    End Property

    Public Property TipoOrigen() As PartidaOrigen
        Get
            Return mTipoOrigen
        End Get
        Set(ByVal value As PartidaOrigen)
            mTipoOrigen = value
        End Set
    End Property

    Public Property IDCliente() As String
        Get
            Return mIDCliente
        End Get
        Set(ByVal value As String)
            mIDCliente = value
        End Set
    End Property

    Public Property IDOrigen() As Integer
        Get
            Return mIDOrigen
        End Get
        Set(ByVal value As Integer)
            mIDOrigen = value
        End Set
    End Property

    Public Property Fecha() As Date
        Get
            Return mFecha
        End Get
        Set(ByVal value As Date)
            mFecha = value
        End Set
    End Property

    ''' <summary>
    ''' Entry point for callers: stores the row, fills the missing origin ID and date from its
    ''' IDOrigen and Fecha columns, scopes both grids, and returns the result of the modal dialog
    ''' (OK only from cmdAceptar after validation).
    ''' </summary>
    Public Function AbrirDetalle(ByVal Row As DataRow, ByVal TipoOrigen As PartidaOrigen) As DialogResult

        mRow = Row

        ' Only fills the value when it was not already set, so a caller's earlier IDOrigen or
        ' Fecha assignment is kept.
        If Not mIDOrigen.HasValue AndAlso Not mRow Is Nothing Then
            mIDOrigen = mRow("IDOrigen")
        End If
        If Not mFecha.HasValue AndAlso Not mRow Is Nothing Then
            mFecha = mRow("Fecha")
        End If

        If Not mRow Is Nothing Then
            Me.GridDetalleCliente.Filter = GetFilterTipoPartida(TipoPartida.Cliente)
            Me.GridDetalleArticulo.Filter = GetFilterTipoPartida(TipoPartida.Articulo)
        End If

        ' Must be assigned before ShowDialog, because the Load handler reads mTipoOrigen through
        ' LoadDefaultValues while the dialog opens.
        Me.TipoOrigen = TipoOrigen
        Return Me.ShowDialog()
    End Function

    ''' <summary>
    ''' Builds the grid filter from the current mIDOrigen and the given breakdown type, so each grid
    ''' only covers lines of this origin and of its own type (client or article).
    ''' </summary>
    Private Function GetFilterTipoPartida(ByVal TipoPartida As TipoPartida) As Filter
        Dim Filter As New Filter
        Filter.Add(New StringFilterItem("IDOrigen", mIDOrigen))
        Filter.Add(New NumberFilterItem("TipoPartida", TipoPartida))
        Return Filter
    End Function

    Private Sub frmDetalleReparto_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Me.DesignMode Then
            'Cargar las listas de valores correspondientes a los "enums"
            LoadEnums()
            ' Calls the tab handler directly so the tab that is selected when the form opens also
            ' gets its default values, since no tab change event has fired yet.
            TabCriteriosReparto_SelectedTabChanged(Me.TabCriteriosReparto, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Fills the TipoPartida and TipoOrigen lookup lists in both grids, then turns IG into a combo
    ''' column with the Ingreso/Gasto choices.
    ''' </summary>
    Private Sub LoadEnums()
        EnumData.PopulateValueList("TipoPartida", Me.GridDetalleCliente.Columns("TipoPartida"))
        EnumData.PopulateValueList("PartidaOrigen", Me.GridDetalleCliente.Columns("TipoOrigen"))
        EnumData.PopulateValueList("TipoPartida", Me.GridDetalleArticulo.Columns("TipoPartida"))
        EnumData.PopulateValueList("PartidaOrigen", Me.GridDetalleArticulo.Columns("TipoOrigen"))

        ' HasValueList and EditType are only changed when needed, and the value list is then
        ' filled from a freshly built view.
        With Me.GridDetalleCliente.Columns("IG")
            If Not .HasValueList Then .HasValueList = True
            If .EditType <> Janus.Windows.GridEX.EditType.Combo Then
                .EditType = Janus.Windows.GridEX.EditType.Combo
            End If
            .ValueList.PopulateValueList(ConstruirEnumeradoIG, "Value", "Text")
        End With
        With Me.GridDetalleArticulo.Columns("IG")
            If Not .HasValueList Then .HasValueList = True
            If .EditType <> Janus.Windows.GridEX.EditType.Combo Then
                .EditType = Janus.Windows.GridEX.EditType.Combo
            End If
            .ValueList.PopulateValueList(ConstruirEnumeradoIG, "Value", "Text")
        End With
    End Sub

    ''' <summary>
    ''' Builds a two-row lookup of IG codes, "I" for income and "G" for expense, with translated
    ''' display texts; each call creates a new table, so each grid gets its own.
    ''' </summary>
    Private Function ConstruirEnumeradoIG() As DataView
        Dim Row As DataRow
        Dim Dt As New DataTable

        Dt.Columns.Add("Value", GetType(System.String))
        Dt.Columns.Add("Text", GetType(System.String))

        Row = Dt.NewRow
        Row("Value") = "I"
        Row("Text") = ExpertisApp.Traslate("Ingreso")
        Dt.Rows.Add(Row)

        Row = Dt.NewRow
        Row("Value") = "G"
        Row("Text") = ExpertisApp.Traslate("Gasto")
        Dt.Rows.Add(Row)

        Return Dt.DefaultView
    End Function

    ''' <summary>
    ''' Sets the default values that new lines in grid g receive: origin type, breakdown type,
    ''' income/expense class, amounts, optional partida, origin ID, date and 100 percent. Nothing is
    ''' set when mRow is Nothing, and an origin type not listed below leaves IG and the amounts
    ''' without defaults.
    ''' </summary>
    Private Sub LoadDefaultValues(ByVal g As Grid, ByVal TipoPartida As TipoPartida)
        If Not mRow Is Nothing Then
            g.Columns("TipoOrigen").DefaultValue = mTipoOrigen
            g.Columns("TipoPartida").DefaultValue = CInt(TipoPartida)

            Select Case mTipoOrigen
                ' Invoice lines take the amount with its sign flipped: ImporteA 250 gives
                ' ImporteLinea and Importe defaults of -250 with IG "G".
                Case PartidaOrigen.Factura
                    'Las lineas de factura son siempre de Gasto
                    g.Columns("IG").DefaultValue = "G"
                    g.Columns("ImporteLinea").DefaultValue = -(mRow("ImporteA"))
                    g.Columns("Importe").DefaultValue = -(mRow("ImporteA"))
                    Exit Select
                Case PartidaOrigen.Apunte
                    'Las lineas de apunte son siempre Ingreso
                    g.Columns("IG").DefaultValue = "I"
                    g.Columns("ImporteLinea").DefaultValue = (mRow("ImporteA"))
                    g.Columns("Importe").DefaultValue = (mRow("ImporteA"))
                    ' Only the client grid gets a default partida: the row's IDCliente when the
                    ' row has that column, otherwise mIDCliente when it is not empty, and no
                    ' default otherwise.
                    If g.Name = "GridDetalleCliente" Then
                        If mRow.Table.Columns.Contains("IDCliente") Then
                            g.Columns("IDPartida").DefaultValue = mRow("IDCliente")
                        ElseIf Length(mIDCliente) > 0 Then
                            g.Columns("IDPartida").DefaultValue = mIDCliente
                        End If
                    End If
                    Exit Select
                ' IG follows the sign of ImporteA: 120 gives "I", while -80 or exactly 0 gives
                ' "G"; the amount itself is copied unchanged.
                Case PartidaOrigen.VentaBruta
                    'La línea será ingreso o gasto en función del signo del importe
                    If mRow("ImporteA") > 0 Then
                        g.Columns("IG").DefaultValue = "I"
                    Else
                        g.Columns("IG").DefaultValue = "G"
                    End If

                    g.Columns("ImporteLinea").DefaultValue = (mRow("ImporteA"))
                    g.Columns("Importe").DefaultValue = (mRow("ImporteA"))
                    Exit Select

                Case PartidaOrigen.AlbaranUni
                    'Las lineas de albaran son de Gasto
                    g.Columns("IG").DefaultValue = "G"
                    g.Columns("ImporteLinea").DefaultValue = (mRow("ImporteA"))
                    g.Columns("Importe").DefaultValue = (mRow("ImporteA"))

                    If g.Name = "GridDetalleCliente" Then
                        If mRow.Table.Columns.Contains("IDCliente") Then
                            g.Columns("IDPartida").DefaultValue = mRow("IDCliente")
                        ElseIf Length(mIDCliente) > 0 Then
                            g.Columns("IDPartida").DefaultValue = mIDCliente
                        End If
                    End If
                    Exit Select

                Case PartidaOrigen.Nomina
                    'La línea será un gasto
                    g.Columns("IG").DefaultValue = "G"
                    g.Columns("ImporteLinea").DefaultValue = (mRow("ImporteA"))
                    g.Columns("Importe").DefaultValue = (mRow("ImporteA"))

                    If g.Name = "GridDetalleCliente" Then
                        If mRow.Table.Columns.Contains("IDCliente") Then
                            g.Columns("IDPartida").DefaultValue = mRow("IDCliente")
                        ElseIf Length(mIDCliente) > 0 Then
                            g.Columns("IDPartida").DefaultValue = mIDCliente
                        End If
                    End If
                    Exit Select
            End Select

            ' These defaults apply to every origin type, so each new line starts at 100 percent of
            ' the source entry for its origin and date.
            g.Columns("IDOrigen").DefaultValue = mIDOrigen
            g.Columns("Fecha").DefaultValue = mFecha
            g.Columns("Porcentaje").DefaultValue = 100
            g.Refresh()
        End If
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        ' The dialog only closes with OK when all four percentage checks pass; otherwise it stays
        ' open after the messages so the user can correct the lines.
        If ValidarRepartoPorcentaje() Then
            UpdateData(True)
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Sums Porcentaje separately for income and expense lines in each grid, and rejects any sum
    ''' outside [0,100]. All four checks always run, so the user sees one message per failing group.
    ''' For example, client income lines at 60 and 50 total 110 and fail, while article expense
    ''' lines at 30 and 20 total 50 and pass, since a total below 100 is allowed.
    ''' </summary>
    Private Function ValidarRepartoPorcentaje() As Boolean
        Dim Aplicacion As String
        Dim Naturaleza As String
        Dim TotalArt As Double
        Dim TotalArtG As Double
        Dim TotalCli As Double
        Dim TotalCliG As Double
        Dim Validacion As Boolean = True

        ' GetTotal only adds the rows matching the IG filter, so income and expense percentages
        ' each have their own limit of 100.
        TotalArt = CType(Me.GridDetalleArticulo.GetTotal(Me.GridDetalleArticulo.Columns("Porcentaje"), Janus.Windows.GridEX.AggregateFunction.Sum, GetFiltroIngresoGasto(Me.GridDetalleArticulo, "I")), Double)
        If TotalArt > 100 OrElse TotalArt < 0 Then
            Aplicacion = ExpertisApp.Traslate("Artículo")
            Naturaleza = ExpertisApp.Traslate("Ingreso")
            ExpertisApp.GenerateMessage("El Porcentaje asignado por Partida de {0} de {1} debe ser un valor entre [0,100]. Revise sus datos.", MessageBoxButtons.OK, MessageBoxIcon.Information, Quoted(Aplicacion), Quoted(Naturaleza))
            Validacion = False
        End If

        TotalArtG = CType(Me.GridDetalleArticulo.GetTotal(Me.GridDetalleArticulo.Columns("Porcentaje"), Janus.Windows.GridEX.AggregateFunction.Sum, GetFiltroIngresoGasto(Me.GridDetalleArticulo, "G")), Double)
        If TotalArtG > 100 OrElse TotalArtG < 0 Then
            Aplicacion = ExpertisApp.Traslate("Artículo")
            Naturaleza = ExpertisApp.Traslate("Gasto")
            ExpertisApp.GenerateMessage("El Porcentaje asignado por Partida de {0} de {1} debe ser un valor entre [0,100]. Revise sus datos.", MessageBoxButtons.OK, MessageBoxIcon.Information, Quoted(Aplicacion), Quoted(Naturaleza))
            Validacion = False
        End If


        TotalCli = CType(Me.GridDetalleCliente.GetTotal(Me.GridDetalleCliente.Columns("Porcentaje"), Janus.Windows.GridEX.AggregateFunction.Sum, GetFiltroIngresoGasto(Me.GridDetalleCliente, "I")), Double)
        If TotalCli > 100 OrElse TotalCli < 0 Then
            Aplicacion = ExpertisApp.Traslate("Cliente")
            Naturaleza = ExpertisApp.Traslate("Ingreso")
            ExpertisApp.GenerateMessage("El Porcentaje asignado por Partida de {0} de {1} debe ser un valor entre [0,100]. Revise sus datos.", MessageBoxButtons.OK, MessageBoxIcon.Information, Quoted(Aplicacion), Quoted(Naturaleza))
            Validacion = False
        End If


        TotalCliG = CType(Me.GridDetalleCliente.GetTotal(Me.GridDetalleCliente.Columns("Porcentaje"), Janus.Windows.GridEX.AggregateFunction.Sum, GetFiltroIngresoGasto(Me.GridDetalleCliente, "G")), Double)
        If TotalCliG > 100 OrElse TotalCliG < 0 Then
            Aplicacion = ExpertisApp.Traslate("Cliente")
            Naturaleza = ExpertisApp.Traslate("Gasto")
            ExpertisApp.GenerateMessage("El Porcentaje asignado por Partida de {0} de {1} debe ser un valor entre [0,100]. Revise sus datos.", MessageBoxButtons.OK, MessageBoxIcon.Information, Quoted(Aplicacion), Quoted(Naturaleza))
            Validacion = False
        End If

        Return Validacion
    End Function

    ''' <summary>
    ''' Returns a one-condition grid filter, IG equal to the given code, used to restrict the
    ''' GetTotal sums to "I" or "G" rows.
    ''' </summary>
    Private Function GetFiltroIngresoGasto(ByVal g As Grid, ByVal IG As String) As Janus.Windows.GridEX.GridEXFilterCondition
        Dim Filter As New Janus.Windows.GridEX.GridEXFilterCondition
        Filter.AddCondition()
        Filter.Conditions(0).Column = g.Columns("IG")
        Filter.Conditions(0).ConditionOperator = Janus.Windows.GridEX.ConditionOperator.Equal
        Filter.Conditions(0).Value1 = IG
        Return Filter
    End Function

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Loads the defaults only into the grid of the selected tab, so each grid gets them the first
    ''' time its tab is shown or selected again; any other tab key does nothing.
    ''' </summary>
    Private Sub TabCriteriosReparto_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles TabCriteriosReparto.SelectedTabChanged
        '1. Cargar valores por defecto
        Select Case TabCriteriosReparto.SelectedTab.Key
            Case "TabPageCliente"
                LoadDefaultValues(Me.GridDetalleCliente, TipoPartida.Cliente)
                Exit Select
            Case "TabPageArticulo"
                LoadDefaultValues(Me.GridDetalleArticulo, TipoPartida.Articulo)
                Exit Select
        End Select
    End Sub

    ''' <summary>
    ''' TipoPartida cannot be edited in the client grid, so each line keeps the type the grid is
    ''' filtered and defaulted to.
    ''' </summary>
    Private Sub GridDetalleCliente_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridDetalleCliente.EditingCell
        Select Case e.Column.Key
            Case "TipoPartida"
                e.Cancel = True
                Exit Select
        End Select
    End Sub

    ''' <summary>
    ''' The article grid also blocks edits to TipoPartida, for the same reason as the client grid.
    ''' </summary>
    Private Sub GridDetalleArticulo_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridDetalleArticulo.EditingCell
        Select Case e.Column.Key
            Case "TipoPartida"
                e.Cancel = True
                Exit Select
        End Select
    End Sub
End Class
