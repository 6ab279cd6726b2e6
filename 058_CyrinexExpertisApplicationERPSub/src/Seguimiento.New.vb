Partial Class Seguimiento

    ''' <summary>The form builds its controls (its designer's InitializeComponent), as the part's other screens do in theirs.</summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

End Class
