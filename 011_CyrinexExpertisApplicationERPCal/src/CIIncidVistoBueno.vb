' A search form built on CIMnto that lists incidences for sign-off and narrows them using the
' criteria entered in its controls. Loading fills both control-flag combos with the enumBoolean
' view, sets them to Ninguno, and adds a grid action that opens the incidence on the current row.
' Before each query, AplicarFiltros turns the controls into filter conditions. When the base form
' clears its filter, LimpiarFiltros resets those same controls. Option Compare Text makes string
' comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI


Public Class CIIncidVistoBueno

    Inherits CIMnto

#Region "Propiedades Formulario"
#End Region

#Region "Declaraciones"

#End Region

#Region "Acciones"

    Private Sub AccionAbrirIncidencia()
        ' Opens the MCINCINT form filtered to the IDIncidencia of the grid's current row, so the
        ' action depends on a row being selected.
        ExpertisApp.OpenForm("MCINCINT", New FilterItem("IDIncidencia", FilterOperator.Equal, Me.Grid.GetValue("IDIncidencia"), FilterType.String), Nothing, Nothing)
    End Sub

#End Region

#Region "Métodos Generales"

    Private Sub LoadDatos()

        Me.CmbContCalidad.DataSource = EnumData.EnumView("enumBoolean")
        ' Starting at Ninguno means neither control flag restricts the first query.
        Me.CmbContCalidad.Value = enumBoolean.Ninguno
        Me.CmbContAdmon.DataSource = EnumData.EnumView("enumBoolean")
        Me.CmbContAdmon.Value = enumBoolean.Ninguno
        Me.Grid.Actions.Add("Abrir Incidencias Internas", New ActionProcedure(AddressOf AccionAbrirIncidencia))
    End Sub

    ''' <summary>
    ''' Runs on every query and adds one condition per control; the two date conditions on
    ''' FechaIncidencia form an inclusive range.
    ''' </summary>
    Private Sub AplicarFiltros(ByRef e As QueryExecutingEventArgs)

        e.Filter.Add("IDIncidencia", FilterOperator.Equal, Me.AdvIncidencia.Value, FilterType.String)
        e.Filter.Add("IDCliente", FilterOperator.Equal, Me.AdvCliente.Value, FilterType.String)
        e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.AdvArticulo.Value, FilterType.String)
        e.Filter.Add("FechaIncidencia", FilterOperator.GreaterThanOrEqual, Me.ClbFechaDesde.Value, FilterType.Date)
        e.Filter.Add("FechaIncidencia", FilterOperator.LessThanOrEqual, Me.ClbFechaHasta.Value, FilterType.Date)
        ' Tri-state choice: SiBool adds ControladoCalidad = True, NoBool adds False, and Ninguno
        ' or any other value adds no condition at all.
        If Me.CmbContCalidad.Value <> enumBoolean.Ninguno Then
            Select Case Me.CmbContCalidad.Value
                Case enumBoolean.SiBool
                    e.Filter.Add("ControladoCalidad", FilterOperator.Equal, True)
                Case enumBoolean.NoBool
                    e.Filter.Add("ControladoCalidad", FilterOperator.Equal, False)
            End Select
        End If
        If Me.CmbContAdmon.Value <> enumBoolean.Ninguno Then
            Select Case Me.CmbContAdmon.Value
                Case enumBoolean.SiBool
                    e.Filter.Add("ControladoAdmon", FilterOperator.Equal, True)
                Case enumBoolean.NoBool
                    e.Filter.Add("ControladoAdmon", FilterOperator.Equal, False)
            End Select
        End If
        e.Filter.Add("Lote", FilterOperator.Equal, Me.TxtLote.Text, FilterType.String)
        ' The delivery note is filtered as numeric, while the other lookups are filtered as
        ' strings.
        e.Filter.Add("IDAlbaran", FilterOperator.Equal, Me.AdvAlbaran.Value, FilterType.Numeric)
        e.Filter.Add("IDOrden", FilterOperator.Equal, Me.AdvOF.Value, FilterType.String)
    End Sub

    ''' <summary>
    ''' Clears both the Text and the Value of each lookup so that neither keeps a stale entry.
    ''' </summary>
    Private Sub LimpiarFiltros()
        Me.AdvIncidencia.Text = String.Empty
        Me.AdvIncidencia.Value = Nothing
        Me.AdvCliente.Text = String.Empty
        Me.AdvCliente.Value = Nothing
        Me.AdvArticulo.Text = String.Empty
        Me.AdvArticulo.Value = Nothing
        Me.ClbFechaDesde.Value = Nothing
        Me.ClbFechaDesde.Text = String.Empty
        Me.ClbFechaHasta.Value = Nothing
        Me.ClbFechaHasta.Text = String.Empty
        Me.TxtLote.Text = String.Empty
        Me.AdvAlbaran.Value = Nothing
        Me.AdvAlbaran.Text = String.Empty
        Me.AdvOF.Value = Nothing
        Me.AdvOF.Text = String.Empty
        ' Goes back to Ninguno, the value AplicarFiltros treats as no filter.
        Me.CmbContCalidad.Value = CInt(enumBoolean.Ninguno)
        Me.CmbContAdmon.Value = CInt(enumBoolean.Ninguno)
    End Sub

#End Region

#Region "Eventos Formulario"
    Private Sub CIIncidVistoBueno_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadDatos()
    End Sub
#End Region

#Region "Eventos CIMnto"

    Private Sub CIIncidVistoBueno_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        LimpiarFiltros()
    End Sub

    Private Sub CIIncidVistoBueno_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        AplicarFiltros(e)
    End Sub

#End Region

End Class
