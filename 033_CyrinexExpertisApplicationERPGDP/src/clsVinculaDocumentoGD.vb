Namespace Global.Cyrinex.Expertis.Application.ERP.GlobalActions

    ''' <summary>
    ''' The screens' "Vincular documentos" action: the documents search (GDSEARCH) opened for the
    ''' record given, whose "Vincular a Origen" links the checked documents to it.
    ''' </summary>
    Public Class clsVinculaDocumentoGD

        Public Sub VinculaDocumentos(ByVal strEntidad As String, ByVal dt As DataTable)
            Dim params As New Hashtable
            params("Entidad") = strEntidad
            params("dtPK") = Cyrinex.Expertis.Application.ERP.GDProgramas.ModGDProgramas.ClavesRegistro(strEntidad, dt)
            ExpertisApp.OpenForm("GDSEARCH", Nothing, params)
        End Sub

    End Class

End Namespace
