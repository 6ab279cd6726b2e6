''' <summary>One payment method (tbMaestroFormaPago): whether its collections go to a remittance.</summary>
<Serializable()> Public Class FormaPagoInfo
    Inherits ClassEntityInfo

    Public IDFormaPago As String
    Public DescFormaPago As String
    Public CobroRemesable As Boolean

    Public Sub New()
    End Sub

    Public Sub New(ByVal data As DataRow)
        MyBase.New(data)
    End Sub

    Public Overrides Sub Fill(ByVal ParamArray PrimaryKey() As Object)
        Dim dt As DataTable = New FormaPago().SelOnPrimaryKey(PrimaryKey(0))
        If dt.Rows.Count > 0 Then
            Me.Fill(dt.Rows(0))
        Else
            ApplicationService.GenerateError("La Forma de Pago | no existe.", Quoted(PrimaryKey(0)))
        End If
    End Sub
End Class
