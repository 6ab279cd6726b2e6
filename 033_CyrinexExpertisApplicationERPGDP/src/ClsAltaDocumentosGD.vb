Namespace Global.Cyrinex.Expertis.Application.ERP.GlobalActions

    ''' <summary>
    ''' The screens' "Alta de documentos" action: a new document attached to the record given (its
    ''' entity and its row), through the document entry dialog (FrmAltaDocumento).
    ''' </summary>
    Public Class ClsAltaDocumentosGD

        ''' <summary>
        ''' Opens the entry dialog for a document of the record: the first row of dt holds the
        ''' record, of which the entity's key is taken (GDProgramas.ClavesRegistro).
        ''' </summary>
        Public Sub AltaDocumentos(ByVal strEntidad As String, ByVal dt As DataTable)
            Dim frm As New Cyrinex.Expertis.Application.ERP.GDProgramas.FrmAltaDocumento
            frm.mstrEntidad = strEntidad
            frm.mdtPK = Cyrinex.Expertis.Application.ERP.GDProgramas.ModGDProgramas.ClavesRegistro(strEntidad, dt)
            frm.ShowDialog()
        End Sub

    End Class

End Namespace
