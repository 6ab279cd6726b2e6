' Turns the values typed into a search form's lookup controls into query filters: when the
' inherited form raises QueryExecuting, the handler adds one equality condition per control before
' the query runs.
Imports Cyrinex.Expertis.Engine

Public Class BdgCIFincas
  Inherits Cyrinex.Expertis.Engine.UI.CIMnto

#Region "Constructor"

  ''' <summary>
  ''' The controls read by the filter handler exist only after InitializeComponent runs.
  ''' </summary>
  Public Sub New()
    MyBase.New()

    'Llamada necesaria para el Diseñador de Windows Forms.
    InitializeComponent()

    'Agregue cualquier inicialización después de la llamada a InitializeComponent().

  End Sub

#End Region

  Private Sub BdgCIFincas_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
    ' Field names must match the queried data, and each one is compared with the control's current
    ' text.
    e.Filter.Add("CFinca", FilterOperator.Equal, advIDFinca.Text)
    e.Filter.Add("CExplotacion", FilterOperator.Equal, advIDFincaPadre.Text)
    e.Filter.Add("IdMunicipio", FilterOperator.Equal, advIDMunicipio.Text)
    e.Filter.Add("IdPropietario", FilterOperator.Equal, advIDpropietario.Text)
    e.Filter.Add("IdVariedad", FilterOperator.Equal, advIDVariedad.Text)
    e.Filter.Add("IdTipoViñedo", FilterOperator.Equal, advIDTipoViñedo.Text)
    e.Filter.Add("IdTipoViñedo", FilterOperator.Equal, advIDTipoViñedo.Text)
    e.Filter.Add("IdTipoViñedo", FilterOperator.Equal, advIDTipoViñedo.Text)
    e.Filter.Add("IDZonaFinca", FilterOperator.Equal, advZonaFinca.Text)
    e.Filter.Add("IDExplotacionFinca", FilterOperator.Equal, advExplotacionFinca.Text)

  End Sub
End Class
