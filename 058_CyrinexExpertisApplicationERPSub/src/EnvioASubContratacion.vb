' Lists rows filtered by order range, centre, supplier, article, quantities, state and a
' start-date window, and turns checked rows into purchase orders through the
' PrcCrearPedidoCompraSubcontratacion process. On load the form fills the state lists, adds grid
' actions and one toolbar action. QueryExecuting turns the filter controls into the base-class
' query filter, and the SetPredefinedFilter handlers narrow the lookup controls. Cell edits keep
' Cantidad and CantidadUd in step through FactorProduccion. The toolbar action copies the checked
' rows into a dialog, builds one DataSubcontratacion per row, runs the process, reports its log,
' then unchecks all rows and reloads the grid.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.UI.CIMntoBase
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class EnvioASubContratacion
    Inherits Engine.UI.CIMnto

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
        ' Both quantity filters start as DBNull rather than a number, so they show no value until
        ' the user types one.
        fwiPendiente.Value = DBNull.Value
        fwiEnviada.Value = DBNull.Value
        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#Region "Eventos"

    Private Sub EnvioASubContratacion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The setup needs the runtime grid and engine, so it is skipped when the form is hosted in
        ' the designer.
        If Not Me.DesignMode Then

            LoadEnums()

            LoadGridActions()
            LoadToolbarActions()
        End If
    End Sub

    Private Sub LoadEnums()

        Me.fwiEstadoOF.DataSource = New Engine.UI.EnumData("enumofEstado")

        ' The same enum fills both the state filter and the grid's Estado column, so codes show
        ' the same text in both places.
        Engine.UI.EnumData.PopulateValueList("enumofEstado", Me.Grid.Columns("Estado"))

        ' fwiEnviada is cleared here as well as in the constructor and in FilterClearing.
        Me.fwiEnviada.Value = System.DBNull.Value
    End Sub


    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Artículo", New ActionProcedure(AddressOf AccionAbrirArticulo))
        Me.Grid.Actions.Add("Abrir Orden de Fabricación", New ActionProcedure(AddressOf AccionAbrirOF))
        Me.Grid.Actions.Add("Abrir Seguimiento", New ActionProcedure(AddressOf AccionAbrirSeguimiento))
    End Sub

    Private Sub LoadToolbarActions()

        Me.FormActions.Add("Lanzar Pedido", New ActionProcedure(AddressOf AccionLanzarPedidoCompra))
    End Sub

    Private Sub EnvioASubContratacion_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        e.Filter.Add("NOrden", FilterOperator.GreaterThanOrEqual, Me.fwiOrdenDesde.Text, FilterType.String)
        e.Filter.Add("NOrden", FilterOperator.LessThanOrEqual, Me.fwiOrdenHasta.Text, FilterType.String)
        e.Filter.Add("IDCentro", FilterOperator.Equal, Me.fwiCentro.Text, FilterType.String)
        e.Filter.Add("IDProveedor", FilterOperator.Equal, Me.fwiProveedor.Text, FilterType.String)
        ' The comparison is strictly greater. For example, entering 0 asks only for rows whose
        ' QPendiente is above 0.
        e.Filter.Add("QPendiente", FilterOperator.GreaterThan, Me.fwiPendiente.Value, FilterType.Numeric)
        e.Filter.Add("QEnviada", FilterOperator.GreaterThan, Me.fwiEnviada.Value, FilterType.Numeric)
        e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.fwiArticulo.Text, FilterType.String)

        ' The state condition is added only when the combo holds a number, so an empty combo adds
        ' no Estado filter.
        If IsNumeric(Me.fwiEstadoOF.Value) Then
            e.Filter.Add("Estado", FilterOperator.Equal, CType(Me.fwiEstadoOF.Value, Integer), FilterType.Numeric)
        End If

        ' Each date bound is its own OR group: FechaInicio meets the bound or is null. Rows with
        ' no start date therefore pass both bounds.
        Dim fAmbas As New Filter(FilterUnionOperator.Or)
        If IsDate(Me.fwiFechaDesde.Value) Then
            fAmbas.Add(New DateFilterItem("FechaInicio", FilterOperator.GreaterThanOrEqual, Me.fwiFechaDesde.Value))
            fAmbas.Add(New IsNullFilterItem("FechaInicio", True))
        End If
        Dim fAmbas1 As New Filter(FilterUnionOperator.Or)
        If IsDate(Me.fwiFechaHasta.Value) Then
            fAmbas1.Add(New DateFilterItem("FechaInicio", FilterOperator.LessThanOrEqual, Me.fwiFechaHasta.Value))
            fAmbas1.Add(New IsNullFilterItem("FechaInicio", True))
        End If

        ' A group gets items only when its date is valid, so an empty group is never added to the
        ' query.
        If fAmbas.Count > 0 Then
            e.Filter.Add(fAmbas)
        End If
        If fAmbas1.Count > 0 Then
            e.Filter.Add(fAmbas1)
        End If
    End Sub

    Private Sub fwiProveedor_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles fwiProveedor.SetPredefinedFilter
        If Length(Me.fwiCentro.Value) > 0 Then
            ' When a centre is chosen, the supplier lookup offers only suppliers tied to that
            ' centre.
            e.Filter.Add(New StringFilterItem("IDCentro", Me.fwiCentro.Value))
        End If
    End Sub

    Private Sub fwiCentro_SelectionChanged(ByVal sender As Object, ByVal e As Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles fwiCentro.SelectionChanged
        ' Changing the centre clears the supplier, so no supplier picked under the old centre
        ' stays in the filter.
        fwiProveedor.Text = Nothing
    End Sub

    Private Sub fwiOrdenDesde_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles fwiOrdenDesde.SetPredefinedFilter
        ' Both order lookups exclude orders whose Estado is 4 or 5. The Hasta handler below
        ' repeats the same two conditions.
        e.Filter.Add(New NumberFilterItem("Estado", FilterOperator.NotEqual, 4))
        e.Filter.Add(New NumberFilterItem("Estado", FilterOperator.NotEqual, 5))
    End Sub

    Private Sub fwiOrdenHasta_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles fwiOrdenHasta.SetPredefinedFilter
        e.Filter.Add(New NumberFilterItem("Estado", FilterOperator.NotEqual, 4))
        e.Filter.Add(New NumberFilterItem("Estado", FilterOperator.NotEqual, 5))
    End Sub

    Private Sub fwiCentro_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles fwiCentro.SetPredefinedFilter
        ' The centre lookup offers only centres with TipoCentro 1.
        e.Filter.Add(New NumberFilterItem("TipoCentro", 1))
    End Sub

    Private Sub EnvioASubContratacion_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterClearing
        ' Each date control has both its Value and its TextBox text cleared, so it shows as empty.
        ' fwiPendiente is not reset here.
        Me.fwiFechaDesde.Value = Nothing
        Me.fwiFechaDesde.TextBox.Text = String.Empty
        Me.fwiFechaHasta.Value = Nothing
        Me.fwiFechaHasta.TextBox.Text = String.Empty
        Me.fwiEnviada.Value = DBNull.Value
    End Sub

    Private Sub Grid_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.CellUpdated
        Select Case e.Column.Key
            Case "Cantidad"
                ' A zero factor skips the conversion, which avoids dividing by zero. With a factor
                ' of 4, Cantidad 20 gives CantidadUd 5, and CantidadUd 3 gives Cantidad 12.
                If Me.Grid.GetValue("FactorProduccion") <> 0 Then
                    Me.Grid.Value("CantidadUd") = Nz(Me.Grid.GetValue("Cantidad"), 0) / Me.Grid.GetValue("FactorProduccion")
                End If

            Case "CantidadUd"
                If Me.Grid.GetValue("FactorProduccion") <> 0 Then
                    Me.Grid.Value("Cantidad") = Nz(Me.Grid.GetValue("CantidadUd"), 0) * Me.Grid.GetValue("FactorProduccion")
                End If

        End Select
    End Sub
    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        ' Rows with a zero factor get the FormatoSinFactor style on both quantity cells, because
        ' edits on those rows are not converted.
        If e.Row.Cells("FactorProduccion").Value = 0 Then
            e.Row.Cells("Cantidad").FormatStyle = Me.Grid.FormatStyles("FormatoSinFactor")
            e.Row.Cells("CantidadUd").FormatStyle = Me.Grid.FormatStyles("FormatoSinFactor")
        End If
    End Sub

    Private Sub grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        With Me.Grid
            ' Clicks on the AbrirOrden and AbrirSeguimiento columns act as buttons. They run the
            ' same actions as the grid's context actions.
            Select Case .HitTest()
                Case Janus.Windows.GridEX.GridArea.Cell, Janus.Windows.GridEX.GridArea.ImageCell
                    Dim columna As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint
                    If Not IsNothing(columna) Then
                        Select Case columna.Key
                            Case "AbrirOrden"
                                AccionAbrirOF()
                            Case "AbrirSeguimiento"
                                AccionAbrirSeguimiento()
                        End Select
                    End If
            End Select
        End With
    End Sub

    Private Sub AccionAbrirArticulo()

        ' Nothing opens when the current row has no article.
        If Length(Me.Grid.GetValue("IDArticulo")) > 0 Then
            Dim fMatPrima As New Filter
            fMatPrima.Add(New StringFilterItem("IDArticulo", Me.Grid.GetValue("IDArticulo")))
            Me.CargarMantenimiento("MARTICULO", fMatPrima)
        End If

    End Sub

    Private Sub AccionAbrirOF()

        If Length(Me.Grid.GetValue("IDOrden")) > 0 Then
            Dim fOrden As New Filter
            fOrden.Add(New NumberFilterItem("IDOrden", Me.Grid.GetValue("IDOrden")))

            Me.CargarMantenimiento("MORDFABR", fOrden)
        End If

    End Sub

    Private Sub AccionAbrirSeguimiento()
        If Length(Me.Grid.GetValue("IDOrden")) > 0 Then
            Dim fOrden As New Filter
            fOrden.Add(New NumberFilterItem("IDOrden", Me.Grid.GetValue("IDOrden")))

            Me.CargarMantenimiento("SEGSUB", fOrden)
        End If
    End Sub

    Private Sub CargarMantenimiento(ByVal IDPrograma As String, ByVal f As Filter, Optional ByVal parameters As String = Nothing)
        ' An already open instance is closed first, so the form reopens showing the new filter.
        If ExpertisApp.IsFormOpen(IDPrograma) Then _
            ExpertisApp.CloseForm(IDPrograma)
        ExpertisApp.OpenForm(IDPrograma, f, parameters, Nothing)
    End Sub

    'Enviamos OFs a pedidos de Co,pra de Subcontratación
    Protected Overridable Sub AccionLanzarPedidoCompra()

        If Me.Grid.RecordCount > 0 Then
            ' UpdateData commits any cell still being edited, so the checked rows carry the latest
            ' quantities.
            Me.Grid.UpdateData()
            Dim chkRecords As DataTable = CheckedRecords
            If chkRecords Is Nothing OrElse chkRecords.Rows.Count = 0 Then
                ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Working on a copy means the added FechaEntrega column and the dialog's edits leave
            ' CheckedRecords untouched.
            Dim datosCheck As DataTable = chkRecords.Copy()
            datosCheck.Columns.Add("FechaEntrega", GetType(Date))
            'Mostramos el formulario de selección de agrupación (por proveedor o todo junto)
            Using frm As New frmLanzarPedido
            frm.jngPrevio.DataSource = datosCheck
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Me.Cursor = Cursors.WaitCursor
                'Nos llevamos la info de las OP
                Dim data() As Business.Negocio.DataSubcontratacion = New Business.Negocio.DataSubcontratacion() {}
                ' Data is read back from the dialog's grid, so values set there, such as
                ' FechaEntrega, reach the process. Each row needs non-null values in every column
                ' converted below.
                Dim gridData As DataTable = CType(frm.jngPrevio.DataSource, DataTable)
                For Each currRow As DataRow In gridData.Rows
                    Dim cIDOrdenRuta As Integer = CInt(currRow("IDOrdenRuta"))
                    Dim cQpendiente As Double = CDbl(currRow("Cantidad"))
                    Dim cIDUDProduccion As String = CStr(currRow("IDUDProduccion"))
                    Dim cQpendienteUd As Double = CDbl(currRow("CantidadUd"))
                    Dim cIDUDInterna As String = CStr(currRow("IDUDInterna"))
                    Dim cFechaEntrega As Date = CDate(currRow("FechaEntrega"))
                    Dim p As New Business.Negocio.DataSubcontratacion(cIDOrdenRuta, cQpendiente, cIDUDProduccion, cQpendienteUd, cIDUDInterna, cFechaEntrega)
                    ' ReDim Preserve to data.Length adds exactly one slot, which the next line
                    ' fills with the new entry.
                    ReDim Preserve data(data.Length)
                    data(data.Length - 1) = p
                Next
                ' The dialog supplies the counter and the choice to group by supplier, or to put
                ' everything together.
                Dim d As New Business.Negocio.DataPrcCrearPedidoCompraSubcontratacion(data, frm.IDContador, frm.AgruparPorProveedor)
                ' The process runs through DataEngine, and its result is cast to LogProcess for
                ' reporting.
                Dim l As Business.General.LogProcess = CType(New Engine.BE.DataEngine().RunProcess(GetType(Business.Negocio.PrcCrearPedidoCompraSubcontratacion), d), Business.General.LogProcess)
                Me.Cursor = Cursors.Default
                CommonMembers.TratarLog(l, Business.BusinessEnum.enumTipoDocumentoCreado.Ninguno, True, True, Nothing)
                ' Unchecking and reloading stops the same rows from being sent again and shows
                ' their updated quantities.
                Me.UnCheckAllRecords()
                Me.RetrieveData(Cyrinex.Expertis.Engine.DataProviderActions.GetData, Nothing, Nothing)
            End If
            End Using

        End If
    End Sub

#End Region 'Eventos

End Class
