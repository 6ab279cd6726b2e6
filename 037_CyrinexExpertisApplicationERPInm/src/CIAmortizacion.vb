' Backs a query form over amortization records, one row per element, month and year. On load it
' registers a grid action, fills the combos and sets default filter values. When the filter is
' cleared it restores the alta combo and both years. Before each query it turns the control values
' into filter items.
Option Compare Text
Imports Cyrinex.Expertis.Engine.DAConstants
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BR
Imports Cyrinex.Expertis.Application.ERP.GlobalActions
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessEngineAdmin
Public Class CIAmortizacion

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region


    ''' <summary>
    ''' The one month table is bound to both the from and to combos, so both list months 1 to 12
    ''' with text from NumberToString.MesTexto. Both years start at the current year.
    ''' </summary>
    Private Sub LoadEnums()
        Me.CmbAlta.DataSource = EnumData.EnumView("enumBoolean")
        Me.CmbAlta.Value = 2

        Dim dt As DataTable = New DataTable()
        dt.Columns.Add("Text", GetType(String))
        dt.Columns.Add("Value", GetType(Integer))
        For i As Integer = 1 To 12
            Dim dr As DataRow = dt.NewRow()
            dr("Text") = NumberToString.MesTexto(i)
            dr("Value") = i
            dt.Rows.Add(dr)
        Next
        Me.CmbMesDesde.DataSource = dt
        Me.CmbMesHasta.DataSource = dt
        Me.NtbAñoDesde.Value = Today.Date.Year
        Me.NtbAñoHasta.Value = Today.Date.Year
    End Sub

    ''' <summary>
    ''' The grid action opens the MELAMORT form, filtered to the IDElemento of the current grid row.
    ''' </summary>
    Private Sub LoadGridActions()
        Grid.Actions.Add("Abrir Elemento Amortizable", New ActionProcedure(AddressOf Me.AccionAbrirElementoAmortizable), ExpertisApp.GetIcon("xElementosAmort.ico", Nothing))
    End Sub

    Private Sub AccionAbrirElementoAmortizable()
        ExpertisApp.OpenForm("MELAMORT", New Cyrinex.Expertis.Engine.FilterItem("IDElemento", FilterOperator.Equal, Grid.GetValue("IDElemento")), Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Resets only the alta combo and the two years. The month combos keep their current selection.
    ''' </summary>
    Private Sub LimpiarFiltros()
        Me.CmbAlta.Value = 2
        Me.NtbAñoDesde.Value = Today.Date.Year
        Me.NtbAñoHasta.Value = Today.Date.Year
    End Sub

    ''' <summary>
    ''' LoadEnums binds the combos' data sources before LimpiarFiltros assigns values to them.
    ''' </summary>
    Private Sub CIAmortizacion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadGridActions()
        LoadEnums()
        LimpiarFiltros()
    End Sub

    Private Sub CIAmortizacion_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        LimpiarFiltros()
    End Sub

    ''' <summary>
    ''' Month and year bounds go in as separate conditions, not as one continuous period. For
    ''' example, from month 11 to month 2 gives Mes &gt;= 11 and Mes &lt;= 2, which no row can
    ''' match.
    ''' </summary>
    Private Sub CIAmortizacion_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        '--> IDElemento
        e.Filter.Add("IDElemento", FilterOperator.Equal, Me.AdvIDElemento.Text, FilterType.String)
        '--> DescElemento
        If Length(Me.TxtDescElemento.Text) > 0 Then
            ' Only the description is checked for length first. It is added as a LikeFilterItem
            ' rather than an equality test.
            e.Filter.Add(New LikeFilterItem("DescElemento", Me.TxtDescElemento.Text))
        End If
        '--> IDActivo
        e.Filter.Add("IDActivo", FilterOperator.Equal, Me.AdvActivo.Text, FilterType.String)
        '--> IDInmovilizado
        e.Filter.Add("IDInmovilizado", FilterOperator.Equal, Me.AdvInmovilizado.Text, FilterType.String)
        '--> IDGrupoAmortiz
        e.Filter.Add("IDGrupoAmortiz", FilterOperator.Equal, Me.AdvGrupoAmortizacion.Text, FilterType.String)
        '--> IDTipoAmortizacion
        e.Filter.Add("IDTipoAmortizacion", FilterOperator.Equal, Me.AdvTipoAmortizacion.Text, FilterType.String)
        '--> Mes Desde
        e.Filter.Add("Mes", FilterOperator.GreaterThanOrEqual, Me.CmbMesDesde.Value, FilterType.Numeric)
        '--> Año Desde
        e.Filter.Add("Año", FilterOperator.GreaterThanOrEqual, Me.NtbAñoDesde.Value, FilterType.Numeric)
        '--> Mes Hasta
        e.Filter.Add("Mes", FilterOperator.LessThanOrEqual, Me.CmbMesHasta.Value, FilterType.Numeric)
        '--> Año Hasta
        e.Filter.Add("Año", FilterOperator.LessThanOrEqual, Me.NtbAñoHasta.Value, FilterType.Numeric)
        '--> Baja
        If Me.CmbAlta.Value <> CType(2, enumBoolean) Then
            ' Value 2 adds no Baja condition, value 1 keeps rows with Baja False, and any other
            ' value keeps rows with Baja True.
            If Me.CmbAlta.Value = CType(1, enumBoolean) Then
                e.Filter.Add("Baja", FilterOperator.Equal, False, FilterType.Boolean)
            Else
                e.Filter.Add("Baja", FilterOperator.Equal, True, FilterType.Boolean)
            End If
        End If

    End Sub

End Class
