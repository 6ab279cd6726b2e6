Imports Cyrinex.Expertis.Business.Ficheros

Partial Class MntoFicheros

    ''' <summary>
    ''' Generates the file of the model shown: the model's declarations screen (MNTOFICHDECLA),
    ''' where its period is chosen and the declaration kept, takes it from there.
    ''' </summary>
    Private Sub GenerarFichero()
        ExpertisApp.OpenForm("MNTOFICHDECLA", New FilterItem("IDModelo", FilterOperator.Equal, Me.CurrentRow("IDModelo")))
    End Sub

End Class
