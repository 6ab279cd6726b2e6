Partial Module GeneralSilicie

    ''' <summary>
    ''' Opens the warehouse document types' master (program MTDOC), as the other masters' actions open
    ''' theirs: an open copy is closed first so the screen opens afresh.
    ''' </summary>
    Public Sub AbrirTipoDocumento()
        Dim nombreForm As String = "MTDOC"
        If ExpertisApp.IsFormOpen(nombreForm) Then ExpertisApp.CloseForm(nombreForm)
        ExpertisApp.OpenForm(nombreForm)
    End Sub

End Module
