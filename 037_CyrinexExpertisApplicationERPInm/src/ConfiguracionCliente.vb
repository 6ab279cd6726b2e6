''' <summary>
''' The customised settings of the installation, kept as application parameters named by their key
''' (e.g. "Inmovilizado.CalculoAmortizacion": "CortoPlazo" picks the disposal year from a list).
''' </summary>
Public Class ConfiguracionCliente

    ''' <summary>The text the parameter of that key holds; empty when it is not set.</summary>
    Public Function ObtenerTextoPersonalizado(ByVal clave As String) As String
        Return CStr(Nz(New Cyrinex.Expertis.Business.General.Parametro().ObtenerPredeterminado(clave), String.Empty))
    End Function

End Class
