' Gives the partial MyApplication class in the My namespace a public constructor with an empty
' body.
Namespace My
    Partial Friend Class MyApplication

        Public Sub New()
        End Sub
    End Class
End Namespace
