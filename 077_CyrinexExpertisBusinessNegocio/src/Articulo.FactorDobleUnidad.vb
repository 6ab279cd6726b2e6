Partial Public Class Articulo

    Partial Public Class DataFactorDobleUnidad
        ''' <summary>Which quantity the order receipt screen's user changed: the one in the internal unit, or the one in the second unit.</summary>
        Public CambioIDUDInterna As Boolean
        Public CambioIDUDInterna2 As Boolean

        ''' <summary>
        ''' The factor from the article's internal unit (IDUDInterna) to its second unit (the article's
        ''' IDUDInterna2, which FactorDobleUnidad takes when IDUdMedidaB is not given).
        ''' </summary>
        Public Sub New(ByVal IDArticulo As String, ByVal CambioIDUDInterna As Boolean, ByVal CambioIDUDInterna2 As Boolean, ByVal IDUDInterna As String)
            Me.IDArticulo = IDArticulo
            Me.CambioIDUDInterna = CambioIDUDInterna
            Me.CambioIDUDInterna2 = CambioIDUDInterna2
            Me.IDUdMedidaA = IDUDInterna
        End Sub
    End Class

End Class
