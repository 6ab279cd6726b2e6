' Drives a query form over declared quantities, split into T and B columns, that is filtered by
' supplier, cartillista, vintage and cartillista type. On load it reads the market from
' BdgParametro, fills the type list, adds grid row actions and preselects the latest vintage. Each
' executed query is summed into the total boxes, and yield per hectare is derived from those sums.
' Report launches require a vintage. Text comparison mode makes string tests such as the report
' alias check case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business

Public Class BdgCIDeclarado


#Region " Atributos "

    ''' <summary>
    ''' Set once by LoadERPData and later used to restrict the supplier search. If it is empty, that
    ''' search gets no market filter.
    ''' </summary>
    Protected mstrIDMercado As String

    Protected cnVER_CARTILLISTA As String = "Ver Cartillista"
    Protected cnVER_PROVEEDOR As String = "Ver Proveedor"

    ''' <summary>
    ''' Alias of the only report that receives just the vintage filter and ignores the supplier,
    ''' cartillista and type fields.
    ''' </summary>
    Protected cnRPT_ANEXO_III As String = "BDG101"


#End Region


    ''' <summary>
    ''' Setup is skipped in design mode so the designer never runs business or application calls.
    ''' Each step is an overridable hook, so derived forms can replace single steps.
    ''' </summary>
    Protected Overridable Sub FwBdgCIDeclarado_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            Me.LoadERPData()
            Me.LoadEnums()
            Me.LoadToolbarActions()
            Me.LoadGridActions()
            Me.LoadDefaultValuesInit()

        End If
    End Sub


    Protected Overridable Sub LoadERPData()
        Dim oERPData As New BdgParametro
        Me.mstrIDMercado = oERPData.Mercado()
    End Sub

    Protected Overridable Sub LoadDefaultValuesInit()
        ' Returns the latest vintage as an Integer; no argument is needed. This also runs after
        ' the filter is cleared, so the vintage is reset instead of left empty.
        Me.cbxVendimia.Value = ExpertisApp.ExecuteTask(Of Object, Integer)(AddressOf Business.Bodega.BdgVendimia.UltimaVendimia, Nothing)

    End Sub


    Protected Overridable Sub LoadEnums()
        'Tipo Cartillista
        Me.CmbTipoCartillista.DataSource = New EnumData("bdgTipoCartillista")
        ' The same enum feeds both the filter combo and the grid column, so a type code shows the
        ' same text in both places.
        EnumData.PopulateValueList("bdgTipoCartillista", Me.Grid.Columns("TipoCartillista"))
    End Sub

    Protected Overridable Sub LoadToolbarActions()
    End Sub

    Protected Overridable Sub LoadGridActions()
        ' Both actions act on the current grid row through the handlers below.
        Me.Grid.Actions.Add(cnVER_CARTILLISTA, AddressOf AccionGridVerCartillista, ExpertisApp.GetIcon("xControlOperarios.ico", Nothing))
        Me.Grid.Actions.Add(cnVER_PROVEEDOR, AddressOf AccionGridVerProveedor, ExpertisApp.GetIcon("xProveedores.ico", Nothing))
    End Sub

    Protected Overridable Sub AccionGridVerCartillista()
        Dim strForm As String
        ' Does nothing when the current row has no cartillista. An already open form is closed
        ' first so it reopens filtered on this row's ID rather than keeping the earlier record.
        If Length(Me.Grid.Value("IDCartillista")) > 0 Then
            strForm = "BdgCartillista"
            If ExpertisApp.IsFormOpen(strForm) Then
                ExpertisApp.CloseForm(strForm)
            End If

            ExpertisApp.OpenForm(strForm, New Cyrinex.Expertis.Engine.StringFilterItem("IDCartillista", Me.Grid.Value("IDCartillista")))
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as AccionGridVerCartillista, keyed on the row's supplier ID.
    ''' </summary>
    Protected Overridable Sub AccionGridVerProveedor()
        Dim strForm As String
        If Length(Me.Grid.Value("IDProveedor")) > 0 Then
            strForm = "MPROV"
            If ExpertisApp.IsFormOpen(strForm) Then
                ExpertisApp.CloseForm(strForm)
            End If

            ExpertisApp.OpenForm(strForm, New Cyrinex.Expertis.Engine.StringFilterItem("IDProveedor", Me.Grid.Value("IDProveedor")))
        End If
    End Sub


    Protected Overridable Sub BdgCIDeclarado_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        Me.LoadDefaultValuesInit()
    End Sub

    ''' <summary>
    ''' All four values are added to the filter even when empty, unlike the report criteria, which
    ''' add only filled fields.
    ''' </summary>
    Protected Overridable Sub BdgCIDeclarado_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        e.Filter.Add("IDProveedor", FilterOperator.Equal, Me.advIDProveedor.Text, FilterType.String)
        e.Filter.Add("IDCartillista", FilterOperator.Equal, Me.advIDCartillista.Text, FilterType.String)
        e.Filter.Add("Vendimia", FilterOperator.Equal, Me.cbxVendimia.Value)
        e.Filter.Add("TipoCartillista", FilterOperator.Equal, Me.CmbTipoCartillista.Value)
    End Sub

    Protected Overridable Sub BdgCIDeclarado_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles Me.QueryExecuted
        Me.CalcularTotales()
    End Sub

    ''' <summary>
    ''' Runs after every query and turns column sums into the summary boxes.
    ''' </summary>
    Protected Overridable Sub CalcularTotales()
        Dim importeKgT As Double
        Dim importeKgB As Double
        Dim importeQmT As Double
        Dim importeQmB As Double
        Dim importeHlT As Double
        Dim importeHlB As Double
        Dim maxB As Double, maxT As Double
        Dim superficieHaT As Double, superficieHaB As Double

        ' With no data source every local stays 0, so all boxes are reset to zero rather than
        ' keeping old totals.
        If Not Me.Grid.DataSource Is Nothing Then
            importeKgT = CDbl(Me.Grid.GetTotal(Me.Grid.Columns("DclrdT"), Janus.Windows.GridEX.AggregateFunction.Sum))
            importeKgB = CDbl(Me.Grid.GetTotal(Me.Grid.Columns("DclrdB"), Janus.Windows.GridEX.AggregateFunction.Sum))
            importeQmT = CDbl(Me.Grid.GetTotal(Me.Grid.Columns("DclrdTQm"), Janus.Windows.GridEX.AggregateFunction.Sum))
            importeQmB = CDbl(Me.Grid.GetTotal(Me.Grid.Columns("DclrdBQm"), Janus.Windows.GridEX.AggregateFunction.Sum))
            importeHlT = CDbl(Me.Grid.GetTotal(Me.Grid.Columns("DclrdTHl"), Janus.Windows.GridEX.AggregateFunction.Sum))
            importeHlB = CDbl(Me.Grid.GetTotal(Me.Grid.Columns("DclrdBHl"), Janus.Windows.GridEX.AggregateFunction.Sum))

            maxT = CDbl(Me.Grid.GetTotal(Me.Grid.Columns("MaxT"), Janus.Windows.GridEX.AggregateFunction.Sum))
            maxB = CDbl(Me.Grid.GetTotal(Me.Grid.Columns("MaxB"), Janus.Windows.GridEX.AggregateFunction.Sum))

            superficieHaT = CDbl(Me.Grid.GetTotal(Me.Grid.Columns("SuperficieHaT"), Janus.Windows.GridEX.AggregateFunction.Sum))
            superficieHaB = CDbl(Me.Grid.GetTotal(Me.Grid.Columns("SuperficieHaB"), Janus.Windows.GridEX.AggregateFunction.Sum))
        End If


        Me.nbxDeclaradoT.Value = importeKgT
        Me.nbxDeclaradoB.Value = importeKgB
        Me.nbxDeclaradoTQm.Value = importeQmT
        Me.nbxDeclaradoBQm.Value = importeQmB
        Me.nbxDeclaradoTHl.Value = importeHlT
        Me.nbxDeclaradoBHl.Value = importeHlB

        Me.nbxMaxT.Value = maxT
        Me.nbxMaxB.Value = maxB

        ' Each combined total is T plus B, read back from the boxes just set.
        Me.nbxKgTotal.Value = Me.nbxDeclaradoT.Value + Me.nbxDeclaradoB.Value
        Me.nbxQmTotal.Value = Me.nbxDeclaradoTQm.Value + Me.nbxDeclaradoBQm.Value
        Me.nbxHlTotal.Value = Me.nbxDeclaradoTHl.Value + Me.nbxDeclaradoBHl.Value

        Me.nbxTotalSuperficieHaT.Value = superficieHaT
        Me.nbxTotalSuperficieHaB.Value = superficieHaB

        ' Yield is kg / 100 / hectares, rounded to 2 decimals. Example: 12000 kg over 4 ha gives
        ' 12000 / 100 = 120, then 120 / 4 = 30. A zero surface yields 0 instead of dividing by
        ' zero.
        If Me.nbxTotalSuperficieHaT.Value <> 0 Then
            Me.nbxRendimientoT.Value = xRound(CDbl(Me.nbxDeclaradoT.Value / 100 / Me.nbxTotalSuperficieHaT.Value), 2)
        Else
            Me.nbxRendimientoT.Value = 0
        End If
        ' Same rule as the T yield, applied to the B columns.
        If Me.nbxTotalSuperficieHaB.Value <> 0 Then
            Me.nbxRendimientoB.Value = xRound(CDbl(Me.nbxDeclaradoB.Value / 100 / Me.nbxTotalSuperficieHaB.Value), 2)
        Else
            Me.nbxRendimientoB.Value = 0
        End If

    End Sub


    ''' <summary>
    ''' Limits supplier lookups to the market read at load.
    ''' </summary>
    Protected Overridable Sub advIDProveedor_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDProveedor.SetPredefinedFilter
        If Length(Me.mstrIDMercado) > 0 Then e.Filter.Add("IDMercado", FilterOperator.Equal, Me.mstrIDMercado, FilterType.String)
    End Sub


    Protected Overridable Sub BdgCIDeclarado_SetReportSelectionCriteria(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportSelectionCriteriaEventArgs) Handles Me.SetReportSelectionCriteria
        ' Every report needs a vintage; without one the launch is cancelled and the user is told.
        If Length(Me.cbxVendimia.Value) = 0 Then
            e.Cancel = True
            ExpertisApp.GenerateMessage("Debe indicar al menos la Vendimia.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        Else
            e.Filter.Add("Vendimia", FilterOperator.Equal, Me.cbxVendimia.Value)
            ' Report BDG101 gets only the vintage. Other reports also get supplier, cartillista
            ' and type filters, each one added only when filled in.
            If e.Alias <> cnRPT_ANEXO_III Then
                If Length(Me.advIDProveedor.Text) > 0 Then e.Filter.Add("IDProveedor", FilterOperator.Equal, Me.advIDProveedor.Text, FilterType.String)
                If Length(Me.advIDCartillista.Text) > 0 Then e.Filter.Add("IDCartillista", FilterOperator.Equal, Me.advIDCartillista.Text, FilterType.String)
                If Length(Me.CmbTipoCartillista.Value) > 0 Then e.Filter.Add("TipoCartillista", FilterOperator.Equal, Me.CmbTipoCartillista.Value)
            End If
        End If
    End Sub
End Class
