Option Compare Text

' The supplier incident's new record: it is entered from its detail page, whichever page the
' previous incident was shown on.
Partial Public Class MntoIncidenciaProveedor

    ''' <summary>
    ''' A new incident starts on its detail page (the delivery note line, article, lot and quantities
    ''' it is about); the business object gives it its defaults (number, date, location, demerits).
    ''' </summary>
    Private Sub MntoIncidenciaProveedor_RecordAdding(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordAdding
        TbcIncidencia.SelectedTab = TabPagepicDetalle
    End Sub

End Class
