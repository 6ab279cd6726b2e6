Option Compare Text
''' <summary>
''' Clase para gestionar las Operaciones de Trascendencia Tributaria
''' </summary>
<Serializable()> _
Public Class DataInfoOpTrascendenciaTributaria
    Public ID As String
    ''' <summary>
    ''' Ejercicio and Periodo are strings, as in DataConsultaSII, and are stored without checks.
    ''' </summary>
    Public Ejercicio As String
    Public Periodo As String

    Sub New(ByVal ID As String, ByVal Ejercicio As String, ByVal Periodo As String)
        Me.ID = ID
        Me.Ejercicio = Ejercicio
        Me.Periodo = Periodo
    End Sub
End Class
