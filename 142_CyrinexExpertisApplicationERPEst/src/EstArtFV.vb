' Partial class whose constructor only calls InitializeComponent; text comparisons here ignore
' case.
Option Compare Text
Option Strict Off

Partial Public Class EstArtFV

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
