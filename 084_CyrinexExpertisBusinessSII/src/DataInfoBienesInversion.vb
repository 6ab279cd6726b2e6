Option Compare Text
''' <summary>
''' Clase para saber que elementos no fungibles estan en el SII
''' </summary>
''' <remarks>
'''Información de vencimientos se puede aceder mediante API o guardándola en tablas
''' </remarks>
<Serializable()> _
Public Class DataInfoBienesInversion
    Public IDFactura As Integer
    ''' <summary>
    ''' The empty-array default is always replaced by the constructor argument, so passing Nothing
    ''' leaves Nothing.
    ''' </summary>
    Public IDElementos As String() = New String() {}

    Sub New(ByVal IDFactura As Integer, ByVal IDElementos As String())
        Me.IDFactura = IDFactura
        Me.IDElementos = IDElementos
    End Sub
End Class
