''' <summary>
''' Serializable bundle of three public DataTables that travel as one object, with no logic of its
''' own.
''' </summary>
<Serializable()> Public Class dataInfoEntidad
    Public dtAddNew As DataTable
    Public dtCampos As DataTable
    Public dtCamposRelacionados As DataTable
End Class
