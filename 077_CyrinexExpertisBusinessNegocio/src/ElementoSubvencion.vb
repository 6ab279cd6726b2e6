''' <summary>The grants that finance a fixed asset (tbElementoSubvencion: IDElemento, the grant element IDSubvencion and its share).</summary>
Public Class ElementoSubvencion
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbElementoSubvencion"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
