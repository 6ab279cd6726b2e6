' A query form for depreciable elements that builds its search filter from its criteria controls
' before each query and offers a grid action that opens the selected element. On load it sets Alta
' to all, preselects the VG state, empties the net-value box and registers the grid action.
' Clearing the filter restores the same defaults. The VG preselection happens only when CmbEstado
' already holds a non-empty DataView.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine

Public Class CIElementoAmortizable

    Private Sub LoadEnums()
        ' Alta
        Me.CmbAlta.DataSource = EnumData.EnumView("enumBoolean")
        ' Starting at all means QueryExecuting adds no Baja condition until the user picks a
        ' value.
        Me.CmbAlta.Value = enumBoolean.all
        ' Estado
        Dim dv As DataView = CType(Me.CmbEstado.DataSource, DataView)
        If Not dv Is Nothing AndAlso dv.Count > 0 Then
            ' The view is narrowed only to find the VG row, so its description can be shown as the
            ' combo text.
            dv.RowFilter = "IDEstado='VG'"
            If dv.Count > 0 Then
                Me.CmbEstado.Value = "VG"
                CType(Me.CmbEstado, Control).Text = CStr(dv(0).Item("DescEstado"))
            End If
            ' Removing the row filter restores the full list; without it the dropdown would offer
            ' only VG.
            dv.RowFilter = String.Empty
        End If
    End Sub


    Private Sub LoadForm()
        Me.NtbNetoMayor.Value = Nothing
        Me.NtbNetoMayor.Text = String.Empty
    End Sub

    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Elemento Amortizable", AddressOf Me.AccionAbrirElementoAmortizable, ExpertisApp.GetIcon("xElementosAmort.ico", Nothing))
    End Sub

    Private Sub AccionAbrirElementoAmortizable()
        ' Opens MELAMORT filtered to the IDElemento of the grid's current row.
        ExpertisApp.OpenForm("MELAMORT", New Cyrinex.Expertis.Engine.FilterItem("IDElemento", FilterOperator.Equal, Me.Grid.GetValue("IDElemento")), Nothing, Nothing)
    End Sub

    Private Sub CIElementoAmortizable_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skips data loading while the form is shown in the designer.
        If Not Me.DesignMode Then
            LoadEnums()
            LoadForm()
            LoadGridActions()
        End If
    End Sub

    Private Sub CIElementoAmortizable_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        Me.CmbAlta.Value = CInt(enumBoolean.all)
        Me.NtbNetoMayor.Value = Nothing
        Me.NtbNetoMayor.Text = String.Empty
        Me.ClbFechaMayor.TextBox.Clear()
        Me.ClbFechaMenor.TextBox.Clear()

        ' Repeats the VG preselection from LoadEnums, so a cleared filter matches the initial
        ' state.
        Dim dv As DataView = CType(Me.CmbEstado.DataSource, DataView)
        If Not dv Is Nothing AndAlso dv.Count > 0 Then
            dv.RowFilter = "IDEstado='VG'"
            If dv.Count > 0 Then
                Me.CmbEstado.Value = "VG"
                CType(Me.CmbEstado, Control).Text = CStr(dv(0).Item("DescEstado"))
            End If
            dv.RowFilter = String.Empty
        End If
    End Sub

    Private Sub CIElementoAmortizable_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting

        e.Filter.Add("IDElemento", FilterOperator.Equal, Me.AdvIDElemento.Text, FilterType.[String])
        ' ClbFechaMayor is the lower bound and ClbFechaMenor the upper bound, both inclusive. For
        ' example, 01/01 and 31/12 keep purchases made on either end date.
        e.Filter.Add("FechaCompra", FilterOperator.GreaterThanOrEqual, Me.ClbFechaMayor.Value, FilterType.DateTime)
        e.Filter.Add("FechaCompra", FilterOperator.LessThanOrEqual, Me.ClbFechaMenor.Value, FilterType.DateTime)
        ' Strictly greater than, so an element whose net value equals the entered amount is left
        ' out.
        e.Filter.Add("ValorNetoContableElementoA", FilterOperator.GreaterThan, Me.NtbNetoMayor.Value, FilterType.Numeric)

        ' The description is added as a like filter only when some text was entered.
        If Engine.Global.Length(Me.TxtDescElemento.Text) > 0 Then
            e.Filter.Add(New Engine.LikeFilterItem("DescElemento", Me.TxtDescElemento.Text))
        End If
        e.Filter.Add("IDInmovilizado", FilterOperator.Equal, Me.AdvInmovilizado.Text, FilterType.[String])
        e.Filter.Add("IDGrupoAmortizacion", FilterOperator.Equal, Me.AdvGrupoAmortizacion.Text, FilterType.[String])
        e.Filter.Add("IDCodigoAmortizacionContable", FilterOperator.Equal, Me.AdvTipoAmortizacion.Text, FilterType.[String])
        e.Filter.Add("IDActivo", FilterOperator.Equal, Me.AdvActivo.Text, FilterType.[String])
        e.Filter.Add("IdProveedor", FilterOperator.Equal, Me.AdvProveedor.Text, FilterType.[String])
        e.Filter.Add("IDFactura", FilterOperator.Equal, Me.AdvNFactura.Value, FilterType.Numeric)
        e.Filter.Add("IDEstado", FilterOperator.Equal, Me.CmbEstado.Value, FilterType.[String])

        ' Alta maps inversely onto Baja: True keeps rows with Baja False, any other value except
        ' all keeps rows with Baja True.
        If Me.CmbAlta.Value <> enumBoolean.all Then
            If Me.CmbAlta.Value = enumBoolean.True Then
                e.Filter.Add("Baja", FilterOperator.Equal, False, FilterType.[Boolean])
            Else
                e.Filter.Add("Baja", FilterOperator.Equal, True, FilterType.[Boolean])
            End If
        End If
    End Sub

End Class
