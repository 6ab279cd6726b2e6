' Query form that lists sold items on delivery notes and filters them by item, customer,
' delivery-note number and date ranges, tracking number, lot and control code. On load, the two
' yes/no combos get their list data and are then set to NoDefinido, and the grid gets two actions
' that open the selected row's delivery note or customer. Each time the query runs, QueryExecuting
' builds the filter from the current control values. The tracking-number validator keeps
' non-numeric text out of that control so the query can convert it to a number.
Option Compare Text

#Region "Imports"

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business

#End Region

Public Class CISeguimientoArticulosVenta

#Region "Constructor"

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

#Region "Private functions"

#Region "Load"

    ''' <summary>
    ''' LoadEnum must run before InitFilterCriteria, because each combo's value is set only after
    ''' its data source has been assigned.
    ''' </summary>
    Private Sub CISeguimientoArticulosVenta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        LoadEnum()
        InitFilterCriteria()
        LoadGridActions()

    End Sub

    Private Sub LoadEnum()

        FwIFacturable.DataSource = New EnumData("enumBoolean")
        cmbEmpresaGrupo.DataSource = New EnumData("enumboolean")

    End Sub

    Private Sub InitFilterCriteria()

        ' NoDefinido means "do not filter": QueryExecuting adds the Facturable and EmpresaGrupo
        ' conditions only when a combo holds another value.
        FwIFacturable.Value = Business.BusinessEnum.enumBoolean.NoDefinido
        cmbEmpresaGrupo.Value = Business.BusinessEnum.enumBoolean.NoDefinido

    End Sub

    Private Sub LoadGridActions()

        ' Each action reads its key from the grid's current row when it is clicked.
        Grid.Actions.Add("Ver Albarán", AddressOf Me.VerAlbaran, ExpertisApp.GetIcon("xAlbaranesVenta.ico", Nothing))
        Grid.Actions.Add("Ver Cliente", AddressOf Me.VerCliente, ExpertisApp.GetIcon("Clientes.ico", Nothing))

    End Sub

    Private Sub VerAlbaran()

        ' Opens the MALB form restricted to the selected row's delivery note.
        ExpertisApp.OpenForm("MALB", New NumberFilterItem("IdAlbaran", FilterOperator.Equal, Grid.Value("IdAlbaran")))

    End Sub

    Private Sub VerCliente()

        ExpertisApp.OpenForm("MCLIENTE", New StringFilterItem("IDCliente", FilterOperator.Equal, Grid.Value("IDCliente")))

    End Sub

#End Region

#End Region

#Region "Events"

    Private Sub CISeguimientoArticulosVenta_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' The Desde/Hasta pairs form inclusive ranges, so "A" to "C" keeps IdArticulo values from
        ' "A" through "C".
        e.Filter.Add("IdArticulo", FilterOperator.GreaterThanOrEqual, fwiArticuloDesde.Text, FilterType.String)
        e.Filter.Add("IdArticulo", FilterOperator.LessThanOrEqual, fwiArticuloHasta.Text, FilterType.String)

        ' The description adds a LIKE condition only when some text was typed.
        If fwiDescArticulo.TextLength > 0 Then
            e.Filter.Add(New LikeFilterItem("DescArticulo", fwiDescArticulo.Text))
        End If

        e.Filter.Add("IDObra", FilterOperator.Equal, FwIIdObra.Value)
        e.Filter.Add("IdFamilia", FilterOperator.Equal, FwiFamilia.Text, FilterType.String)
        e.Filter.Add("IDTipo", FilterOperator.Equal, fwiTipo.Text, FilterType.String)
        e.Filter.Add("IdCliente", FilterOperator.Equal, fwiCliente.Text, FilterType.String)
        e.Filter.Add("IDAlbaran", FilterOperator.GreaterThanOrEqual, fwiAlbaranDesde.Value)
        e.Filter.Add("IDAlbaran", FilterOperator.LessThanOrEqual, fwiAlbaranHasta.Value)

        If FwIFacturable.Value <> Business.BusinessEnum.enumBoolean.NoDefinido Then
            e.Filter.Add("Facturable", FilterOperator.Equal, FwIFacturable.Value, FilterType.Numeric)
        End If

        e.Filter.Add("IDTrabajo", FilterOperator.Equal, FwIIDTrabajo.Value)
        e.Filter.Add("FechaAlbaran", FilterOperator.GreaterThanOrEqual, fwiFechaDesde.Value, FilterType.DateTime)
        e.Filter.Add("FechaAlbaran", FilterOperator.LessThanOrEqual, fwiFechaHasta.Value, FilterType.DateTime)
        e.Filter.Add("IDTipoAlbaran", FilterOperator.Equal, FwITipoAlbaran.Text, FilterType.String)

        If cmbEmpresaGrupo.Value <> Business.BusinessEnum.enumBoolean.NoDefinido Then
            e.Filter.Add("EmpresaGrupo", FilterOperator.Equal, cmbEmpresaGrupo.Value)
        End If

        ' The number matches rows whose NDesde..NHasta range contains it: 25 matches a row with
        ' NDesde 10 and NHasta 30, but not one with NDesde 30 and NHasta 40. The Double conversion
        ' depends on txtNSeguimiento_Validating having rejected non-numeric text.
        If [Global].Length(txtNSeguimiento.Text) > 0 Then
            e.Filter.Add("NDesde", FilterOperator.LessThanOrEqual, CType(txtNSeguimiento.Text, Double))
            e.Filter.Add("NHasta", FilterOperator.GreaterThanOrEqual, CType(txtNSeguimiento.Text, Double))
        End If

        If [Global].Length(TxtLote.Text) > 0 Then
            e.Filter.Add("Lote", FilterOperator.Equal, TxtLote.Text)
        End If

        If [Global].Length(TxtCodControl.Text) > 0 Then
            e.Filter.Add("NPallet", FilterOperator.Equal, TxtCodControl.Text)
        End If

    End Sub

    Private Sub txtNSeguimiento_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNSeguimiento.Validating

        ' Setting Cancel keeps focus in the field until its text is empty or numeric.
        If [Global].Length(txtNSeguimiento.Text) > 0 AndAlso Not IsNumeric(txtNSeguimiento.Text) Then

            ExpertisApp.GenerateMessage("El valor debe ser numérico.")
            e.Cancel = True

        End If

    End Sub

#End Region

End Class
