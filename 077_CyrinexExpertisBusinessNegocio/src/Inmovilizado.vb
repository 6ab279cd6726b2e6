''' <summary>
''' The fixed assets (tbMaestroInmovilizado: IDInmovilizado, DescInmovilizado, FechaInmovilizado),
''' each grouping the depreciable elements (tbMaestroElementoAmortizable.IDInmovilizado), kept by
''' 037's MntoInmovilizado.
''' </summary>
Public Class Inmovilizado
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroInmovilizado"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    <Serializable()> Public Class DatosCambioCondiciones
        Public IDInmovilizado As String
        Public IDEstado As String
        Public Fecha As Date
    End Class

    ''' <summary>
    ''' Gives every element of the fixed asset the new state and the new start of depreciation.
    ''' False, with nothing changed, when one of them was already posted (its depreciation has
    ''' started).
    ''' </summary>
    <Task()> Public Shared Function CambiarCondiciones(ByVal data As DatosCambioCondiciones, ByVal services As ServiceProvider) As Boolean
        Dim ea As New ElementoAmortizable
        Dim dt As DataTable = ea.Filter(New StringFilterItem("IDInmovilizado", data.IDInmovilizado))
        For Each dr As DataRow In dt.Rows
            If Not dr.IsNull("FechaUltimaContabilizacion") OrElse Nz(dr("ValorAmortizadoElementoA"), 0) <> 0 Then Return False
        Next
        For Each dr As DataRow In dt.Rows
            dr("IDEstado") = data.IDEstado
            dr("FechaInicioContabilizacion") = data.Fecha
        Next
        ea.Update(dt)
        Return True
    End Function
End Class
