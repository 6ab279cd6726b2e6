Option Compare Text

<Serializable()> Public Class DataFicheroTextoInfo
    'Valores de la posición del campo en el fichero
    Public Pagina As Integer
    Public Numero As Integer
    Public Posicion As Integer
    Public Descripcion As String
    Public Valor As String
    Public TipoDato As BusinessEnum.EnumTipoCampoDeclaracion
    Public DividirPor As String
    'Constructor común, por si alguna vez nos viene bien
    Public Sub New(ByVal Pagina As Integer, ByVal Numero As Integer, ByVal Posicion As Integer, ByVal Descripcion As String)
        Me.Pagina = Pagina
        Me.Numero = Numero
        Me.Posicion = Posicion
        Me.Descripcion = Descripcion
    End Sub
End Class
