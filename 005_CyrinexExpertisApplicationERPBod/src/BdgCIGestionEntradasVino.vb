' Query form over wine-entry records: on each query it turns the From/To range fields, the
' receptor search box and two optional yes/no combos into grid filters. Three grid actions then
' act on the selected row: they open the entry form, reopen the supplier form, or start a
' traceability query. String comparisons in this class are case-insensitive because of Option
' Compare Text.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class BdgCIGestionEntradasVino

    ''' <summary>
    ''' Form key used both to test whether the supplier form is open and to open it.
    ''' </summary>
    Private Const CN_Proveedor As String = "MPROV"

    ''' <summary>
    ''' Each combo gets its own EnumData instance. Both start at NONE so that no pending-state
    ''' filter applies until the user picks a value.
    ''' </summary>
    Private Sub LoadEnums()

        Dim oEnum As EnumData
        oEnum = New EnumData("enumBoolean")

        Me.cmbAnalisisPendiente.DataSource = oEnum

        Me.cmbAnalisisPendiente.Value = enumBoolean.NONE

        oEnum = New EnumData("enumBoolean")

        Me.cmbDepositoPendiente.DataSource = oEnum

        Me.cmbDepositoPendiente.Value = enumBoolean.NONE

    End Sub

    Private Sub BdgCIGestionEntradasVino_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Grid.Actions.Add("Ver Entrada", New ActionProcedure(AddressOf Me.AccionVerEntrada))
        Me.Grid.Actions.Add("Ver Proveedor", New ActionProcedure(AddressOf Me.AccionVerProveedor))
        Me.Grid.Actions.Add("Abrir Trazabilidad", New ActionProcedure(AddressOf Me.AccionAbrirTrazabilidad))
        ' Fills the TipoPrecio column's value list from the TipoPrecioContrato enum so the grid
        ' shows names rather than raw codes.
        EnumData.PopulateValueList("TipoPrecioContrato", Grid.Columns("TipoPrecio"))

        LoadEnums()

    End Sub

    Private Sub BdgCIGestionEntradasVino_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' Each D/H field pair forms an inclusive range. For example, 100 and 200 keep entries 100
        ' through 200.
        e.Filter.Add("NEntrada", FilterOperator.GreaterThanOrEqual, FwiNEntradaD.Text, FilterType.Numeric)
        e.Filter.Add("NEntrada", FilterOperator.LessThanOrEqual, FwiNEntradaH.Text, FilterType.Numeric)

        e.Filter.Add("IDProveedor", FilterOperator.GreaterThanOrEqual, FwiIDProveedorD.Text, FilterType.String)
        e.Filter.Add("IDProveedor", FilterOperator.LessThanOrEqual, FwiIDProveedorH.Text, FilterType.String)

        e.Filter.Add("Fecha", FilterOperator.GreaterThanOrEqual, FwiFechaD.Text, FilterType.Date)
        e.Filter.Add("Fecha", FilterOperator.LessThanOrEqual, FwiFechaH.Text, FilterType.Date)

        e.Filter.Add("SYNOLORReceptor", FilterOperator.Equal, AdvSYNOLORReceptor.Text, FilterType.Numeric)

        ' NONE means "any"; only a chosen yes or no adds a Boolean filter.
        If Me.cmbDepositoPendiente.Value <> enumBoolean.NONE Then
            e.Filter.Add("DepositosPendiente", FilterOperator.Equal, Me.cmbDepositoPendiente.Value, FilterType.Boolean)
        End If

        If Me.cmbAnalisisPendiente.Value <> enumBoolean.NONE Then
            e.Filter.Add("AnalisisPendiente", FilterOperator.Equal, Me.cmbAnalisisPendiente.Value, FilterType.Boolean)
        End If

    End Sub

    ''' <summary>
    ''' Solo visualiza los códigos de tipo Transportista
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub advSYNOLORReceptor_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvSYNOLORReceptor.SetPredefinedFilter
        e.Filter.Add("TipoCodigo", enumTipoCodigoEMCS.Transportista)
    End Sub

    Private Sub AccionVerEntrada()

        Try
            Dim Entrada As Long

            ' A cell value that cannot convert to Long throws here. The catch then shows the
            ' message instead of opening the form.
            Entrada = CType(Me.Grid.Value("NEntrada"), Long)

            ExpertisApp.OpenForm("BDGENTVIN" _
                , New NumberFilterItem("NEntrada", FilterOperator.Equal, Entrada) _
                , Nothing, Nothing)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub


    Private Sub AccionVerProveedor()

        ' Nothing happens when the selected row has no supplier.
        If Length(Me.Grid.GetValue("IDProveedor")) = 0 Then Exit Sub

        ' Any open supplier form is closed first, so it reopens filtered to the newly selected
        ' supplier.
        If ExpertisApp.IsFormOpen(CN_Proveedor) Then
            ExpertisApp.CloseForm(CN_Proveedor)
        End If


        ExpertisApp.OpenForm(CN_Proveedor, New StringFilterItem("IDProveedor", Me.Grid.GetValue("IDProveedor")), Nothing, Nothing)

    End Sub

    Private Sub AccionAbrirTrazabilidad()

        Dim ht As New Hashtable
        ' The traceability query reads the entry number and the EntradaVino flag from these keys.
        ht.Add("NEntradaVino", Me.Grid.GetValue("NEntrada"))
        ht.Add("EntradaVino", True)
        General.AbrirConsultaTrazabilidad(ht)

    End Sub

End Class
