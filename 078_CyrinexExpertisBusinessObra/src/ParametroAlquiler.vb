''' <summary>
''' The rental parameters the rental rules read, kept for the life of the object (a process's
''' service): the counter of the return notices when their management centre names none
''' (parameter CONTAVISRE).
''' </summary>
Public Class ParametroAlquiler

    Private mstrContadorAvisoRetorno As String
    Public ReadOnly Property ContadorAvisoRetorno() As String
        Get
            If mstrContadorAvisoRetorno Is Nothing Then
                mstrContadorAvisoRetorno = New Business.General.Parametro().Texto("CONTAVISRE")
            End If
            Return mstrContadorAvisoRetorno
        End Get
    End Property

End Class
