Option Compare Text
''' <summary>
''' Clase para saber que vencimientos de una factra estan en el SII
''' </summary>
''' <remarks>
'''Información de vencimientos se puede aceder mediante API o guardándola en tablas
''' </remarks>
<Serializable()> _
Public Class DataInfoVencimientos
    Public IDFactura As Integer
    ''' <summary>
    ''' The empty-array default is always replaced by the constructor argument, so passing Nothing
    ''' leaves Nothing.
    ''' </summary>
    Public IDVencimientos As Integer() = New Integer() {}

    Sub New(ByVal IDFactura As Integer, ByVal IDVencimientos As Integer())
        Me.IDFactura = IDFactura
        Me.IDVencimientos = IDVencimientos
    End Sub
End Class
