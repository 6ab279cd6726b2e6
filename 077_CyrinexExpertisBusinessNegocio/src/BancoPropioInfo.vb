''' <summary>
''' One own bank account (tbMaestroBancoPropio) as the postings of treasury read it: its ledger
''' account, the accounts of its discounted bills, advances and cheques.
''' </summary>
<Serializable()> Public Class BancoPropioInfo
    Inherits ClassEntityInfo

    Public IDBancoPropio As String
    Public DescBancoPropio As String
    Public CContable As String
    Public CEfectosDescontados As String
    Public IDCContableAnticipo As String
    Public IDCContableTalon As String

    Public Sub New()
    End Sub

    Public Sub New(ByVal data As DataRow)
        MyBase.New(data)
    End Sub

    Public Overrides Sub Fill(ByVal ParamArray PrimaryKey() As Object)
        Dim dt As DataTable = New BancoPropio().SelOnPrimaryKey(PrimaryKey(0))
        If dt.Rows.Count > 0 Then
            Me.Fill(dt.Rows(0))
        Else
            ApplicationService.GenerateError("El Banco Propio | no existe.", Quoted(PrimaryKey(0)))
        End If
    End Sub
End Class
