''' <summary>The other costs (tbMaestroVarios) the projects and budgets plan and charge besides material, labour, centres and expenses.</summary>
Public Class Varios
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroVarios"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>The row of another cost; one that does not exist is an error.</summary>
    <Task()> Public Shared Function ValidaVarios(ByVal IDVarios As String, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable = New Varios().SelOnPrimaryKey(IDVarios)
        If dt.Rows.Count = 0 Then ApplicationService.GenerateError("El Varios | no existe.", Quoted(IDVarios))
        Return dt
    End Function
End Class
