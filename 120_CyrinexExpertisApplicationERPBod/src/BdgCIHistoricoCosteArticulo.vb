' Drives a query form over article cost-history records. On load it fills the active-flag combo
' and registers two grid actions. Before each query it turns the filter controls into filter
' conditions on the records. The calculation-date range includes both ends, and a bare date in the
' upper bound is moved to the last second of that day. Both grid actions read the selected row's
' IDArticuloVino column and pass it as IDArticulo to the article form or the traceability form.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.UI.ExpertisApp
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class BdgCIHistoricoCosteArticulo

#Region "Form Events"

    ' Método: BdgCIHistoricoCosteArticulo_Load
    '
    ' Descripción: Evento de carga del formulario.
    ' 
    ' Parámetros: 

    Protected Overridable Sub BdgCIHistoricoCosteArticulo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        LoadEnums()

        LoadGridActions()

    End Sub

    ' Método: LoadEnums
    '
    ' Descripción: Metodo de carga del enum de combo activo
    ' 
    ' Parámetros: 
    Protected Overridable Sub LoadEnums()

        ' The enumBoolean list includes Ninguno, which QueryExecuting treats as no filter on
        ' Activo.
        cbxActivo.DataSource = New EnumData("enumBoolean")

    End Sub

    ' Método: LoadGridActions()
    '
    ' Descripción: Mantenimiento de acciones asociadas al grid
    ' 
    ' Parámetros:
    Protected Overridable Sub LoadGridActions()

        Grid.Actions.Add("Abrir Artículo", AddressOf AccionAbrirArticulo, ExpertisApp.GetIcon("xArticulos.ico"))
        Grid.Actions.Add("Abrir Trazabilidad", AddressOf AccionAbrirTrazabilidad, ExpertisApp.GetIcon("xConsultaMovim.ico"))

    End Sub

    ' Método: BdgCIHistoricoCosteArticulo_QueryExecuting
    '
    ' Descripción: Evento de definición del filtro principal
    ' 
    ' Parámetros:
	Protected Overridable Sub BdgCIHistoricoCosteArticulo_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting

		' Both date bounds use inclusive operators, so the Hasta adjustment made in the
		' ValueChanged/Validated handler decides whether later records on the last day are
		' included.
		e.Filter.Add("FechaCalculo", FilterOperator.GreaterThanOrEqual, cbxFechaCalculoDesde.Value)

        e.Filter.Add("FechaCalculo", FilterOperator.LessThanOrEqual, cbxFechaCalculoHasta.Value)

		e.Filter.Add("IDArticuloVino", FilterOperator.Equal, AdvIDArticulo.Text, FilterType.String)

		e.Filter.Add("IdTipo", FilterOperator.Equal, AdvTipo.Text, FilterType.String)

		e.Filter.Add("IdFamilia", FilterOperator.Equal, AdvFamilia.Text, FilterType.String)

		e.Filter.Add("IdSubFamilia", FilterOperator.Equal, advSubFamilia.Text, FilterType.String)

		e.Filter.Add("IDEstado", FilterOperator.Equal, cbxEstado.Value, FilterType.String)

        ' Nz turns an empty combo into Ninguno, so both an empty value and an explicit Ninguno
        ' leave Activo unfiltered; any other choice becomes a Boolean equality condition.
        If Nz(cbxActivo.Value, enumBoolean.Ninguno) <> enumBoolean.Ninguno Then
            e.Filter.Add("Activo", FilterOperator.Equal, cbxActivo.Value, FilterType.Boolean)
        End If

        e.Filter.Add("IDAnada", FilterOperator.Equal, advAnada.Text, FilterType.String)

        e.Filter.Add("IDColorVino", FilterOperator.Equal, advColor.Text, FilterType.String)

        e.Filter.Add("IDMarcaComercial", FilterOperator.Equal, advMarca.Text, FilterType.String)

        e.Filter.Add("IDCategoriaVino", FilterOperator.Equal, advCategoria.Text, FilterType.String)

        e.Filter.Add("IDFormato", FilterOperator.Equal, advFormato.Text, FilterType.String)

        e.Filter.Add("IDEmpresa", FilterOperator.Equal, advEmpresa.Text, FilterType.String)

    End Sub

	' Método: cbxFechaCalculoHasta_ValueChanged_Validated
	'
	' Descripción: Ajusto las horas final del día
	' 
	' Parámetros:
	Protected Overridable Sub cbxFechaCalculoHasta_ValueChanged_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxFechaCalculoHasta.ValueChanged, cbxFechaCalculoHasta.Validated
		Dim dFecHasta As DateTime

		' Only a non-empty value is parsed; an empty Hasta is left as it is.
		If Length(cbxFechaCalculoHasta.Value) > 0 Then
			dFecHasta = CDate(cbxFechaCalculoHasta.Value)
			' A value at exactly midnight stands for the whole day, so 15/03 00:00:00 becomes
			' 15/03 23:59:59 and the LessThanOrEqual filter keeps that day's records. Setting
			' Value raises ValueChanged again, but the new time is no longer midnight, so the
			' handler changes nothing on that second call.
			If dFecHasta.Hour = 0 AndAlso dFecHasta.Minute = 0 AndAlso dFecHasta.Second = 0 Then
				cbxFechaCalculoHasta.Value = New Date(dFecHasta.Year, dFecHasta.Month, dFecHasta.Day, 23, 59, 59)
			End If
		End If
	End Sub
#End Region

#Region "Acciones Grid"

    ' Método: AccionAbrirArticulo
    '
    ' Descripción: Abre el formulario del articulo para el seleccionado en el grid
    ' 
    ' Parámetros:
    Protected Overridable Sub AccionAbrirArticulo()

        Const FORM_NAME As String = "MARTICULO"

        ' Any open article form is closed first, so the form opened next receives the filter for
        ' the current row.
        If IsFormOpen(FORM_NAME) Then
            CloseForm(FORM_NAME)
        End If

        OpenForm(FORM_NAME, New StringFilterItem("IDArticulo", Grid.GetValue("IDArticuloVino")))

    End Sub


    ' Método: AccionAbrirTrazabilidad
    '
    ' Descripción: Abre el formulario del las trazas del articulo seleccionado
    ' 
    ' Parámetros:
    Protected Overridable Sub AccionAbrirTrazabilidad()

        Const FORM_NAME As String = "BDGCITR"
        Dim ht As Hashtable

        With Grid
            ht = New Hashtable
            ' The row's IDArticuloVino goes under the key IDArticulo, together with Producto set
            ' to True, as the parameters handed to the traceability form.
            ht.Add("IDArticulo", .GetValue("IDArticuloVino"))
            ht.Add("Producto", True)
        End With

        If IsFormOpen(FORM_NAME) Then
            CloseForm(FORM_NAME)
        End If

        OpenForm(FORM_NAME, , ht)

    End Sub


#End Region

End Class
