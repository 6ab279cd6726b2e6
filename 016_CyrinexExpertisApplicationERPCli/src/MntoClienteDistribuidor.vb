' Backs a form that lists distributor records for a client and opens client records from the grid.
' On load, LoadParams may fix the client from the form parameters, LoadGridActions registers the
' grid actions, and mblnLoad is set before Execute so that the first QueryExecuting filters by the
' client alone. Later queries also filter by distributor and by two date ranges. The grid handlers
' default new rows to the header client and lock the client column when a client was passed in.
' Option Compare Text makes string comparisons, including the column keys in Select Case,
' case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Public Class MntoClienteDistribuidor
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Protected Const cnABRIR_CLIENTE As String = "Ver Cliente"
    Protected Const cnABRIR_DISTRIBUIDOR As String = "Ver Distribuidor"
    ''' <summary>
    ''' True only from Load until the first QueryExecuting, which resets it, so only the opening
    ''' query uses the reduced filter.
    ''' </summary>
    Protected mblnLoad As Boolean

#Region "Eventos del formulario"

    Protected Sub MntoClienteDistribuidor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            ' Parameters must be read before Execute so the first query sees the client they set.
            Call LoadParams()
            Call LoadGridActions()
            mblnLoad = True
            Execute()
        End If
    End Sub

    Private Sub LoadParams()
        If Not Params Is Nothing Then
            ' Only a Hashtable that holds an IDCliente key fixes the client. Otherwise the field
            ' stays enabled, and Grid_EditingCell reads that state to tell the two cases apart.
            If TypeOf Params Is Hashtable Then
                If CType(Params, Hashtable).ContainsKey("IDCliente") Then
                    Me.advIDCliente.Value = CType(Params, Hashtable)("IDCliente")
                    Me.advIDCliente.Enabled = False
                End If
            End If
        End If
    End Sub

    Protected Sub LoadGridActions()
        Me.Grid.Actions.Add(cnABRIR_CLIENTE, AddressOf AccionAbrirCliente)
        Me.Grid.Actions.Add(cnABRIR_DISTRIBUIDOR, AddressOf AccionAbrirDistribuidor)


    End Sub

    Protected Sub AccionAbrirCliente()
        Dim strFicha As String
        Dim strValue As String

        ' Appending String.Empty turns a null cell into "", so an empty cell opens nothing.
        strValue = Me.Grid.Value("IDCliente") & String.Empty
        If Length(strValue) > 0 Then
            strFicha = "MCLIENTE"
            ' An open MCLIENTE form is closed first so that it reopens with the new filter.
            If ExpertisApp.IsFormOpen(strFicha) Then ExpertisApp.CloseForm(strFicha)
            ExpertisApp.OpenForm(strFicha, _
                                  New StringFilterItem("IDCliente", strValue), _
                                  Nothing, _
                                  Nothing)
        End If
    End Sub

    Protected Sub AccionAbrirDistribuidor()
        Dim strFicha As String
        Dim strValue As String

        ' The distributor opens in the same MCLIENTE form, with its id used as the IDCliente
        ' filter.
        strValue = Me.Grid.Value("IDClienteDistribuidor") & String.Empty
        If Length(strValue) > 0 Then
            strFicha = "MCLIENTE"
            If ExpertisApp.IsFormOpen(strFicha) Then ExpertisApp.CloseForm(strFicha)
            ExpertisApp.OpenForm(strFicha, _
                                  New StringFilterItem("IDCliente", strValue), _
                                  Nothing, _
                                  Nothing)
        End If
    End Sub

#End Region
#Region "Eventos sobre los datos"

    Protected Sub MntoClienteDistribuidor_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        If Me.mblnLoad Then
            'Al cargar, solo cargamos los registros en los que aparezca el cliente como titular
            If Length(Me.advIDCliente.Value) > 0 Then
                e.Filter.Add("IDCliente", Expertis.Engine.FilterOperator.Equal, Me.advIDCliente.Value, FilterType.String)
            Else
                ' With no client on first load, NoRowsFilterItem leaves the grid empty rather than
                ' listing every record.
                e.Filter.Add(New NoRowsFilterItem)
            End If
            mblnLoad = False
        Else
            'Asignamos la clave del formulario como primera clave de la query
            e.Filter.Add("IDCliente", Expertis.Engine.FilterOperator.Equal, Me.advIDCliente.Value, FilterType.String)
            'Asignamos el distribuidor para realizar la consulta
            e.Filter.Add("IDClienteDistribuidor", Expertis.Engine.FilterOperator.Equal, Me.advIDClienteDistribuidor.Value, FilterType.String)

            ' FechaDesde must fall between cbxFechaD and cbxFechaH, and FechaHasta between
            ' cbxFechaHD and cbxFechaHH.
            e.Filter.Add("FechaDesde", FilterOperator.GreaterThanOrEqual, Me.cbxFechaD.Value, FilterType.Date)
            e.Filter.Add("FechaDesde", FilterOperator.LessThanOrEqual, Me.cbxFechaH.Value, FilterType.Date)
            e.Filter.Add("FechaHasta", FilterOperator.GreaterThanOrEqual, Me.cbxFechaHD.Value, FilterType.Date)
            e.Filter.Add("FechaHasta", FilterOperator.LessThanOrEqual, Me.cbxFechaHH.Value, FilterType.Date)

        End If
    End Sub

#End Region


    Private Sub Grid_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.GotFocus
        ' New rows default to the header client and to its description when a row is selected in
        ' the lookup.
        If Length(Me.advIDCliente.Value) > 0 Then
            Me.Grid.Columns("IDCliente").DefaultValue = Me.advIDCliente.Value
            If Not Me.advIDCliente.SelectedRow Is Nothing Then
                Me.Grid.Columns("DescCliente").DefaultValue = Me.advIDCliente.SelectedRow("DescCliente") & String.Empty
            End If
        End If
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            'Si estamos editando el cliente titular, comprobamos si estamos en alta (o no), y si lo estamos,
            'anulamos el valor por defecto del IDCliente titular
            Case "IDCliente"
                ' An enabled field means no client came in the parameters, so the cell stays
                ' editable with a push button. Otherwise the edit is cancelled and the value stays
                ' pinned to the header client.
                If Me.advIDCliente.Enabled Then
                    'Como estamos en un alta, no hay que establecer el valor del Cliente titular,
                    'tenemos que anular el valor por defecto
                    Me.Grid.Columns("IDCliente").DefaultValue = DBNull.Value
                    e.Column.EditType = Janus.Windows.GridEX.EditType.TextBox
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.PushButton
                Else
                    'Siempre que estemos editando especificamos el valor del cliente titular
                    Me.Grid.Columns("IDCliente").DefaultValue = Me.advIDCliente.Value
                    e.Cancel = True
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                End If
        End Select
    End Sub


End Class
