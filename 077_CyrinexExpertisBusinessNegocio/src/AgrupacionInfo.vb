''' <summary>Groupings (tbMaestroAgrupacion): of accounts in the budgets, of collections and payments in treasury.</summary>
Public Class Agrupacion
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroAgrupacion"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

''' <summary>One grouping as the budget reports name it.</summary>
<Serializable()> Public Class AgrupacionInfo
    Inherits ClassEntityInfo

    Public IDAgrupacion As String
    Public DescAgrupacion As String

    Public Sub New()
    End Sub

    Public Sub New(ByVal data As DataRow)
        MyBase.New(data)
    End Sub

    Public Overrides Sub Fill(ByVal ParamArray PrimaryKey() As Object)
        Dim dt As DataTable = New Agrupacion().SelOnPrimaryKey(PrimaryKey(0))
        If dt.Rows.Count > 0 Then
            Me.Fill(dt.Rows(0))
        Else
            ApplicationService.GenerateError("La Agrupación | no existe.", Quoted(PrimaryKey(0)))
        End If
    End Sub
End Class
