Option Compare Text
''' <summary>
''' Clase para el suministro de facturas (emitidas y recibidas)
''' </summary>
''' <remarks>
'''Suministro de facturas se tendrían que hacer llamadas parametrizadas con distintos parámetros:
'''Alta
'''Modificación
'''Baja
''' </remarks>
<Serializable()> _
Public Class DataSuministroVencimientos
    Public IDVencimientos As Integer()
    Public TipoOperacion As enumSIITipoOperacion
    ''' <summary>
    ''' dtVencimientos is not set by the constructor.
    ''' </summary>
    Public dtVencimientos As DataTable
    Sub New(ByVal TipoOperacion As enumSIITipoOperacion, ByVal IDVencimientos As Integer())
        ' The caller's array itself is kept, so later changes to it show here.
        Me.IDVencimientos = IDVencimientos
        Me.TipoOperacion = TipoOperacion
    End Sub
End Class
