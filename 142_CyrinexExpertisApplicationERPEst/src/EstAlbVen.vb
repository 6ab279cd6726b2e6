' Sales delivery-note statistics form. On load it fills the filter combos and looks up the two
' currency descriptions. Before each query it checks the date range, picks the currency A or B
' view and turns the filter controls into query filters. After each query it sums the grid's
' amount columns into the total boxes. A grid action reopens the selected delivery note in the
' "MALB" form, and report parameters or formulas come from the same filter controls. Option
' Compare Text makes string comparisons here, such as the report alias checks, case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class EstAlbVen
    Inherits Engine.UI.CIMnto

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    Private mrcsDatos As DataTable

    ''' <summary>
    ''' Filled only by ObtenerMonedas and left Nothing when a lookup yields no row or an empty
    ''' description.
    ''' </summary>
    Private mstrMonedaA As String
    Private mstrMonedaB As String
    Private Sub EstAlbVen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim rcsDatos As DataView

        ' Currency A is the default, so the first query runs against the A view unless the user
        ' switches.
        Me.fwiMonedaA.Checked = True
        Me.ObtenerMonedas(Me.mstrMonedaA, Me.mstrMonedaB)

        rcsDatos = New EnumData("enumavcEstadoFactura").EnumView
        Me.fwiEstado.DataSource = rcsDatos

        rcsDatos = New EnumData("enumBoolean").EnumView
        FwIFacturable.DataSource = rcsDatos
        ' NONE on either boolean combo means "any", and QueryExecuting then adds no filter for
        ' that field.
        Me.FwIFacturable.Value = enumBoolean.NONE

        cmbEmpresaGrupo.DataSource = New EnumData("enumBoolean")
        cmbEmpresaGrupo.Value = enumBoolean.NONE

        Me.LoadGridActions()
    End Sub
    Private Sub EstAlbVen_QueryExecuting(ByVal sender As Object, ByRef e As Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        Try
            ' The order check runs only when both dates are set. For example, From 10 Mar and To 1
            ' Mar cancels with message 1074 before any filter is added.
            If Not Me.fwiFechaDesde.IsNullDate And Not Me.fwiFechaHasta.IsNullDate Then
                If Me.fwiFechaDesde.Value > Me.fwiFechaHasta.Value Then
                    ExpertisApp.GenerateMessage("Mensaje 1074 - La Fecha Hasta no puede ser más pequeña que la Fecha Desde.", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                    e.Cancel = True
                    Exit Sub
                End If
            End If

            ' Form and grid view names are switched together so the query and the grid columns use
            ' the same currency view.
            If Me.fwiMonedaA.Checked = True Then
                Me.ViewName = "VFrmEstadisticaAlbaranVentaA"
                Me.Grid.ViewName = "VFrmEstadisticaAlbaranVentaA"
            Else
                Me.ViewName = "VFrmEstadisticaAlbaranVentaB"
                Me.Grid.ViewName = "VFrmEstadisticaAlbaranVentaB"
            End If

            e.Filter.Add("NAlbaran", FilterOperator.GreaterThanOrEqual, Me.fwiAlbaranDesde.Text, FilterType.String)
            e.Filter.Add("NAlbaran", FilterOperator.LessThanOrEqual, Me.fwiAlbaranHasta.Text, FilterType.String)

            e.Filter.Add("IdCliente", FilterOperator.GreaterThanOrEqual, Me.fwiCliente.Text, FilterType.String)
            e.Filter.Add("IdCliente", FilterOperator.LessThanOrEqual, Me.FwiClienteHasta.Text, FilterType.String)
            e.Filter.Add("IDClienteGrupo", FilterOperator.Equal, Me.advsGrupoCliente.Text, FilterType.String)

            e.Filter.Add("IdZona", FilterOperator.Equal, Me.fwiZona.Text, FilterType.String)
            e.Filter.Add("IdMercado", FilterOperator.Equal, Me.fwiMercado.Text, FilterType.String)

            e.Filter.Add("IdTipoCliente", FilterOperator.Equal, Me.FwiIdTipoCliente.Text, FilterType.String)

            e.Filter.Add("FechaAlbaran", FilterOperator.GreaterThanOrEqual, Me.fwiFechaDesde.Value, FilterType.DateTime)
            e.Filter.Add("FechaAlbaran", FilterOperator.LessThanOrEqual, Me.fwiFechaHasta.Value, FilterType.DateTime)

            e.Filter.Add("Estado", FilterOperator.Equal, Me.fwiEstado.Value, FilterType.NoString)
            e.Filter.Add("IDTipoAlbaran", FilterOperator.Equal, Me.FwITipoAlbaran.Text, FilterType.String)

            ' Only an explicit yes/no choice adds the filter; NONE leaves the column unfiltered.
            If Me.cmbEmpresaGrupo.Value <> enumBoolean.NONE Then
                e.Filter.Add("EmpresaGrupo", FilterOperator.Equal, Me.cmbEmpresaGrupo.Value, FilterType.NoString)
            End If
            If Me.FwIFacturable.Value <> enumBoolean.NONE Then
                e.Filter.Add("Facturable", FilterOperator.Equal, Me.FwIFacturable.Value, FilterType.Boolean)
            End If

        Catch ex As Exception
            ' Any exception while building filters cancels the query and shows its message, so no
            ' partial filter runs.
            e.Cancel = True
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub EstAlbVen_QueryExecuted(ByVal sender As Object, ByRef e As Expertis.Engine.UI.QueryExecutedEventArgs) Handles MyBase.QueryExecuted
        ' Totals are rebuilt after every query so the boxes always reflect the rows now in the
        ' grid.
        Me.CalcularImportes()
    End Sub

    Private Sub EstAlbVen_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        ' Restores the same defaults as Load: both boolean combos back to "any" and currency back
        ' to A.
        Me.FwIFacturable.Value = enumBoolean.NONE
        Me.cmbEmpresaGrupo.Value = enumBoolean.NONE

        Me.fwiMonedaA.Checked = True
        Me.fwiMonedaB.Checked = False
    End Sub

    ''' <summary>
    ''' Runs the two currency tasks and reads DescMoneda from the first row of each. Because the
    ''' arguments are ByRef and assigned only on success, a null table, no rows or an empty
    ''' description keeps the caller's previous value.
    ''' </summary>
    Private Sub ObtenerMonedas(ByRef strMonedaA As String, ByRef strMonedaB As String)
        Dim tb As DataTable

        tb = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Moneda.ObtenerMonedaA, New Object)

        If Not tb Is Nothing Then
            If tb.Rows.Count > 0 Then
                If Len(tb.Rows(0).Item("DescMoneda")) > 0 Then
                    strMonedaA = tb.Rows(0).Item("DescMoneda")
                End If
            End If
        End If

        tb = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Moneda.ObtenerMonedaB, New Object)
        If Not tb Is Nothing Then
            If tb.Rows.Count > 0 Then
                If Len(tb.Rows(0).Item("DescMoneda")) > 0 Then
                    strMonedaB = tb.Rows(0).Item("DescMoneda")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sums five columns over every grid row. The totals start at zero, so an empty result writes
    ''' zeros; for example, rows with Importe 100 and 50 give fwiImporte 150.
    ''' </summary>
    Private Sub CalcularImportes()
        Dim dblBaseImponible, dblDtos, dblImporte, dblImpIVA, dblTotal As Double
        Dim dtb As DataTable
        Dim dtr As DataRow
        Dim ex As Exception

        Try
            ' If the grid source is not a DataTable, the cast or the Rows access fails and the
            ' catch shows the message, leaving the total boxes unchanged.
            dtb = CType(Me.Grid.DataSource, DataTable)

            If dtb.Rows.Count > 0 Then
                For Each dtr In dtb.Rows
                    dblImporte = dblImporte + dtr("Importe")
                    dblBaseImponible = dblBaseImponible + dtr("BaseImponible")
                    dblImpIVA = dblImpIVA + dtr("ImpIva")
                    dblDtos = dblDtos + dtr("ImpDtoAlbaran")
                    dblTotal = dblTotal + dtr("ImpTotal")
                Next
            End If

            Me.fwiImporte.Value = dblImporte
            Me.fwiTotalBImponibles.Value = dblBaseImponible
            Me.fwiDtos.Value = dblDtos
            Me.fwiTotalIVA.Value = dblImpIVA
            Me.fwiTotal.Value = dblTotal

        Catch ex
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub LoadGridActions()
        ' Adds a grid action labelled "Abrir Albaran" that runs AccionAbrirAlbaran on the current
        ' row.
        Me.Grid.Actions.Add("Abrir Albaran", AddressOf AccionAbrirAlbaran)
    End Sub

    Private Sub AccionAbrirAlbaran()
        ' An open MALB form is closed first so that it reopens filtered to the current row's
        ' IDAlbaran instead of keeping its earlier record.
        If ExpertisApp.IsFormOpen("MALB") Then
            ExpertisApp.CloseForm("MALB")
        End If

        ExpertisApp.OpenForm("MALB", New Engine.FilterItem("IDAlbaran", FilterOperator.Equal, Me.Grid.GetValue("IDAlbaran")), Nothing, Nothing)
    End Sub

    Private Sub EstAlbVen_SetReportDesignObjects(ByVal sender As Object, ByVal e As Expertis.Engine.UI.ReportDesignObjectsEventArgs) Handles MyBase.SetReportDesignObjects
        ' The two stored-procedure aliases receive parameter values, including mercado and tipo
        ' cliente. Every other report gets formulas only for dates and client range.
        If e.Alias = "sp_ESTIDISTISCAT1;1" Or e.Alias = "ESTMERCADO;1" Then
            e.Parameters("@fechadesde").Values.Add(Me.fwiFechaDesde.Value)
            e.Parameters("@fechahasta").Values.Add(Me.fwiFechaHasta.Value)
            e.Parameters("@clientedesde").Values.Add(Me.fwiCliente.Text)
            e.Parameters("@clientehasta").Values.Add(Me.FwiClienteHasta.Text)
            e.Parameters("@mercado").Values.Add(Me.fwiMercado.Text)
            e.Parameters("@tipocliente").Values.Add(Me.FwiIdTipoCliente.Text)
        Else
            ' A formula is set only when its control has a value; an empty control leaves that
            ' formula untouched.
            If Engine.Global.Length(Me.fwiFechaDesde.Value) > 0 Then
                e.Formulas("@fechadesde").Text = CStr(Me.fwiFechaDesde.Value)
            End If

            If Engine.Global.Length(Me.fwiFechaHasta.Value) > 0 Then
                e.Formulas("@fechahasta").Text = CStr(Me.fwiFechaHasta.Value)
            End If

            If Engine.Global.Length(Me.fwiCliente.Text) > 0 Then
                e.Formulas("@clientedesde").Text = Me.fwiCliente.Text
            End If

            If Engine.Global.Length(Me.FwiClienteHasta.Text) > 0 Then
                e.Formulas("@clientehasta").Text = Me.FwiClienteHasta.Text
            End If

        End If
    End Sub

End Class
