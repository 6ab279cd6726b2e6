''' <summary>
''' The history of an asset's states (tbHistoricoEstadoActivo): one row each time the asset took a
''' state, dated, with the operator who changed it and a note of why.
''' </summary>
Public Class HistoricoEstadoActivo
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbHistoricoEstadoActivo"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>A state an asset took on a date, by an operator, with its note.</summary>
    <Serializable()> Public Class dataEstadoActivoRetorno
        Public IDActivo As String
        Public IDEstadoActivo As String
        Public Fecha As Date
        Public IDOperario As String
        Public Texto As String

        Public Sub New(ByVal IDActivo As String, ByVal IDEstadoActivo As String, ByVal Fecha As Date, ByVal IDOperario As String, ByVal Texto As String)
            Me.IDActivo = IDActivo
            Me.IDEstadoActivo = IDEstadoActivo
            Me.Fecha = Fecha
            Me.IDOperario = IDOperario
            Me.Texto = Texto
        End Sub
    End Class

    ''' <summary>Records in the asset's history the state it has just taken.</summary>
    <Task()> Public Shared Sub NuevoEstadoActivoHistorico(ByVal data As dataEstadoActivoRetorno, ByVal services As ServiceProvider)
        Dim dt As DataTable = New HistoricoEstadoActivo().AddNew
        Dim dr As DataRow = dt.NewRow
        dr("IDHistoricoEstado") = AdminData.GetAutoNumeric
        dr("IDActivo") = data.IDActivo
        dr("IDEstadoActivo") = data.IDEstadoActivo
        dr("Fecha") = data.Fecha
        If Length(data.IDOperario) > 0 Then dr("IDOperario") = data.IDOperario
        dr("Texto") = data.Texto
        dt.Rows.Add(dr)
        BusinessHelper.UpdateTable(dt)
    End Sub
End Class
