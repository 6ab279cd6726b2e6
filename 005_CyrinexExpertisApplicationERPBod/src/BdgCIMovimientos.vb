' A query form over a grid of operation, article, lot and wine rows. On load it fills the grid
' columns and filter combos with enum values and adds row actions that open related forms for the
' current grid row. When a query runs, QueryExecuting turns each filter control into a condition.
' The Merma and AcumulaCoste selectors start at NotDefined and are set back to it when the filter
' is cleared. While a tri-state selector is NotDefined, its condition is left out of the query.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class BdgCIMovimientos
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub BdgCIMovimientos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadEnums()
        LoadGridActions()
    End Sub

    Private Sub LoadEnums()
        ' The origin and destination grid columns and their filter combos all take their values
        ' from the same TipoDeposito enum, so both sides offer one set of deposit types.
        EnumData.PopulateValueList(GetType(Business.Bodega.TipoDeposito), Grid.Columns("TipoOrigen"))
        EnumData.PopulateValueList(GetType(Business.Bodega.TipoDeposito), Grid.Columns("TipoDestino"))

        Dim ed As EnumData = New EnumData(GetType(Business.Bodega.TipoDeposito))
        FwiTipoOrigen.DataSource = ed
        FwiTipoDestino.DataSource = ed

        fwiDestino.DataSource = New EnumData("enumBoolean")

        fwiMerma.DataSource = New EnumData("enumBoolean")
        ' NotDefined means "no preference", so no Merma condition is added until the user picks
        ' Yes or No.
        fwiMerma.Value = Business.BusinessEnum.enumBoolean.NotDefined

        fwiAcumulaCoste.DataSource = New EnumData("enumBoolean")
        fwiAcumulaCoste.Value = Business.BusinessEnum.enumBoolean.NotDefined

        cbxActivo.DataSource = New EnumData("enumBoolean")
    End Sub

    Private Sub LoadGridActions()
        ' Each action reads the grid's current row through Grid.GetValue, so it acts on whichever
        ' row is selected when invoked.
        Grid.Actions.Add("Abrir Operación", New ActionProcedure(AddressOf AccionAbrirOperacion))
        Grid.Actions.Add("Abrir Trazabilidad", New ActionProcedure(AddressOf AccionAbrirTrazabilidad), ExpertisApp.GetIcon("xConsultaMovim.ico", Nothing))
        Grid.AddSeparator()
        Grid.Actions.Add("Ver Coste del Vino Detallado", New ActionProcedure(AddressOf AccionAbrirDesglose), ExpertisApp.GetIcon("data_replace.ico", Nothing))
    End Sub

    Private Sub AccionAbrirOperacion()
        ' A row without an operation number opens nothing. Closing an already open instance first
        ' makes the form reopen filtered to this row's operation.
        If Not IsDBNull(Grid.GetValue("NOperacion")) Then
            If ExpertisApp.IsFormOpen("BDGOPERCN") Then
                ExpertisApp.CloseForm("BDGOPERCN")
            End If
            ExpertisApp.OpenForm("BDGOPERCN", New Engine.StringFilterItem("NOperacion", Grid.GetValue("NOperacion")), Nothing, Nothing)
        End If
    End Sub

    Private Sub AccionAbrirTrazabilidad()
        ' The keys passed to AbrirConsultaTrazabilidad are IDArticulo, Lote and Producto = True,
        ' plus IDVinos when the row has a wine.
        Dim oHashTable As New Hashtable
        oHashTable.Add("IDArticulo", Grid.GetValue("IDArticulo"))
        oHashTable.Add("Lote", Grid.GetValue("Lote"))
        oHashTable.Add("Producto", True)
        ' IDVino is added only if it is not Nothing, not DBNull and not Guid.Empty. A row without
        ' a wine still opens traceability by article and lot alone.
        If Not Grid.GetValue("IDVino") Is Nothing AndAlso _
            Not IsDBNull(Grid.GetValue("IDVino")) AndAlso _
            Not Grid.GetValue("IDVino").Equals(System.Guid.Empty) Then

            oHashTable.Add("IDVinos", New Guid() {Grid.GetValue("IDVino")})

        End If

        General.AbrirConsultaTrazabilidad(oHashTable)
    End Sub

    Private Sub AccionAbrirDesglose()
        ' DBNull.ToString gives an empty string, so a row with a null IDVino skips the cost
        ' breakdown.
        If Length(Grid.GetValue("IDVino").ToString) > 0 Then
            If ExpertisApp.IsFormOpen("BDGCOSTE") Then
                ExpertisApp.CloseForm("BDGCOSTE")
            End If
            ExpertisApp.OpenForm("BDGCOSTE", New Engine.GuidFilterItem("IDVino", FilterOperator.Equal, Grid.GetValue("IDVino")), Nothing, Nothing)
        End If
    End Sub

#Region "Metodos de Base"

    ''' <summary>
    ''' After the base clear, Merma and AcumulaCoste are set back to NotDefined, so the next query
    ''' adds no condition for them.
    ''' </summary>
    Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
        MyBase.OnFilterClearing(e)
        fwiMerma.Value = Business.BusinessEnum.enumBoolean.NotDefined
        fwiAcumulaCoste.Value = Business.BusinessEnum.enumBoolean.NotDefined
    End Sub

#End Region

#Region "Creación de filtro"

    Private Sub FwBdgCIMovimientos_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting

        ' The operation number and date pairs form inclusive ranges, with the D control as the
        ' lower bound and the H control as the upper bound.
        e.Filter.Add("NOperacion", FilterOperator.GreaterThanOrEqual, Me.FwiNOperacionD.Text)
        e.Filter.Add("NOperacion", FilterOperator.LessThanOrEqual, Me.FwiNOperacionH.Text)

        e.Filter.Add("IDTipoOperacion", FilterOperator.Equal, Me.advIDTipoOperacion.Text, FilterType.String)

        e.Filter.Add("Fecha", FilterOperator.GreaterThanOrEqual, Me.FwiFechaD.Text, FilterType.DateTime)
        e.Filter.Add("Fecha", FilterOperator.LessThanOrEqual, Me.FwiFechaH.Text, FilterType.DateTime)

        e.Filter.Add("IDNave", FilterOperator.Equal, Me.cbxIDNave.Value, FilterType.String)

        e.Filter.Add("TipoOrigen", FilterOperator.Equal, Me.FwiTipoOrigen.Value, FilterType.Numeric)
        e.Filter.Add("TipoDestino", FilterOperator.Equal, Me.FwiTipoDestino.Value, FilterType.Numeric)

        e.Filter.Add("IDDeposito", FilterOperator.Equal, Me.fwiIDDeposito.Text, FilterType.String)

        ' Destino becomes a boolean condition only when Yes or No is chosen.
        If Me.fwiDestino.Value <> enumBoolean.NotDefined Then
            e.Filter.Add("Destino", FilterOperator.Equal, Me.fwiDestino.Value, FilterType.Boolean)
        End If

        ' A single Jaulon value matches rows whose JaulonDesde to JaulonHasta range contains it.
        ' For example, entering 15 matches a row with range 10 to 20 but not one with 16 to 20.
        e.Filter.Add("JaulonDesde", FilterOperator.LessThanOrEqual, Me.txtJaulon.Text)
        e.Filter.Add("JaulonHasta", FilterOperator.GreaterThanOrEqual, Me.txtJaulon.Text)

        e.Filter.Add("IdArticulo", FilterOperator.Equal, Me.advIDArticulo.Text, FilterType.String)
        e.Filter.Add("Lote", FilterOperator.Equal, Me.txtLote.Text)
        e.Filter.Add("IDEstadoVino", FilterOperator.Equal, Me.advIDEstadoVino.Text, FilterType.String)

        e.Filter.Add("IdTipo", FilterOperator.Equal, Me.AdvTipo.Text, FilterType.String)
        e.Filter.Add("IdFamilia", FilterOperator.Equal, Me.AdvFamilia.Text, FilterType.String)
        e.Filter.Add("IdSubFamilia", FilterOperator.Equal, Me.advSubFamilia.Text, FilterType.String)

        e.Filter.Add("IDEstado", FilterOperator.Equal, Me.cbxEstado.Value, FilterType.String)

        ' Nz turns a null combo value into NotDefined before the comparison, so an empty Activo
        ' selector adds no condition.
        If Nz(Me.cbxActivo.Value, enumBoolean.NotDefined) <> enumBoolean.NotDefined Then
            e.Filter.Add("Activo", FilterOperator.Equal, Me.cbxActivo.Value, FilterType.Boolean)
        End If

        e.Filter.Add("IDAnada", FilterOperator.Equal, Me.advAnada.Text, FilterType.String)
        e.Filter.Add("IDColorVino", FilterOperator.Equal, Me.advColor.Text, FilterType.String)
        e.Filter.Add("IDMarcaComercial", FilterOperator.Equal, Me.advMarca.Text, FilterType.String)
        e.Filter.Add("IDCategoriaVino", FilterOperator.Equal, Me.advCategoria.Text, FilterType.String)
        e.Filter.Add("IDFormato", FilterOperator.Equal, Me.advFormato.Text, FilterType.String)
        e.Filter.Add("IDEmpresa", FilterOperator.Equal, Me.advEmpresa.Text, FilterType.String)

        ' Yes maps to Merma <> 0 and No maps to Merma = 0. NotDefined matches neither branch, so
        ' no Merma condition is added.
        If Me.fwiMerma.Value = enumBoolean.Yes Then
            e.Filter.Add("Merma", FilterOperator.NotEqual, 0, FilterType.Boolean)
        End If
        If Me.fwiMerma.Value = enumBoolean.No Then
            e.Filter.Add("Merma", FilterOperator.Equal, 0, FilterType.Boolean)
        End If

        e.Filter.Add("IDTipoMermaVino", FilterOperator.Equal, Me.AdvTipoMerma.Value)

        ' AcumulaCoste uses the same Yes / No / NotDefined mapping as Merma.
        If Me.fwiAcumulaCoste.Value = enumBoolean.Yes Then
            e.Filter.Add("AcumulaCoste", FilterOperator.NotEqual, 0, FilterType.Boolean)
        End If
        If Me.fwiAcumulaCoste.Value = enumBoolean.No Then
            e.Filter.Add("AcumulaCoste", FilterOperator.Equal, 0, FilterType.Boolean)
        End If
    End Sub

    ''' <summary>
    ''' An upper date entered without a time would stop the LessThanOrEqual bound at midnight.
    ''' Moving it to 23:59:59 of the same day includes that whole day. A value that already has a
    ''' time is left unchanged.
    ''' </summary>
    Private Sub FwiFechaH_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles FwiFechaH.Validated
        If Length(FwiFechaH.Text) > 0 AndAlso Hour(FwiFechaH.Text) = 0 AndAlso Minute(FwiFechaH.Text) = 0 AndAlso Second(FwiFechaH.Text) = 0 Then
            FwiFechaH.Text = New Date(Year(FwiFechaH.Text), Month(FwiFechaH.Text), DateAndTime.Day(FwiFechaH.Text), 23, 59, 59)
        End If
    End Sub

    ''' <summary>
    ''' When a type is chosen, the family lookup lists only families of that type.
    ''' </summary>
    Private Sub AdvFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles AdvFamilia.SetPredefinedFilter
        If Length(AdvTipo.Text) > 0 Then
            e.Filter.Add("IdTipo", FilterOperator.Equal, AdvTipo.Text)
        End If
    End Sub

    ''' <summary>
    ''' The subfamily lookup is narrowed by type and by family, each only when that field has a
    ''' value. This keeps the choices consistent with the levels above.
    ''' </summary>
    Private Sub AdvSubFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles advSubFamilia.SetPredefinedFilter
        If Length(AdvTipo.Text) > 0 Then
            e.Filter.Add("IdTipo", FilterOperator.Equal, AdvTipo.Text)
        End If
        If Length(AdvFamilia.Text) > 0 Then
            e.Filter.Add("IdFamilia", FilterOperator.Equal, AdvFamilia.Text)
        End If
    End Sub
#End Region
End Class
