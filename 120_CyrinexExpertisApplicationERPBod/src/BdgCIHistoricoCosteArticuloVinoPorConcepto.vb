' A query form over wine-article cost history, broken down by cost concept. On load it fills the
' combo boxes and enum value lists and registers three grid row actions. When the base form runs
' its query, the QueryExecuting handler turns the filter controls into column conditions. The "to"
' calculation date is moved to 23:59:59 whenever it holds a bare date, so the upper bound covers
' that whole day. Each row action reads the current grid row, closes the target form if it is
' open, and reopens it filtered or seeded with that row's values.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Business

Public Class BdgCIHistoricoCosteArticuloVinoPorConcepto
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    ''' <summary>
    ''' Both loaders are overridable, so a derived form can replace the combo sources or the action
    ''' list without touching this handler.
    ''' </summary>
    Protected Overridable Sub BdgCIHistoricoCosteArticuloVinoPorConcepto_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadEnums()
        Me.LoadGridActions()
    End Sub

#Region "Métodos de Carga"
    Protected Overridable Sub LoadEnums()
        ' The combo and the grid's TipoDeposito column use the same enum, so the stored number
        ' shows as its enum text and matches the Numeric filter on that column.
        Me.CmbTipoDeposito.DataSource = New Engine.UI.EnumData(GetType(Business.Bodega.TipoDeposito))
        Me.cbxActivo.DataSource = New Engine.UI.EnumData("enumBoolean")
        UI.EnumData.PopulateValueList(GetType(Business.Bodega.TipoDeposito), Me.Grid.Columns("TipoDeposito"))
        Dim oProp As New Business.Bodega.BdgHistoricoCosteArticulo
        ' The concept list comes from ExecuteTask with no argument, and the whole DataTable
        ' becomes the combo source; its Value later filters IDConceptoCoste.
        Dim dt As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Business.Bodega.BdgHistoricoCosteArticulo.GetBdgMaestroConceptoCoste, Nothing)

        Me.cbxConceptoCoste.DataSource = dt


    End Sub
    Protected Overridable Sub LoadGridActions()
        ' Each label is bound to one Accion handler, and that handler reads the row currently
        ' selected in the grid.
        Me.Grid.Actions.Add("Abrir Artículo", AddressOf AccionAbrirArticulo, ExpertisApp.GetIcon("xArticulos.ico", Nothing))
        Me.Grid.Actions.Add("Abrir Trazabilidad", AddressOf AccionAbrirTrazabilidad, ExpertisApp.GetIcon("xConsultaMovim.ico", Nothing))
        Me.Grid.Actions.Add("Abrir Coste del Vino Detallado", AddressOf AccionAbrirDesgloseCoste, ExpertisApp.GetIcon("drink_red.ico", Nothing))
    End Sub
#End Region
#Region " Manejo de Eventos "
    ' ************************************************************************************************
    ' Fecha de creacion: martes, 19 de febrero de 2008
    ' Descripción:       Gestiona el evento QueryExecuting. Este evento permite realizar operaciones
    '                    sobre la interface que se van a mostrar en pantalla
    ' Parámetros:        Parametros del evento
    ' Valor de retorno:  Ninguno
    ' Notas:             Realiza una carga básica de la interface (grid)
    ' ************************************************************************************************
    Protected Overridable Sub BdgCIHistoricoCosteArticuloVinoPorConceptoo_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' Both date bounds are inclusive; the upper one has usually been pushed to the end of its
        ' day by the validation handler below.
        e.Filter.Add("FechaCalculo", Engine.FilterOperator.GreaterThanOrEqual, Me.cbxFechaCalculoDesde.Value)
        e.Filter.Add("FechaCalculo", Engine.FilterOperator.LessThanOrEqual, Me.cbxFechaCalculoHasta.Value)
        e.Filter.Add("IDConceptoCoste", FilterOperator.Equal, Me.cbxConceptoCoste.Value, FilterType.String)
        ' The depot range is sent as string values, so it orders as text: "10" falls between "1"
        ' and "9".
        e.Filter.Add("IDDeposito", FilterOperator.GreaterThanOrEqual, Me.CmbDepositoDesde.Value, FilterType.String)
        e.Filter.Add("IDDeposito", FilterOperator.LessThanOrEqual, Me.CmbDepositoHasta.Value, FilterType.String)
        e.Filter.Add("TipoDeposito", FilterOperator.Equal, Me.CmbTipoDeposito.Value, FilterType.Numeric)
        e.Filter.Add("IDNave", FilterOperator.Equal, Me.CmbNave.Value, FilterType.String)
        ' The advanced search controls contribute their Text rather than a Value, so the typed
        ' code is what gets filtered.
        e.Filter.Add("IDArticuloVino", FilterOperator.Equal, Me.AdvIDArticulo.Text, FilterType.String)
        e.Filter.Add("Lote", FilterOperator.Equal, Me.txtLote.Text, FilterType.String)
        e.Filter.Add("IDAlmacen", FilterOperator.Equal, Me.advIDAlmacen.Text, FilterType.String)
        e.Filter.Add("IdTipo", FilterOperator.Equal, Me.AdvTipo.Text, FilterType.String)
        e.Filter.Add("IdFamilia", FilterOperator.Equal, Me.AdvFamilia.Text, FilterType.String)
        e.Filter.Add("IdSubFamilia", FilterOperator.Equal, Me.advSubFamilia.Text, FilterType.String)
        e.Filter.Add("IDEstado", FilterOperator.Equal, Me.cbxEstado.Value, FilterType.String)

        ' Nz maps Nothing to NotSelected, so both an empty combo and an explicit "not selected"
        ' leave Activo unfiltered; any other choice filters as an Integer.
        If Not Nz(Me.cbxActivo.Value, BusinessEnum.enumBoolean.NotSelected) = BusinessEnum.enumBoolean.NotSelected Then
            e.Filter.Add("Activo", FilterOperator.Equal, Me.cbxActivo.Value, FilterType.Integer)
        End If


        ' Act Ámbito
        e.Filter.Add("IDAnada", FilterOperator.Equal, Me.advAnada.Text, FilterType.String)
        e.Filter.Add("IDColorVino", FilterOperator.Equal, Me.advColor.Text, FilterType.String)
        e.Filter.Add("IDMarcaComercial", FilterOperator.Equal, Me.advMarca.Text, FilterType.String)
        e.Filter.Add("IDCategoriaVino", FilterOperator.Equal, Me.advCategoria.Text, FilterType.String)
        e.Filter.Add("IDFormato", FilterOperator.Equal, Me.advFormato.Text, FilterType.String)
        e.Filter.Add("IDEmpresa", FilterOperator.Equal, Me.advEmpresa.Text, FilterType.String)

    End Sub

#End Region

#Region " Manejo de Eventos Validaciones  "
    ' ************************************************************************************************
    ' Fecha de creacion: sabado, 17 de mayo de 2008
    ' Descripción:       controlar que el filtro no se extienda a días diferentes v.8.01 m484 
    ' Parámetros:        Parametros del evento
    ' Valor de retorno:  Ninguno
    ' Notas:             
    ' ************************************************************************************************
    Protected Overridable Sub cbxFechaCalculoHasta_ValueChanged_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxFechaCalculoHasta.ValueChanged, cbxFechaCalculoHasta.Validated
        ' This applies only when a value exists and its time is exactly midnight. For example,
        ' 17/05 00:00:00 becomes 17/05 23:59:59, so rows calculated later that day still pass the
        ' <= filter. Setting Value raises ValueChanged again, but the time is no longer midnight,
        ' so the handler stops there.
        If Length(cbxFechaCalculoHasta.Value) > 0 AndAlso _
        CDate(cbxFechaCalculoHasta.Value).Hour = 0 AndAlso _
        CDate(cbxFechaCalculoHasta.Value).Minute = 0 AndAlso _
        CDate(cbxFechaCalculoHasta.Value).Second = 0 Then cbxFechaCalculoHasta.Value = New Date(CDate(cbxFechaCalculoHasta.Value).Year, CDate(cbxFechaCalculoHasta.Value).Month, CDate(cbxFechaCalculoHasta.Value).Day, 23, 59, 59)
    End Sub
#End Region

#Region " Acciones "

    Protected Overridable Sub AccionAbrirArticulo()
        ' Apertura de Mantenimiento de Articulo
        Dim Name As String = "MARTICULO"
        ' Closing an open instance first means the article form always reopens with this row's
        ' filter.
        If ExpertisApp.IsFormOpen(Name) Then ExpertisApp.CloseForm(Name)
        ' The row's IDArticuloVino is passed as the article form's IDArticulo key.
        ExpertisApp.OpenForm(Name, New Cyrinex.Expertis.Engine.StringFilterItem("IDArticulo", Me.Grid.GetValue("IDArticuloVino")), Nothing, Nothing)
    End Sub

    Protected Overridable Sub AccionAbrirTrazabilidad()
        ' Apertura de Consulta de Trazabilidad por Production
        Dim oData As New Collections.Hashtable
        With Me.Grid
            oData.Add("IDArticulo", .GetValue("IDArticuloVino"))
            oData.Add("Lote", .GetValue("Lote"))
            oData.Add("Producto", True)
            ' IDVinos is added only for a real wine id (not Nothing, not DBNull, not Guid.Empty),
            ' wrapped in a one-element array.
            If Not .GetValue("IDVino") Is Nothing AndAlso Not IsDBNull(.GetValue("IDVino")) AndAlso Not .GetValue("IDVino").Equals(Guid.Empty) Then oData.Add("IDVinos", New Guid() {CType(.GetValue("IDVino"), Guid)})

            Dim Name As String = "BDGCITR"
            If ExpertisApp.IsFormOpen(Name) Then ExpertisApp.CloseForm(Name)
            ExpertisApp.OpenForm(Name, Nothing, oData, Nothing)
        End With
    End Sub

    Protected Overridable Sub AccionAbrirDesgloseCoste()
        With Me.Grid
            Dim oValues As Hashtable = New Hashtable
            ' FechaHasta is passed only when the row has a calculation date, so the breakdown
            ' stops at that date.
            If Length(.GetValue("FechaCalculo")) > 0 Then oValues.Add("FechaHasta", .GetValue("FechaCalculo"))
            Dim Name As String = "BDGCOSTE"
            If ExpertisApp.IsFormOpen(Name) Then ExpertisApp.CloseForm(Name)
            ' The detailed cost form is filtered by the row's IDVino, with the optional FechaHasta
            ' carried in oValues.
            ExpertisApp.OpenForm(Name, New Cyrinex.Expertis.Engine.GuidFilterItem("IDVino", Cyrinex.Expertis.Engine.FilterOperator.Equal, Me.Grid.GetValue("IDVino")), oValues, Nothing)
        End With
    End Sub

#End Region

End Class
