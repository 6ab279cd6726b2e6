' Shows invoice statistics in a grid for the filters the user enters, and sums the result rows
' into total fields. Load fills the filter lists and picks currency A, and QueryExecuting checks
' the date range, picks view A or B from the currency option and builds the filter. QueryExecuted
' then recomputes the totals from the grid's DataTable. SetReportDesignObjects copies the same
' filter values into report formulas, and FilterCleared restores the defaults that Load set. Two
' grid actions open the invoice or supplier of the current row.
Option Compare Text
Option Strict Off
Option Explicit On 

Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General

Public Class EstFacCom
    Inherits CIMnto

#Region "Atrubutos"
    ''' <summary>
    ''' Currency descriptions written by ObtenerMonedas through ByRef on load; each keeps its
    ''' earlier value (Nothing at first) when no description comes back.
    ''' </summary>
    Dim mstrMonedaA As String
    Dim mstrMonedaB As String

#Region "Enumeraciones (Acciones de menu)"
    Enum enumAccion As Integer
        VerFactura = 1001
    End Enum
#End Region

#End Region

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' Runs only for the report whose alias is LEFC, and fills its formulas from the filter
    ''' controls so the printout shows what was filtered.
    ''' </summary>
    Private Sub EstFacCom_SetReportDesignObjects(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDesignObjectsEventArgs) Handles MyBase.SetReportDesignObjects
        Dim objMonedaBusiness As New Moneda
        ' Option Compare Text makes this match case-insensitive, so "lefc" also matches.
        If e.Alias = "LEFC" Then
            ' Each formula is set only when its control has text, so an empty filter leaves the
            ' formula as designed.
            If fwiProveedor.TextLength > 0 Then
                e.Formulas("Proveedor").Text = fwiProveedor.Text
            End If
            If fwiZona.TextLength > 0 Then
                e.Formulas("Zona").Text = fwiZona.Text
            End If
            If fwiEstado.TextLength > 0 Then
                e.Formulas("Estado").Text = fwiEstado.Text
            End If
            If fwiMercado.TextLength > 0 Then
                e.Formulas("Mercado").Text = fwiMercado.Text
            End If
            ' Date controls are tested through their inner TextBox, which FilterCleared empties;
            ' the CDate result goes into Text through Option Strict Off conversion.
            If fwiFechaDesde.TextBox.TextLength > 0 Then
                e.Formulas("F.Desde").Text = CDate(fwiFechaDesde.Value)
            End If
            If fwiFechaHasta.TextBox.TextLength > 0 Then
                e.Formulas("F.Hasta").Text = CDate(fwiFechaHasta.Value)
            End If
            If fwiFacturaDesde.TextLength > 0 Then
                e.Formulas("FacturaDesde").Text = fwiFacturaDesde.Text
            End If
            If fwiFacturaHasta.TextLength > 0 Then
                e.Formulas("FacturaHasta").Text = fwiFacturaHasta.Text
            End If
            ' Unlike the other formulas, Moneda is always set, following the same option that
            ' picks view A or B in QueryExecuting.
            If fwiMonedaA.Checked Then
                e.Formulas("Moneda").Text = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Date.MinValue).Texto
            Else
                e.Formulas("Moneda").Text = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaB, Date.MinValue).Texto
            End If
            If cmbEmpresaGrupo.Value <> Business.BusinessEnum.enumBoolean.Todos Then
                e.Formulas("EmpresaGrupo").Text = cmbEmpresaGrupo.Text
            End If
        End If
    End Sub

    ''' <summary>
    ''' Makes report export prompt the user for its options.
    ''' </summary>
    Private Sub EstFacCom_SetReportOptions(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportExportOptionsEventArgs) Handles MyBase.SetReportExportOptions
        e.Options.PromptUser = True
    End Sub
#Region "Eventos"
    Private Sub EstFacCom_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipped in the designer so no business calls run at design time.
        If Not Me.DesignMode Then
            fwiMonedaA.Checked = True
            ObtenerMonedas(mstrMonedaA, mstrMonedaB)
            Dim objParametro As New Parametro()
            ' The Estado list depends on whether accounting is active, so its values come from one
            ' of two enumerations.
            If objParametro.Contabilidad() Then
                'La contabilidad está activa
                fwiEstado.DataSource = New EnumData("enumfccEstado")
            Else
                'La contabilidad está inactiva
                fwiEstado.DataSource = EnumData.EnumView("enumEstadoFacturaSinConta")
            End If
            If New Parametro().ExpertisSAAS() Then
                lblEmpresaGrupo.Visible = False
                cmbEmpresaGrupo.Visible = False
            End If
            cmbEmpresaGrupo.DataSource = New EnumData("enumBoolean")
            cmbEmpresaGrupo.Value = Business.BusinessEnum.enumBoolean.Todos
            ' Grid actions run against the grid's current row; see VerFactura and VerProveedor.
            Grid.Actions.Add(New Action("Ver Factura", AddressOf VerFactura))
            Grid.Actions.Add(New Action("Ver Proveedor", AddressOf VerProveedor))
        End If
    End Sub

    Private Sub EstFacCom_QueryExecuting(ByVal sender As System.Object, ByRef e As QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        Try
            ' The order check runs only when both dates are filled; a From date later than the To
            ' date cancels the query with message 1074.
            If Not fwiFechaDesde.IsNullDate And Not fwiFechaHasta.IsNullDate Then
                If fwiFechaDesde.Value > fwiFechaHasta.Value Then
                    ExpertisApp.GenerateMessage("Mensaje 1074 - La Fecha Hasta no puede ser más pequeña que la Fecha Desde.", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                    e.Cancel = True
                    Exit Sub
                End If
            End If

            ' Both the form and the grid must point at the same view, since the totals read
            ' columns from the grid's data.
            If fwiMonedaA.Checked Then
                Me.ViewName = "VFrmEstadisticaFacturaCompraA"
                Grid.ViewName = "VFrmEstadisticaFacturaCompraA"
            Else
                Me.ViewName = "VFrmEstadisticaFacturaCompraB"
                Grid.ViewName = "VFrmEstadisticaFacturaCompraB"
            End If

            ' Conditions are added for every text control whatever its content.
            e.Filter.Add("NFactura", FilterOperator.GreaterThanOrEqual, fwiFacturaDesde.Text, FilterType.String)
            e.Filter.Add("NFactura", FilterOperator.LessThanOrEqual, fwiFacturaHasta.Text, FilterType.String)
            e.Filter.Add("IdProveedor", FilterOperator.Equal, fwiProveedor.Text, FilterType.String)
            e.Filter.Add("IdZona", FilterOperator.Equal, fwiZona.Text, FilterType.String)
            e.Filter.Add("IdMercado", FilterOperator.Equal, fwiMercado.Text, FilterType.String)
            e.Filter.Add("FechaFactura", FilterOperator.GreaterThanOrEqual, fwiFechaDesde.Value, FilterType.DateTime)
            e.Filter.Add("FechaFactura", FilterOperator.LessThanOrEqual, fwiFechaHasta.Value, FilterType.DateTime)
            ' Estado is left out when it equals Todas, so all states are returned.
            If fwiEstado.Value <> Business.BusinessEnum.enumEstadoFacturaSinConta.Todas Then
                e.Filter.Add("Estado", FilterOperator.Equal, fwiEstado.Value, FilterType.Numeric)
            End If
            e.Filter.Add("IdContador", FilterOperator.Equal, FwiIdContador.Text, FilterType.String)
            If cmbEmpresaGrupo.Value <> Business.BusinessEnum.enumBoolean.Todos Then
                e.Filter.Add("EmpresaGrupo", FilterOperator.Equal, cmbEmpresaGrupo.Value, FilterType.Numeric)
            End If
        Catch ex As Exception
            ' Any failure while building the filter cancels the query and shows the message.
            e.Cancel = True
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Totals are recomputed after every query so they match the rows now shown.
    ''' </summary>
    Private Sub EstFacCom_QueryExecuted(ByVal sender As System.Object, ByRef e As QueryExecutedEventArgs) Handles MyBase.QueryExecuted
        CalcularImportes()

    End Sub

    ''' <summary>
    ''' Restores the Load defaults: all company groups, currency A and empty dates; both TextBox and
    ''' Value are cleared so the length checks in the report handler see no date.
    ''' </summary>
    Private Sub EstFacCom_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        cmbEmpresaGrupo.Value = Business.BusinessEnum.enumBoolean.Todos
        fwiMonedaA.Checked = True
        fwiMonedaB.Checked = False
        fwiFechaDesde.TextBox.Clear()
        fwiFechaDesde.Value = Nothing
        fwiFechaHasta.TextBox.Clear()
        fwiFechaHasta.Value = Nothing
    End Sub
    Private Sub Grid_ColumnsFormatted() Handles Grid.ColumnsFormatted
    End Sub
#End Region

#Region "DataBinding"
    ''' <summary>
    ''' Limits the IdContador search list to rows whose Entidad equals this form's EntityName.
    ''' </summary>
    Private Sub FwiIdContador_SetPredefinedFilter(sender As Object, e As AdvSearchFilterEventArgs) Handles FwiIdContador.SetPredefinedFilter
        e.Filter.Add(New StringFilterItem("Entidad", FilterOperator.Equal, Me.EntityName))
    End Sub
#End Region

#Region "Metodos Privados"
   
    ''' <summary>
    ''' Reads DescMoneda from the first row of each returned table; a null table, no rows or an
    ''' empty description leaves that argument unchanged.
    ''' </summary>
    Private Sub ObtenerMonedas(ByRef strMonedaA As String, ByRef strMonedaB As String)
        Dim objTablaTemporal As DataTable
        objTablaTemporal = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Moneda.ObtenerMonedaA, New Object)
        If Not objTablaTemporal Is Nothing Then
            If objTablaTemporal.Rows.Count > 0 AndAlso Len(objTablaTemporal.Rows(0).Item("DescMoneda")) > 0 Then
                strMonedaA = CStr(objTablaTemporal.Rows(0).Item("DescMoneda"))
            End If
        End If
        objTablaTemporal = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Moneda.ObtenerMonedaB, New Object)
        If Not objTablaTemporal Is Nothing Then
            If objTablaTemporal.Rows.Count > 0 AndAlso Len(objTablaTemporal.Rows(0).Item("DescMoneda")) > 0 Then
                strMonedaB = CStr(objTablaTemporal.Rows(0).Item("DescMoneda"))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns 0 if an exception occurs and -1 once all five totals are written.
    ''' </summary>
    Private Function CalcularImportes() As Long
        Try
            Dim dblTotalBImponibles As Double
            Dim dblTotal As Double
            Dim dblTotalIVA As Double
            Dim dblTotalDtos As Double
            Dim dblTotalLin As Double
            Dim drwTotales As DataRow
            Dim dtbEstadistica As DataTable
            CalcularImportes = 0

            dtbEstadistica = CType(Grid.DataSource, DataTable)
            ' With no data or no rows the loop is skipped and all totals are written as zero.
            If Not dtbEstadistica Is Nothing AndAlso dtbEstadistica.Rows.Count > 0 Then
                For Each drwTotales In dtbEstadistica.Rows
                    ' Option Strict Off lets the Object fields add to Double; a DBNull field
                    ' throws, and the Catch leaves the total fields as they were.
                    dblTotalLin += drwTotales("ImpLineas")
                    dblTotalBImponibles += drwTotales("BaseImponible")
                    dblTotalIVA += drwTotales("ImpIva")
                    ' Discounts join two columns per row: rows with ImpDtoFactura 5, ImpDpp 2 and
                    ' ImpDtoFactura 3, ImpDpp 0 give 10.
                    dblTotalDtos = dblTotalDtos + drwTotales("ImpDtoFactura") + drwTotales("ImpDpp")
                    dblTotal += drwTotales("ImpTotal")
                Next
            End If
            fwiTotalLin.Value = dblTotalLin
            fwiDtos.Value = dblTotalDtos
            fwiTotalBImponibles.Value = dblTotalBImponibles
            fwiTotalIVA.Value = dblTotalIVA
            fwiTotal.Value = dblTotal
            CalcularImportes = -1
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function
#End Region

#Region "Acciones"
    Private Sub VerFactura()
        ' Opens MFACC filtered on the IDFactura of the current grid row.
        ExpertisApp.OpenForm("MFACC", New NumberFilterItem("IdFactura", FilterOperator.Equal, Grid.GetValue("IDFactura")), Nothing, Nothing)
    End Sub
    Private Sub VerProveedor()
        ' Opens MPROV for the current row's supplier, using a plain FilterItem rather than a
        ' numeric one.
        ExpertisApp.OpenForm("MPROV", New FilterItem("IDProveedor", FilterOperator.Equal, Grid.GetValue("IDProveedor")), Nothing, Nothing)
    End Sub
    'Ver la factura
    Private Sub AccionVerFactura(ByVal lngIdFactura As Long)

    End Sub

#End Region
End Class
