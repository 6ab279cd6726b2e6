Partial Public Class General

    Partial Public Class DataFormatearLongitud
        ''' <summary>
        ''' The confirming files' way of naming a field (ConfirmingSantander): its text fitted to
        ''' TamCampo positions, or, with Sustituir, the field filled with blanks in place of a value.
        ''' </summary>
        Public Sub New(Optional ByVal Texto As String = "", Optional ByVal Sustituir As Boolean = False, Optional ByVal TamCampo As Integer = 0)
            If Sustituir Then
                Me.Texto = String.Empty
            Else
                Me.Texto = Texto
            End If
            Me.Longitud = TamCampo
            Me.TratarSimbolosEspeciales = True
            Me.EmpezarPorDerecha = False
        End Sub
    End Class

End Class
