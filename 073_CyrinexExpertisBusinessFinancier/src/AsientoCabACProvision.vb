' Declares the journal entry header for provision postings, which carries a contra-entry flag and
' its source rows.
Option Compare Text

Public Class AsientoCabACProvision
    Inherits AsientoCab
    Public Contraapunte As Boolean
    Public DatosOrigen As DataTable

    Public Sub New(ByVal IDEjercicio As String, ByVal FechaApunte As Date, ByVal IDTipoApunte As Cyrinex.Expertis.Business.BusinessEnum.enumDiarioTipoApunte)
        MyBase.New(IDEjercicio, FechaApunte, IDTipoApunte)
    End Sub

End Class
