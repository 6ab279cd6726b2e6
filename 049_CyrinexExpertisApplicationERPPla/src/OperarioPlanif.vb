''' <summary>A worker's row of the planner (a row of vCF_OperariosPlan): keyed by the worker, with his trade.</summary>
Public Class OperarioPlanif
    Inherits Row

    Public IDOperario As String
    Public IDOficio As String

    Public Sub New(ByVal dr As DataRow)
        MyBase.New(CStr(dr("IDOperario")), dr("DescOperario") & String.Empty)
        Me.IDOperario = CStr(dr("IDOperario"))
        Me.IDOficio = dr("IDOficio") & String.Empty
    End Sub

End Class
