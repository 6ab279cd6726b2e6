Partial Class Intercambios

    ''' <summary>
    ''' The shipment screen builds its own controls; the exchanges' filter (cbxIntercambio) and grid
    ''' layout come from this form's designer code, run after it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

End Class
