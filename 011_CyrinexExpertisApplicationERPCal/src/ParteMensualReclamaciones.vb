' Opens the INCMENS report, filtered by whichever of the year, month and location fields are
' filled in; the load handler registers the launch action, and clearing the filter empties all
' three fields.
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine

Public Class ParteMensualReclamaciones

#Region "Inicialización del Formulario"
    ''' <summary>
    ''' Fills the month combo from the EnumcaMesAño enumeration view and sets toolbar commands by
    ''' index, so reordering the toolbar's commands would change which ones are enabled or hidden.
    ''' </summary>
    Private Sub ParteMensualReclamaciones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CmbMes.DataSource = EnumData.EnumView("EnumcaMesAño")
        Me.Toolbar.Enabled = True
        Me.Toolbar.Commands(1).IsEnabled = True
        Me.Toolbar.Commands(12).IsEnabled = True
        Me.Toolbar.Commands(13).IsVisible = False
        Me.Toolbar.Commands(14).IsVisible = False
        'Se añade la accion lanzar al menu acciones 
        Me.FormActions.Add("Lanzar Parte Mensual de Reclamaciones Internas", AddressOf AccionLanzarInforme)
    End Sub

#End Region


#Region "Métodos comunes del formulario para todos los informes"

    ''' <summary>
    ''' Both Value and Text are reset because the launch action checks Text but reads Value for
    ''' month and location.
    ''' </summary>
    Private Sub ParteMensualReclamaciones_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        Me.TxtAño.Text = String.Empty
        Me.CmbMes.Value = Nothing
        Me.CmbMes.Text = String.Empty
        Me.AdvLocalizacion.Value = Nothing
        Me.AdvLocalizacion.Text = String.Empty
        Me.ULblLocalizacion.Text = String.Empty
    End Sub
#End Region

#Region "Accion lanzar la ejecución del informe"
    Private Sub AccionLanzarInforme()
        Dim rptReporte As New Report("INCMENS")
        Dim fil As New Filter
        ' A filter is added only when its field has text, so an empty form opens the report
        ' unfiltered.
        If Length(Me.TxtAño.Text) > 0 Then rptReporte.Filter.Add("ANO", FilterOperator.Equal, Me.TxtAño.Text)
        If Length(Me.CmbMes.Text) > 0 Then rptReporte.Filter.Add("MES", FilterOperator.Equal, Me.CmbMes.Value)
        If Length(Me.AdvLocalizacion.Text) > 0 Then rptReporte.Filter.Add("IDLocalizacion", FilterOperator.Equal, Me.AdvLocalizacion.Value, FilterType.Number)
        ExpertisApp.OpenReport(rptReporte)
    End Sub
#End Region



End Class
