''' <summary>
''' Staging rows whose group account (IDPGC) BuscarCuentaMayor fills from the country's mapping
''' rules, with the destination year that gives the length of the accounts.
''' </summary>
<Serializable()> _
Public Class DatosReemplaza
    Public dtEquivalencias As DataTable
    Public IDEjercicio As String
    Public IDPais As String
    Public IDCContable As String
End Class
