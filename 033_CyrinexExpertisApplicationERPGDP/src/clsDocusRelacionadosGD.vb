Namespace Global.Cyrinex.Expertis.Application.ERP.GlobalActions

    ''' <summary>
    ''' The screens' "Documentos relacionados" action: the documents of the record given and those
    ''' of its entity as a whole (FrmDocsRelacionados).
    ''' </summary>
    Public Class clsDocusRelacionadosGD

        Public Sub DocumentosRelacionados(ByVal strEntidad As String, ByVal dt As DataTable)
            Dim frm As New Cyrinex.Expertis.Application.ERP.GDProgramas.FrmDocsRelacionados
            frm.AbrirDocsRelacionados(Cyrinex.Expertis.Application.ERP.GDProgramas.ModGDProgramas.ClavesRegistro(strEntidad, dt), strEntidad)
        End Sub

    End Class

End Namespace
