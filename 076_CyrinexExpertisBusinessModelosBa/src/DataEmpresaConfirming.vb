''' <summary>
''' The company as the bank files name it (General.GetDatosEmpresaConforming): tax id, name and
''' its address over two 36-character lines.
''' </summary>
<Serializable()> _
Public Class DataEmpresaConfirming
    Public CIF As String
    Public NombreEmpresa As String
    Public Direccion1 As String
    Public Direccion2 As String
    Public CodPostal As String
    Public Poblacion As String
    Public Provincia As String
End Class
