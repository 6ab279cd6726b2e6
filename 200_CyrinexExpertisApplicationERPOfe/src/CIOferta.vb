' Backs a search form for commercial offers. On load it fills the user combo and adds grid actions
' that open the selected offer, company or client, and row formatting marks offers by status and
' negative amounts. On each query it turns the search controls into a filter and runs the economic
' breakdown query itself. It then adds a user description to every row by looking up each row's
' IdUsuario in the user table already loaded into the combo, binds the result to the grid and
' cancels the event. Option Compare Text makes string comparisons in this file case-insensitive,
' including the column key match in Grid_Click.
Option Compare Text
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class CIOferta
    Inherits CIMnto

#Region "Declaraciones"
    ''' <summary>
    ''' These constants are both the action names given to Grid.Actions.Add and the keys looked up
    ''' in Grid.UiCommandManager1 on right-click, so the two uses must stay identical; the offer
    ''' action uses a literal and is never hidden.
    ''' </summary>
    Private Const cnABRIRCUENTA As String = "Abrir Cuenta"
    Private Const cnABRIRCLIENTE As String = "Abrir Cliente"
#End Region

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.False


    End Sub

#Region "RUN"
    Private Sub CIOferta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '----- INICIO: Operaciones de carga
        Call LoadUsers()

        Call LoadGridActions()
    End Sub
#End Region

    Private Sub LoadUsers()
        ' The same DataTable feeds the combo and later supplies CUsuario, matched on IdUsuario,
        ' for each offer row.
        Me.cboIDUsuario.DataSource = ExpertisApp.ExecuteTask(Of Filter, DataTable)(AddressOf Cyrinex.Expertis.Business.General.DatosSistema.DevuelveUsuariosBD, New Filter)

    End Sub

#Region "LoadGridActions"
    Private Sub LoadGridActions()
        ' Each action is registered with a caption, the handler to call and an icon.
        Me.Grid.Actions.Add("Abrir Oferta", AddressOf AbrirOferta, ExpertisApp.GetIcon("xContratosComer.ico", Nothing))
        Me.Grid.Actions.Add(CIOferta.cnABRIRCUENTA, AddressOf AbrirCuenta, ExpertisApp.GetIcon("xEmpresas1.ico", Nothing))
        Me.Grid.Actions.Add(CIOferta.cnABRIRCLIENTE, AddressOf AbrirCliente, ExpertisApp.GetIcon("xClientes.ico", Nothing))

    End Sub
#End Region

#Region "Columnas acciones"

    Private Sub AbrirOferta()
        ' The value comes from the grid's current row; an empty ID opens nothing, and the same
        ' check is used in the other two handlers.
        If Length(Me.Grid.Value("IDOfertaComercial")) > 0 Then
            ' The offer ID goes in a number filter, while company and client IDs below go in
            ' string filters.
            ExpertisApp.OpenForm("OFERCON", New NumberFilterItem("IDOfertaComercial", Me.Grid.Value("IDOfertaComercial")), Nothing, Nothing)

        End If
    End Sub

    Private Sub AbrirCuenta()
        If Length(Me.Grid.Value("IDEmpresa")) > 0 Then
            ExpertisApp.OpenForm("MNTEMPRESA", New StringFilterItem("IDEmpresa", Me.Grid.Value("IDEmpresa")), Nothing, Nothing)

        End If
    End Sub

    Private Sub AbrirCliente()
        If Length(Me.Grid.Value("IDCliente")) > 0 Then
            ExpertisApp.OpenForm("MCLIENTE", New StringFilterItem("IDCliente", Me.Grid.Value("IDCliente")), Nothing, Nothing)

        End If
    End Sub

#End Region

#Region "Formato condicional"
    ''' <summary>
    ''' Runs per row: a row-wide style is chosen by status, and then each of five amount columns
    ''' gets the ValorNegativo cell style on its own, so a rejected row can show both.
    ''' </summary>
    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow


        ' Rechazada is checked first; EnContrato and EnParteFabricacion share the AceptadaContrato
        ' style, and any other status keeps the default style.
        If e.Row.Cells("IDEstadoOferta").Value = enumEstadoOfertaComercial.Rechazada Then
            e.Row.RowStyle = Me.Grid.FormatStyles("Rechazada")
        ElseIf e.Row.Cells("IDEstadoOferta").Value = enumEstadoOfertaComercial.EnContrato Or e.Row.Cells("IDEstadoOferta").Value = enumEstadoOfertaComercial.EnParteFabricacion Then
            e.Row.RowStyle = Me.Grid.FormatStyles("AceptadaContrato")
        End If

        ' Only strictly negative values are marked: -5 gets ValorNegativo, while 0 stays unstyled.
        If e.Row.Cells("MargenOfertaTrabajo").Value < 0 Then
            e.Row.Cells("MargenOfertaTrabajo").FormatStyle = Me.Grid.FormatStyles("ValorNegativo")
        End If
        If e.Row.Cells("VentaReal").Value < 0 Then
            e.Row.Cells("VentaReal").FormatStyle = Me.Grid.FormatStyles("ValorNegativo")
        End If
        If e.Row.Cells("CosteReal").Value < 0 Then
            e.Row.Cells("CosteReal").FormatStyle = Me.Grid.FormatStyles("ValorNegativo")
        End If
        If e.Row.Cells("MargenReal").Value < 0 Then
            e.Row.Cells("MargenReal").FormatStyle = Me.Grid.FormatStyles("ValorNegativo")
        End If
        If e.Row.Cells("DesviacionMargen").Value < 0 Then
            e.Row.Cells("DesviacionMargen").FormatStyle = Me.Grid.FormatStyles("ValorNegativo")
        End If

    End Sub

#End Region

#Region "Eventos: CheckBox y Links"
    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        ' HitTest tells which part of the grid was clicked; only clicks on a cell are handled, so
        ' clicks on headers or empty space do nothing.
        Dim area As Janus.Windows.GridEX.GridArea = Me.Grid.HitTest()
        Select Case area
            Case Janus.Windows.GridEX.GridArea.Cell ' If a cell was hit
                Dim col As Janus.Windows.GridEX.GridEXColumn = Me.Grid.ColumnFromPoint() ' Get the column the user clicked.
                ' Leaves the handler when no column is found under the pointer.
                If IsNothing(col) Then Exit Select
                Select Case col.Key
                    ' A cell in the AbrirOferta column acts as a link that opens the offer in the
                    ' current row.
                    Case "AbrirOferta"
                        Me.AbrirOferta()
                End Select
        End Select
    End Sub
#End Region

#Region "Menú cuenta "
    ''' <summary>
    ''' On right-click the account and client commands are shown only when the current row has the
    ''' ID that AbrirCuenta or AbrirCliente needs; with no rows, visibility is left as it was.
    ''' </summary>
    Private Sub Grid_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid.MouseUp
        If (e.Button = Windows.Forms.MouseButtons.Right) Then 'Rightclick

            If Not IsNothing(Me.Grid) Then
                If Me.Grid.RowCount > 0 Then

                    ' Both commands are hidden first so that visibility set for a previously
                    ' selected row does not carry over.
                    Me.Grid.UiCommandManager1.Commands.Item(CIOferta.cnABRIRCUENTA).Visible = Janus.Windows.UI.InheritableBoolean.False
                    Me.Grid.UiCommandManager1.Commands.Item(CIOferta.cnABRIRCLIENTE).Visible = Janus.Windows.UI.InheritableBoolean.False

                    If Length(Me.Grid.Value("IDEmpresa")) > 0 Then
                        Me.Grid.UiCommandManager1.Commands.Item(CIOferta.cnABRIRCUENTA).Visible = Janus.Windows.UI.InheritableBoolean.True
                    End If

                    If Length(Me.Grid.Value("IDCliente")) > 0 Then
                        Me.Grid.UiCommandManager1.Commands.Item(CIOferta.cnABRIRCLIENTE).Visible = Janus.Windows.UI.InheritableBoolean.True
                    End If


                End If

            End If
        End If

    End Sub

#End Region

    Private Sub advNumOferta_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles advNumOferta.SelectionChanged
        ' The revision box is set from the first selected row, so choosing an offer number also
        ' fills its revision.
        Me.txtRevOferta.Text = e.Selected.Rows(0)("RevOferta")
    End Sub

    Protected Overrides Sub OnQueryExecuting(ByVal e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs)
        e.Filter.Add("NumOferta", FilterOperator.Equal, Me.advNumOferta.Text, FilterType.String)
        e.Filter.Add("RevOferta", FilterOperator.Equal, Me.txtRevOferta.Text, FilterType.Number)
        e.Filter.Add("IDCliente", FilterOperator.Equal, Me.advCliente.Text, FilterType.String)
        e.Filter.Add("IDTipoOferta", FilterOperator.Equal, Me.advTipoOferta.Text, FilterType.String)
        e.Filter.Add("IDEmpresa", FilterOperator.Equal, Me.advEmpresa.Text, FilterType.String)
        e.Filter.Add("IDEstadoOferta", FilterOperator.Equal, Me.cboEstado.Value, FilterType.String)
        e.Filter.Add("IDUsuario", FilterOperator.Equal, Me.cboIDUsuario.Value, FilterType.Guid)
        e.Filter.Add("IDCentroGestion", FilterOperator.Equal, Me.advCentroGestion.Text, FilterType.String)

        'Por fechas de modificación tendremos en cuenta las historificaciones
        e.Filter.Add("FechaOferta", FilterOperator.GreaterThanOrEqual, Me.cbxFechaOfMayorQue.Value, FilterType.DateTime)
        e.Filter.Add("FechaOferta", FilterOperator.LessThanOrEqual, Me.cbxFechaOfMenorQue.Value, FilterType.DateTime)

        ' With both validity dates, the offer's start must be on or after the first and its end on
        ' or before the second, so the whole validity period lies in the range; with only one
        ' date, only that bound is applied; with neither, no validity filter is added.
        If IsDate(Me.cbxFechaVigenciaMayorQue.Value) = True And IsDate(Me.cbxFechaVigenciaMenorQue.Value) = True Then
            e.Filter.Add("FechaInicioOferta", FilterOperator.GreaterThanOrEqual, Me.cbxFechaVigenciaMayorQue.Value, FilterType.DateTime)
            e.Filter.Add("FechaFinOferta", FilterOperator.LessThanOrEqual, Me.cbxFechaVigenciaMenorQue.Value, FilterType.DateTime)
        ElseIf IsDate(Me.cbxFechaVigenciaMayorQue.Value) = True And IsDate(Me.cbxFechaVigenciaMenorQue.Value) = False Then
            e.Filter.Add("FechaInicioOferta", FilterOperator.GreaterThanOrEqual, Me.cbxFechaVigenciaMayorQue.Value, FilterType.DateTime)
        ElseIf IsDate(Me.cbxFechaVigenciaMayorQue.Value) = False And IsDate(Me.cbxFechaVigenciaMenorQue.Value) = True Then
            e.Filter.Add("FechaFinOferta", FilterOperator.LessThanOrEqual, Me.cbxFechaVigenciaMenorQue.Value, FilterType.DateTime)
        ElseIf IsDate(Me.cbxFechaVigenciaMayorQue.Value) = False And IsDate(Me.cbxFechaVigenciaMenorQue.Value) = False Then
            'Do Nothing
        End If

        Dim dt As DataTable
        ' The built filter's InnerFilter goes straight to the economic breakdown query, whose
        ' table is what the grid shows.
        dt = ExpertisApp.ExecuteTask(Of Filter, DataTable)(AddressOf Cyrinex.Expertis.Business.Comercial.OfertaComercialCabecera.ConsultaDesgloseEconomico, e.Filter.InnerFilter)
        ' Extra column filled below with the user code of each offer's user.
        dt.Columns.Add("DescUsuario", GetType(String))
        Dim dtUsuarios As DataTable = CType(cboIDUsuario.DataSource, DataTable)
        If Not dtUsuarios Is Nothing Then
            ' The lookup is skipped when there are no users or no offers.
            If dtUsuarios.Rows.Count > 0 AndAlso Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                Dim drOferta As DataRow
                For Each drOferta In dt.Rows
                    Dim f As New Filter
                    ' For each offer, an IdUsuario filter is composed into an ADO expression for
                    ' DataTable.Select; if several users match, the last one wins, and if none
                    ' match, DescUsuario stays empty.
                    f.Add(New GuidFilterItem("IdUsuario", FilterOperator.Equal, drOferta("IdUsuario")))
                    Dim drU As DataRow
                    For Each drU In dtUsuarios.Select(f.Compose(New AdoFilterComposer))
                        drOferta("DescUsuario") = drU("CUsuario")
                    Next
                Next
            End If
        End If
        Me.Grid.DataSource = dt
        ' The event is cancelled once the grid has been bound here by hand.
        e.Cancel = True
        ' Edit events are bound to the new table, and the form is put in the Query records state.
        Me.BindEditEvents(dt)
        Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.Query

    End Sub

End Class
