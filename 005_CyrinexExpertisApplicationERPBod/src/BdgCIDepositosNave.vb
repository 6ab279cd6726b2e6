' A query form that lists depósitos filtered by nave, an IDDeposito range and TipoDeposito, and
' shows enum names in its grid and combo. On load it fills the value lists, then each query adds
' the filter controls' values to the filter; a grid action opens the selected depósito.
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.UI

Public Class BdgCIDepositosNave

    Private Sub LoadGridActions()
        ' The action takes the IDDeposito of the grid's current row through AccionAbrirDeposito.
        Grid.Actions.Add("Abrir depósito", New ActionProcedure(AddressOf Me.AccionAbrirDeposito), ExpertisApp.GetIcon("xConfigFormula.ico", Nothing))
    End Sub

    Private Sub BdgCIDepositos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.LoasEnums()
        MyBase.RecordsState = Engine.UI.RecordsState.OldItem
    End Sub

    Private Sub AccionAbrirDeposito()
        ExpertisApp.OpenForm("BDGDEPOSITO", New StringFilterItem("IDDeposito", Grid.GetValue("IDDeposito")), Nothing, Nothing)
    End Sub

    Private Sub LoasEnums()
        Dim dep As New EnumData(GetType(TipoDeposito))
        cbxTipoDeposito.DataSource = dep
        ' The TipoDeposito enum feeds both the filter combo and this grid column, so both show the
        ' same names.
        EnumData.PopulateValueList(GetType(TipoDeposito), Grid.Columns("TipoDeposito"))
        EnumData.PopulateValueList("DiposicionBarrica", Grid.Columns("Disposicion"))
        EnumData.PopulateValueList("OrientacionBarrica", Grid.Columns("Orientacion"))
    End Sub

    Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
        MyBase.OnFilterClearing(e)
    End Sub

    Private Sub BdgCIDepositos_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        e.Filter.Add("IDNave", FilterOperator.Equal, Me.cbxIDNave.Value, FilterType.String)
        ' Desde and Hasta both bound IDDeposito as strings, so desde D01 hasta D05 keeps D01
        ' through D05.
        e.Filter.Add("IDDeposito", FilterOperator.GreaterThanOrEqual, Me.cbxIDDepositoDesde.Value, FilterType.String)
        e.Filter.Add("IDDeposito", FilterOperator.LessThanOrEqual, Me.cbxIDDepositoHasta.Value, FilterType.String)
        e.Filter.Add("TipoDeposito", FilterOperator.Equal, Me.cbxTipoDeposito.Value, FilterType.String)
    End Sub

End Class
