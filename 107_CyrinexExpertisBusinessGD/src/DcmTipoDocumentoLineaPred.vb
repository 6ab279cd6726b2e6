' Binds this business object to table tbDcmTipoDocumentoLineaPred; its rules and lookups are in
' the other partial.
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine

Partial Public Class DcmTipoDocumentoLineaPred
    Inherits BusinessHelper


#Region "Contantes"

    Private Const cnEntidad As String = "tbDcmTipoDocumentoLineaPred"

#End Region

    '@-net.ExcludeMember
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

End Class
