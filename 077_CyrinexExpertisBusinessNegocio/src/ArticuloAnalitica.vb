''' <summary>
''' The analytic distribution of an article (tbArticuloAnalitica): the cost centres and the
''' percentage of its amount each one takes, copied into the postings of the article's lines.
''' </summary>
Public Class ArticuloAnalitica
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbArticuloAnalitica"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
