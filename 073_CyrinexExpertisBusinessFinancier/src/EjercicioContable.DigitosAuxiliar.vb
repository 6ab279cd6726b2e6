Partial Public Class EjercicioContable

    ''' <summary>The digits of the auxiliary accounts of a year, for the screens that ask it of the business object (a service provider of its own).</summary>
    Public Shared Function GetNDigitosAuxiliar(ByVal idEjercicio As String) As Integer
        Return GetNDigitosAuxiliar(idEjercicio, New ServiceProvider)
    End Function

End Class
