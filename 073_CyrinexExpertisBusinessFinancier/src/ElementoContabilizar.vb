''' <summary>
''' One line to post: account, concept, document data and source DataRow, plus the header that
''' AsientoCab.Add assigns.
''' </summary>
Public Class ElementoContabilizar
    Public IDEjercicio As String
    Public IDCContable As String
    Public DescApunte As String
    Public IDDocumento As Integer
    Public NDocumento As String
    Public IDConcepto As String
    Public Row As DataRow

    Public AsientoCabecera As AsientoCab
End Class
