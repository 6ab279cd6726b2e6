''' <summary>
''' The company's own details that documents and bank files print (DatosEmpresa.ObtenerDatosEmpresa):
''' name, tax id and address.
''' </summary>
<Serializable()> _
Public Class DatosEmpresaInfo
    Public IDEmpresa As String
    Public DescEmpresa As String
    Public RazonSocial As String
    Public CIF As String
    Public Direccion As String
    Public CodPostal As String
    Public Poblacion As String
    Public Provincia As String
    Public IDPais As String
End Class
