''' <summary>One management centre (tbMaestroCentroGestion) as the budgets' reports name it.</summary>
<Serializable()> Public Class CentroGestionInfo
    Inherits ClassEntityInfo

    Public IDCentroGestion As String
    Public DescCentroGestion As String

    Public Sub New()
    End Sub

    Public Sub New(ByVal data As DataRow)
        MyBase.New(data)
    End Sub

    Public Overrides Sub Fill(ByVal ParamArray PrimaryKey() As Object)
        Dim dt As DataTable = New CentroGestion().SelOnPrimaryKey(PrimaryKey(0))
        If dt.Rows.Count > 0 Then
            Me.Fill(dt.Rows(0))
        Else
            ApplicationService.GenerateError("El Centro de Gestión | no existe.", Quoted(PrimaryKey(0)))
        End If
    End Sub
End Class
