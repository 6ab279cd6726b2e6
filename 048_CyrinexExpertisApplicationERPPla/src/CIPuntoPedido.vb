Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Compra
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class CIPuntoPedido

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Set to True at the end of LoadDatos.
    ''' </summary>
    Private BlnCargar As Boolean

    Public Sub New()

        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#End Region

#Region " Métodos Generador "

    Private Sub LoadDatos()

        BlnCargar = False

        NtbDiferencia.Value = Nothing
        NtbDiferencia.TextBox.Clear()
        NtbDiferenciaSS.Value = Nothing
        NtbDiferenciaSS.TextBox.Clear()

        If CmbFabComp.Value <> enumaFabricadoComprado.Todos Then
            'Actualizamos los datos
            Execute()
        ElseIf BlnCargar Then
            'Actualizamos los datos, si BlnCargar está a true, para evitar que se ejecute el Filtro dos veces.
            Execute()
        End If

        BlnCargar = True

        'Con esto evitamos que se ejecute el Evento Get en el Sistema.
        Grid.ViewName = String.Empty

    End Sub

    Private Sub LoadFormActions()

        FormActions.Add("Generar Pedidos de Compra", AddressOf AccionGenerarPedidoCompra)
        FormActions.Add("Generar Ordenes de Fabricación", AddressOf AccionGenerarOF)

    End Sub

    Private Sub LoadGridActions()

        ' añadir una accion al grid
        Grid.Actions.Add("Abrir Artículo", AddressOf AccionAbrirArticulo, ExpertisApp.GetIcon("xArticulos.ico", Nothing))

    End Sub

    Private Sub LoadEnums()

        CmbFabComp.DataSource = EnumData.EnumView("enumafabricadocomprado")
        CmbFabComp.Value = enumaFabricadoComprado.Todos

    End Sub

    Private Sub AplicarFiltros()

        Dim oLinea As ArticuloAlmacen
        Dim dt As DataTable
        Dim objFlt As New Filter

        ' Each box adds a condition only when its text is not empty. AplicarFiltros reads Text
        ' rather than Value, which is why every reset clears the TextBox as well as Value.
        If Length(AdvArticulo.Text) > 0 Then objFlt.Add("IDArticulo", FilterOperator.Equal, AdvArticulo.Text, FilterType.String)

        If Length(AdvAlmacen.Text) > 0 Then objFlt.Add("IDAlmacen", FilterOperator.Equal, AdvAlmacen.Text, FilterType.String)

        If Length(AdvTipo.Text) > 0 Then objFlt.Add("IDTipo", FilterOperator.Equal, AdvTipo.Text, FilterType.String)

        If Length(AdvFamilia.Text) > 0 Then objFlt.Add("IDFamilia", FilterOperator.Equal, AdvFamilia.Text, FilterType.String)

        If Length(AdvSubFamilia.Text) > 0 Then objFlt.Add("IDSubFamilia", FilterOperator.Equal, AdvSubFamilia.Text, FilterType.String)

        ' The match is less than or equal, so a limit of 0 keeps rows whose Diferencia is 0 as
        ' well as the negative ones.
        If Length(NtbDiferencia.Text) > 0 Then objFlt.Add("Diferencia", FilterOperator.LessThanOrEqual, NtbDiferencia.Text, FilterType.Numeric)

        If Length(NtbDiferenciaSS.Text) > 0 Then objFlt.Add("DiferenciaSS", FilterOperator.LessThanOrEqual, NtbDiferenciaSS.Text, FilterType.Numeric)

        Select Case CmbFabComp.Value
            Case enumaFabricadoComprado.Comprado
                objFlt.Add("Compra", FilterOperator.Equal, 1)
            Case enumaFabricadoComprado.Fabricado
                objFlt.Add("Fabrica", FilterOperator.Equal, 1)
        End Select

        ' Checks belong to the previous result, so they are cleared before the new table is bound.
        UnCheckAllRecords()

        oLinea = New ArticuloAlmacen
        dt = ExpertisApp.ExecuteTask(Of Filter, DataTable)(AddressOf ArticuloAlmacen.PlanificacionPorPuntoPedido, objFlt)
        BindEditEvents(dt)

        ' The task can return Nothing. The check column is added only to a real table, and binding
        ' Nothing leaves the grid without rows.
        If Not dt Is Nothing Then
            Grid.AddCheckColumnToDataSource(dt, Nothing)
        End If

        Grid.DataSource = dt

    End Sub

    Private Sub LimpiarFiltros()

        AdvArticulo.Value = Nothing
        AdvArticulo.TextBox.Clear()
        AdvAlmacen.Value = Nothing
        AdvAlmacen.TextBox.Clear()
        AdvTipo.Value = Nothing
        AdvTipo.TextBox.Clear()
        AdvFamilia.Value = Nothing
        AdvFamilia.TextBox.Clear()
        AdvSubFamilia.Value = Nothing
        AdvSubFamilia.TextBox.Clear()
        NtbDiferencia.Value = Nothing
        NtbDiferencia.TextBox.Clear()
        NtbDiferenciaSS.Value = Nothing
        NtbDiferenciaSS.TextBox.Clear()
        CmbFabComp.Value = enumaFabricadoComprado.Todos

    End Sub

    Private Sub AccionGenerarPedidoCompra()

        ' Abrimos el Maestro de Pedidos de Compra
        ' Siempre que esté el combo de Fab-Comp con Comprado.
        Select Case CType(CmbFabComp.Value, enumaFabricadoComprado)

            Case enumaFabricadoComprado.Comprado

                With Grid

                    ' Obtenemos los datos
                    If .CheckedRecordsCount > 0 Then

                        'Obtenemos el DataTable del grid que cumple los requisitos
                        Dim dTable As DataTable = .CheckedRecords

                        If Not dTable Is Nothing Then
                            Dim ht As New Hashtable
                            'cargamos la htTable con lo necesario
                            ht.Add("DtGrid", dTable)
                            ht.Add("BlnPuntoPed", True)
                            ' Only the purchase form receives the calling screen's alias. The
                            ' manufacturing form gets just the rows and the flag.
                            ht.Add("AliasParent", ProgramInfo.Alias) ' Añadimos el alias del maestro Padre desde el que llamamos.
                            'Cargamos el formulario
                            If ExpertisApp.IsFormOpen("MPLCOMPRA") Then ExpertisApp.CloseForm("MPLCOMPRA") ' Ésto está porque si se ha generado algún pedido, debe desaparecer
                            Dim frm As Form = ExpertisApp.OpenForm("MPLCOMPRA", Nothing, ht, Me)
                            ' When the opened form closes, this screen unchecks its rows and runs
                            ' the query again.
                            AddHandler frm.Closed, AddressOf FrmActionClosed

                        End If

                    Else
                        ' No hay ninguna seleccionada, así que se pide que se seleccione alguna
                        ExpertisApp.GenerateMessage("No hay líneas para generar Pedidos de Compra.", MessageBoxButtons.OK, _
                                          MessageBoxIcon.Warning)

                    End If

                End With

            Case enumaFabricadoComprado.Fabricado
                ExpertisApp.GenerateMessage("Es necesario filtrar por Comprado.", MessageBoxButtons.OK, _
                                            MessageBoxIcon.Warning)

            Case enumaFabricadoComprado.Todos
                ExpertisApp.GenerateMessage("Es necesario filtrar por Comprado.", MessageBoxButtons.OK, _
                                            MessageBoxIcon.Warning)

        End Select

    End Sub

    Private Sub AccionGenerarOF()

        'Abrir el Maestro de Orden de Fabricación
        ' Siempre que esté el combo de Fab-Comp con Fabricado
        Select Case CType(CmbFabComp.Value, enumaFabricadoComprado)

            Case enumaFabricadoComprado.Fabricado
                With Grid
                    ' Obtenemos los datos
                    If .CheckedRecordsCount > 0 Then
                        'Obtenemos el DataTable del grid que cumple los requisitos
                        Dim dTable As DataTable = .CheckedRecords

                        If Not dTable Is Nothing Then
                            Dim ht As New Hashtable

                            'cargamos la htTable con lo necesario
                            ht.Add("DtGrid", dTable)
                            ht.Add("BlnPuntoPed", True)

                            'Cargamos el formulario
                            If ExpertisApp.IsFormOpen("MPLOF") Then ExpertisApp.CloseForm("MPLOF") ' Ésto está porque si se ha generado algún pedido, debe desaparecer
                            Dim frm As Form = ExpertisApp.OpenForm("MPLOF", Nothing, ht, Me)
                            AddHandler frm.Closed, AddressOf FrmActionClosed

                        End If

                    Else
                        ' No hay ninguna seleccionada, así que se pide que se seleccione alguna
                        ExpertisApp.GenerateMessage("No hay líneas para generar Ordenes de Fabricación.", MessageBoxButtons.OK, _
                                                    MessageBoxIcon.Warning)

                    End If

                End With
            Case enumaFabricadoComprado.Comprado
                ExpertisApp.GenerateMessage("Es necesario filtrar por Fabricado.", MessageBoxButtons.OK, _
                                            MessageBoxIcon.Warning)

            Case enumaFabricadoComprado.Todos
                ExpertisApp.GenerateMessage("Es necesario filtrar por Fabricado.", MessageBoxButtons.OK, _
                                            MessageBoxIcon.Warning)

        End Select

    End Sub

#End Region

#Region " Métodos de Comando "

    Private Sub FrmActionClosed(ByVal sender As Object, ByVal e As EventArgs)

        ' Estas funciones se han añadido para que cuando se cierra el formulario después de generar alguna Nueva 
        ' Ordenes de Fabricación/Pedidos de compra, nos quite todas las lineas marcadas que ya no son posibles generar.
        RemoveHandler CType(sender, Form).Closed, AddressOf FrmActionClosed
        UnCheckAllRecords()
        Execute()

    End Sub

    Private Sub AccionAbrirArticulo()

        ' Abrimos el artículo
        GeneralPlanifCompra.AbrirArticulo(Grid.GetValue("IDArticulo") & String.Empty)

    End Sub

#End Region

#Region " Métodos de Eventos "

    Private Sub CIPuntoPedido_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadEnums()
        LoadFormActions()
        LoadGridActions()
        LoadDatos()

    End Sub

    ''' <summary>
    ''' The filter is built again from the controls on every query, so nothing is kept between runs.
    ''' </summary>
    Private Sub CIPuntoPedido_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        AplicarFiltros()
    End Sub

    Private Sub CIPuntoPedido_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        LimpiarFiltros()
    End Sub

    Private Sub AdvAlmacen_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvAlmacen.SetPredefinedFilter
        ' The warehouse lookup offers only warehouses flagged Activo.
        e.Filter.Add(New BooleanFilterItem("Activo", True))
    End Sub

    Private Sub Grid_FormattingRow(ByVal sender As Object, _
        ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        ' Es una fila de datos y vemos si tiene valor negativo en alguna de las Diferencias (o la diferencia o la de seguridad)
        If e.Row.RowType = RowType.Record Then
            ' Only values strictly below zero get the style, so zero keeps the normal look. A
            ' style named DiferenciaNegativa must exist in the grid.
            If e.Row.Cells("Diferencia").Value < 0 Then e.Row.Cells("Diferencia").FormatStyle = Grid.FormatStyles("DiferenciaNegativa")
            If e.Row.Cells("DiferenciaSS").Value < 0 Then e.Row.Cells("DiferenciaSS").FormatStyle = Grid.FormatStyles("DiferenciaNegativa")
        End If

    End Sub

#End Region

End Class
