Partial Class CIAjustarCobros

    ''' <summary>
    ''' Base constructor runs first because InitializeComponent configures inherited Grid and
    ''' panels.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

End Class
