''' <summary>Concepts (tbMaestroConcepto: IDConcepto, DescConcepto), kept by 134's MntoConcepto; the works' invoicing reads a concept's description from here.</summary>
Public Class Concepto
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroConcepto"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
