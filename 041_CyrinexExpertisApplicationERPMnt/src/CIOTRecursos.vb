#Region " Imports "

Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine

#End Region


Public Class CIOTRecursos

#Region " Constructor "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

#Region " Rutinas de eventos y Funciones y métodos de ámbito de formulario "

    ''' <summary>
    ''' Adds the operator and date-range filter values to every query this screen runs.
    ''' </summary>
    Private Sub CIOTRecursos_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting

        e.Filter.Add("IDOperario", FilterOperator.Equal, Me.AdvOperario.Value)
        ' Both date bounds are inclusive, so rows dated exactly on Fecha Hasta are returned.
        e.Filter.Add("Fecha", FilterOperator.GreaterThanOrEqual, Me.ClbFechaDesde.Value)
        e.Filter.Add("Fecha", FilterOperator.LessThanOrEqual, Me.ClbFechaHasta.Value)

    End Sub

#End Region

End Class
