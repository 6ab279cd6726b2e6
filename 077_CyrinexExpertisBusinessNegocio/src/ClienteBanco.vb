''' <summary>
''' The banks of a customer (tbClienteBanco): each with its own numeric id, one of them the default
''' the receivables are charged to.
''' </summary>
Public Class ClienteBanco
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbClienteBanco"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>The id of the customer's default bank (IDClienteBanco); 0 when it has none.</summary>
    <Task()> Public Shared Function GetBancoPredeterminado(ByVal IDCliente As String, ByVal services As ServiceProvider) As Integer
        Dim f As New Filter
        f.Add(New StringFilterItem("IDCliente", IDCliente))
        f.Add(New BooleanFilterItem("Predeterminado", True))
        Dim dt As DataTable = New ClienteBanco().Filter(f)
        If dt.Rows.Count = 0 Then Return 0
        Return dt.Rows(0)("IDClienteBanco")
    End Function
End Class
