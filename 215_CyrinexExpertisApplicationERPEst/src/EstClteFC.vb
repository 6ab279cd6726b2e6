' Supplies the parameterless constructor, which runs InitializeComponent before the instance is
' used.
Partial Class EstClteFC

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
