' Provides a search form over element locations whose query filter is assembled from its filter
' controls each time a query runs. Loading and filter clearing both reset the Baja combo to its
' null state and blank the two quantity boxes. Load also adds a grid action that opens the
' amortizable element form for the selected row.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class CIElementoUbicacion
	Inherits CIMnto

	Public Sub New()
		MyBase.New()

		'Llamada necesaria para el Diseñador de Windows Forms.
		InitializeComponent()

	End Sub

#Region " Enumerados "

    ''' <summary>
    ''' The Baja combo is bound to the enumBoolean view and starts at Nulo, so no Baja condition is
    ''' added until the user picks a value. Both Value and Text of each quantity box are blanked.
    ''' </summary>
    Private Sub LoadEnums()
        CmbBaja.DataSource = EnumData.EnumView("enumBoolean")
        CmbBaja.Value = enumBoolean.Nulo

        NtbCantidadMayor.Value = Nothing
        NtbCantidadMayor.Text = String.Empty
        NtbCantidadMenor.Value = Nothing
        NtbCantidadMenor.Text = String.Empty
    End Sub

    Private Sub LoadGridActions()
        Grid.Actions.Add("Abrir Elemento Amortizable", AddressOf AccionAbrirElementoAmortizable, ExpertisApp.GetIcon("xElementosAmort.ico", Nothing))
    End Sub

    ''' <summary>
    ''' Opens the MELAMORT form filtered on the IDElemento of the current grid row.
    ''' </summary>
    Private Sub AccionAbrirElementoAmortizable()
        ExpertisApp.OpenForm("MELAMORT", New FilterItem("IDElemento", FilterOperator.Equal, Grid.GetValue("IDElemento")), Nothing, Nothing)
    End Sub

#End Region


    Private Sub CIElementoUbicacion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadEnums()
        LoadGridActions()
    End Sub

    ''' <summary>
    ''' Restores the same state that LoadEnums sets, with Nulo passed as an Integer here.
    ''' </summary>
    Private Sub CIElementoUbicacion_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        Me.CmbBaja.Value = CInt(enumBoolean.Nulo)

        NtbCantidadMayor.Value = Nothing
        NtbCantidadMayor.Text = String.Empty
        NtbCantidadMenor.Value = Nothing
        NtbCantidadMenor.Text = String.Empty
    End Sub

    Private Sub CIElementoUbicacion_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting

        e.Filter.Add("IDElemento", FilterOperator.Equal, AdvIDElemento.Text, FilterType.String)
        e.Filter.Add("IDArticulo", FilterOperator.Equal, AdvArticulo.Text, FilterType.String)
        e.Filter.Add("IdCentroGestion", FilterOperator.Equal, AdvCentroGestion.Text, FilterType.String)
        e.Filter.Add("IDOperario", FilterOperator.Equal, AdvIDOperario.Text, FilterType.String)

        ' The "Mayor" controls give the lower bounds (>=) and the "Menor" controls the upper
        ' bounds (<=). Cantidad takes the box's Text rather than its Value.
        e.Filter.Add("Fecha", FilterOperator.GreaterThanOrEqual, Me.ClbFechaMayor.Value, FilterType.Date)
        e.Filter.Add("Fecha", FilterOperator.LessThanOrEqual, Me.ClbFechaMenor.Value, FilterType.Date)
        e.Filter.Add("Cantidad", FilterOperator.GreaterThanOrEqual, NtbCantidadMayor.Text, FilterType.Numeric)
        e.Filter.Add("Cantidad", FilterOperator.LessThanOrEqual, NtbCantidadMenor.Text, FilterType.Numeric)

        e.Filter.Add("IDEstado", FilterOperator.Equal, CmbEstado.Value, FilterType.String)

        ' There are three states. Nulo adds no Baja condition, True filters on Baja = True, and
        ' any other value filters on Baja = False.
        If CmbBaja.Value <> enumBoolean.Nulo Then
            If CmbBaja.Value = enumBoolean.True Then
                e.Filter.Add("Baja", FilterOperator.Equal, True, FilterType.Boolean)
            Else
                e.Filter.Add("Baja", FilterOperator.Equal, False, FilterType.Boolean)
            End If
        End If

    End Sub
End Class
