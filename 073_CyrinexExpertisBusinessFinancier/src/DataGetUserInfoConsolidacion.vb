''' <summary>
''' Serializable container that carries two DataTables, UserDataBases and UserMonedas, together as
''' one object.
''' </summary>
<Serializable()> _
Public Class DataGetUserInfoConsolidacion
    Public UserDataBases As DataTable
    Public UserMonedas As DataTable
End Class
