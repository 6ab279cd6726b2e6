''' <summary>
''' One VAT type (tbMaestroTipoIva) as the postings read it: its factor (percentage). It is asked
''' for with the date of the operation; the master keeps one factor per type, the one in force.
''' </summary>
<Serializable()> Public Class TipoIvaInfo
    Inherits ClassEntityInfo

    Public IDTipoIva As String
    Public DescTipoIva As String
    Public Factor As Double

    Public Sub New()
    End Sub

    Public Sub New(ByVal data As DataRow)
        MyBase.New(data)
    End Sub

    Public Overrides Sub Fill(ByVal ParamArray PrimaryKey() As Object)
        Dim dt As DataTable = New TipoIva().SelOnPrimaryKey(PrimaryKey(0))
        If dt.Rows.Count > 0 Then
            Me.Fill(dt.Rows(0))
        Else
            ApplicationService.GenerateError("El Tipo de IVA | no existe.", Quoted(PrimaryKey(0)))
        End If
    End Sub
End Class
