' A query screen over delivery note lines with lot data. Load sets the filter controls to their
' defaults, reads the optional window parameters and may run the query at once. Before each query,
' QueryExecuting picks view A or B from the currency option and turns every filled control into a
' filter. After each query, the grid rows are totalled into quantity and amount fields. The obra
' id taken from the parameters is kept in a field and forced into the obra filter on every run. A
' grid action opens the delivery note of the selected row.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DA
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General

Public Class EAVLoteDetallada
#Region "Atributes"
    ''' <summary>
    ''' Filled at load by ObtenerMonedas with the DescMoneda of the A currency; left unchanged when
    ''' the lookup returns no row or an empty description.
    ''' </summary>
    Private mstrMonedaA As String
    ''' <summary>
    ''' Same as the A field, but filled from the B currency lookup.
    ''' </summary>
    Private mstrMonedaB As String
    ''' <summary>
    ''' Obra id taken from the window parameters. It stays 0 when there are none, and QueryExecuting
    ''' then leaves the obra control alone.
    ''' </summary>
    Private mintIDObra As Integer
#End Region

#Region "Eventos del formulario"
    ''' <summary>
    ''' The defaults must be set before LoadParams, because LoadParams may call Execute, which
    ''' raises QueryExecuting and reads these controls.
    ''' </summary>
    Private Sub EAVDetallada_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim dvFacturable As DataView

            fwiMonedaA.Checked = True
            'Obtenemos las monedas
            ObtenerMonedas(mstrMonedaA, mstrMonedaB)

            ' Boolean enum values are used as combo sources, so NotSet means "no filter" and Yes
            ' or No filter on the column.
            Dim ed As New EnumData("enumBoolean")
            dvFacturable = ed.EnumView
            'Asignamos un dataSource al control de Facturable
            FwIFacturable.DataSource = dvFacturable

            FwIFacturable.Value = enumBoolean.NotSet
            fwiMonedaA.Checked = True

            'Establacemos el valor por defecto a la empresa grupo
            cmbEmpresaGrupo.DataSource = New EnumData("enumboolean")
            cmbEmpresaGrupo.Value = enumBoolean.NotSet
            'Establecemos el valor por defecto de Lote a 0
            cmbLote.DataSource = New EnumData("enumboolean")
            cmbLote.Value = enumBoolean.NotSet
            ' Runs last so that a query started by the parameters sees the defaults set above.
            LoadParams()

            ' Adds a grid action that opens the delivery note of the current row through
            ' VerAlbaran.
            Me.Grid.Actions.Add(New Action("Ver Albarán", AddressOf VerAlbaran))
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Restores the defaults that Load gives these controls, so the next query adds no Facturable,
    ''' EmpresaGrupo or date filter.
    ''' </summary>
    Private Sub EAVDetallada_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        FwIFacturable.Value = enumBoolean.NotSet
        fwiMonedaA.Checked = True
        cmbEmpresaGrupo.Value = enumBoolean.NotSet
        Me.fwiFechaDesde.TextBox.Clear()
        Me.fwiFechaHasta.TextBox.Clear()
    End Sub

    'Proposito: Cargar Paramtos para la ventana
    Private Sub LoadParams()
        'Despues de hacer la carga por defecto de la ventana podemos cargar los parametros
        If Not IsNothing(Params) Then
            ' A missing IDObra key makes the Hashtable return Nothing, which Option Strict Off
            ' converts to 0 here.
            mintIDObra = Params("IDObra")

            Dim hp As Hashtable = Params
            ' Both ends of the article range get the same id, so the two range filters together
            ' select that one article.
            If hp.ContainsKey("IDArticulo") Then
                fwiArticuloDesde.Text = hp("IDArticulo")
                fwiArticuloDesde.Value = hp("IDArticulo")
                fwiArticuloHasta.Text = hp("IDArticulo")
                fwiArticuloHasta.Value = hp("IDArticulo")
            End If

            ' The query runs on its own only when the window was opened with parameters.
            Execute()
        End If
    End Sub

    Private Sub EAVDetallada_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        Try
            ' Re-applies the obra from the parameters before each run, so a value typed over it is
            ' replaced.
            If mintIDObra <> 0 Then
                FwIIdObra.Value = mintIDObra
            End If

            ' Guarantees that one currency is chosen, so the view choice below always has a case.
            If fwiMonedaA.Checked = False And fwiMonedaB.Checked = False Then
                fwiMonedaA.Checked = True
            End If

            ' The form and the grid must use the same view. Currency A reads the ...LoteA view and
            ' currency B the ...LoteB view.
            If fwiMonedaA.Checked Then
                Me.ViewName = "VFrmEstadisticaAVDetalladaLoteA"
                Me.Grid.ViewName = "VFrmEstadisticaAVDetalladaLoteA"
            Else
                Me.ViewName = "VFrmEstadisticaAVDetalladaLoteB"
                Me.Grid.ViewName = "VFrmEstadisticaAVDetalladaLoteB"
            End If
            'IDArticulo (Desde)
            If fwiArticuloDesde.TextLength > 0 Then
                ' A string comparison, so with bounds "A100" and "A200" an id such as "A15" also
                ' passes, because it sorts between them as text.
                e.Filter.Add(New StringFilterItem("IdArticulo", FilterOperator.GreaterThanOrEqual, fwiArticuloDesde.Text))
            End If
            'IDArticulo (Hasta)
            If fwiArticuloHasta.TextLength > 0 Then
                e.Filter.Add(New StringFilterItem("IdArticulo", FilterOperator.LessThanOrEqual, fwiArticuloHasta.Text))
            End If
            'DescArticulo
            If fwiDescArticulo.TextLength > 0 Then
                e.Filter.Add(New LikeFilterItem("DescArticulo", fwiDescArticulo.Text))
            End If
            'IDObra (FwIdObra)
            If Engine.Global.Length(FwIIdObra.Value) > 0 Then
                e.Filter.Add(New NumberFilterItem("IDObra", FilterOperator.Equal, FwIIdObra.Value))
            End If
            'IDFamilia
            If FwiFamilia.TextLength > 0 Then
                e.Filter.Add(New StringFilterItem("IdFamilia", FilterOperator.Equal, FwiFamilia.Text))
            End If
            'IDTipo
            If fwiTipo.TextLength > 0 Then
                e.Filter.Add(New StringFilterItem("IDTipo", FilterOperator.Equal, fwiTipo.Text))
            End If
            'IDCliente
            If fwiCliente.TextLength > 0 Then
                e.Filter.Add(New StringFilterItem("IdCliente", FilterOperator.Equal, fwiCliente.Text))
            End If
            'Lote
            If FwILote.TextLength > 0 Then
                e.Filter.Add(New StringFilterItem("Lote", FilterOperator.Equal, FwILote.Text))
            End If
            'IDAlbaran (Desde)
            If Engine.Global.Length(fwiAlbaranDesde.Value) > 0 Then
                e.Filter.Add(New StringFilterItem("IDAlbaran", FilterOperator.GreaterThanOrEqual, fwiAlbaranDesde.Value))
            End If
            'IDAlbaran (Hasta)
            If Engine.Global.Length(fwiAlbaranHasta.Value) > 0 Then
                e.Filter.Add(New StringFilterItem("IDAlbaran", FilterOperator.LessThanOrEqual, fwiAlbaranHasta.Value))
            End If
            'Facturable
            If FwIFacturable.Value <> enumBoolean.NotSet Then
                e.Filter.Add(New NumberFilterItem("Facturable", FilterOperator.Equal, FwIFacturable.Value))
            End If
            'IDTrabajo
            If Engine.Global.Length(FwIIDTrabajo.Value) > 0 Then
                e.Filter.Add(New StringFilterItem("IDTrabajo", FilterOperator.Equal, FwIIDTrabajo.Value))
            End If
            'Fecha Albaran (desde)
            If fwiFechaDesde.Value IsNot DBNull.Value Then
                e.Filter.Add(New DateFilterItem("FechaAlbaran", FilterOperator.GreaterThanOrEqual, _
                                 fwiFechaDesde.Value))
            End If

            'Fecha Albaran (hasta)
            If fwiFechaHasta.Value IsNot DBNull.Value Then
                e.Filter.Add(New DateFilterItem("FechaAlbaran", FilterOperator.LessThanOrEqual, _
                                 fwiFechaHasta.Value))
            End If

            'IDTipoAlbaran
            If FwITipoAlbaran.TextLength > 0 Then
                e.Filter.Add(New StringFilterItem("IDTipoAlbaran", FilterOperator.Equal, FwITipoAlbaran.Text))
            End If

            'EmpresaGrupo
            If cmbEmpresaGrupo.Value <> enumBoolean.NotSet Then
                e.Filter.Add("EmpresaGrupo", FilterOperator.Equal, cmbEmpresaGrupo.Value)
            End If

            'Campo Lote
            If cmbLote.Value = enumBoolean.Yes Then
                e.Filter.Add(New Cyrinex.Expertis.Engine.IsNullFilterItem("Lote", False))
            ElseIf cmbLote.Value = enumBoolean.No Then
                e.Filter.Add(New Cyrinex.Expertis.Engine.IsNullFilterItem("Lote"))
            End If
            'Numero de Lote
            e.Filter.Add("Lote", Engine.FilterOperator.Equal, txtLote.Text)
        Catch ex As Exception
            ' Any error while building the filters cancels the query instead of running it with a
            ' partial filter.
            e.Cancel = True
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub
    'Proposito: Añadir los Totales de Importe y Quantia
    Private Sub EAVDetallada_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles MyBase.QueryExecuted
        ' The totals are recalculated from the grid after every query, so they always match the
        ' rows shown.
        CalcularImportes()
    End Sub
#End Region

#Region "Utilidades"
    'Proposito: devuelve las monedas
    Private Function ObtenerMonedas(ByRef strMonedaA As String, ByRef strMonedaB As String) As Long
        ' Takes the first row of each currency task result and copies DescMoneda into the ByRef
        ' argument. The return value is always -1.
        Dim dt As DataTable
        Dim dr As DataRow
        Dim lngCountMoneda As Long = 0

        'Obtenemos las monedas
        dt = ExpertisApp.ExecuteTask(Of Object, DataTable) _
                    (AddressOf Moneda.ObtenerMonedaA, New Object())

        If dt.Rows.Count > 0 Then
            dr = dt.Rows(0)
            ' Concatenating vbNullString turns a DBNull into "", so Len gives 0 and the argument
            ' keeps its previous value.
            If Len(dr("DescMoneda") & vbNullString) Then
                strMonedaA = dr("DescMoneda")
            End If
        End If

        dt = ExpertisApp.ExecuteTask(Of Object, DataTable) _
                    (AddressOf Moneda.ObtenerMonedaB, New Object())

        If dt.Rows.Count > 0 Then
            dr = dt.Rows(0)
            If Len(dr("DescMoneda") & vbNullString) Then
                strMonedaB = dr("DescMoneda")
            End If
        End If

        lngCountMoneda = -1
        Return lngCountMoneda
    End Function


    'Proposito: Totalizamos los valores
    Private Sub CalcularImportes()
        ' The amount is summed over all rows, but the quantity is counted once per IDLineaAlbaran,
        ' because one delivery line can appear in several rows.
        Dim dt As DataTable
        Dim dblTotalCant As Double
        Dim dblTotalImp As Double
        Dim Moneda As New Moneda
        Dim lngIdLineaEnLote As Integer = 0
        Dim row As DataRow

        dt = Grid.DataSource
        For Each row In dt.Select(String.Empty, "IDLineaAlbaran")
            'Totalizamos los importes
            dblTotalImp += row("ImporteTotal")

            'Totalizaos las cantidades
            If lngIdLineaEnLote <> row("IDLineaAlbaran") Then
                dblTotalCant += row("QServida")
                lngIdLineaEnLote = row("IDLineaAlbaran")
            End If
        Next


        FwiTotalCantidad.Value = dblTotalCant
        'Establecemos directamente el total de importe, depende de la moneda activa
        If Me.fwiMonedaA.Checked Then
            ' The total amount is rounded to the NDecimalesImporte of the currency whose option is
            ' checked, looked up with Date.MinValue as the date.
            FwiTotalImporte.Value = Engine.Global.xRound(dblTotalImp, ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Date.MinValue).NDecimalesImporte)
        Else
            FwiTotalImporte.Value = Engine.Global.xRound(dblTotalImp, ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaB, Date.MinValue).NDecimalesImporte)
        End If
    End Sub

    ''' <summary>
    ''' With no current row, reading IdAlbaran throws and the message box shows the error.
    ''' </summary>
    Private Sub VerAlbaran()
        Try
            Dim lngIdAlbaran As Long

            'comprobamos la seleccion de datos en el grid
            lngIdAlbaran = Me.Grid.CurrentDataRow.Item("IdAlbaran")

            'Realizamos la accion
            AccionVerAlbaran(lngIdAlbaran)
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub AccionVerAlbaran(ByVal lngIdAlbaran As Long)
        ' Opens the MALB form filtered to the single delivery note id.
        ExpertisApp.OpenForm("MALB", New NumberFilterItem("IdAlbaran", FilterOperator.Equal, lngIdAlbaran), Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' When a type is chosen, the family search offers only families of that IDTipo.
    ''' </summary>
    Private Sub FwiFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles FwiFamilia.SetPredefinedFilter
        Try
            If fwiTipo.TextLength > 0 Then
                e.Filter.Add(New StringFilterItem("IDTipo", FilterOperator.Equal, fwiTipo.Text))
            End If
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

End Class
