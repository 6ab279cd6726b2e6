''' <summary>
''' The general criteria of a saved filter of the advanced companies query (tbFiltroCIGeneral):
''' the text of each criteria box (Campo is the control's name, Valor its text), saved under the
''' IDFiltro of its FiltroCISuperior.
''' </summary>
Public Class FiltroCIGeneral
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbFiltroCIGeneral"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    <Serializable()> _
    Public Class FiltroGeneralInfo
        Public Campo As String
        Public Valor As String
    End Class

    ''' <summary>The criteria to save (filtroInfo) under the saved filter idFiltro.</summary>
    <Serializable()> _
    Public Class DataGuardarFiltro
        Public idFiltro As Integer
        Public filtroInfo() As FiltroGeneralInfo

        Public Sub New()
        End Sub

        Public Sub New(ByVal filtroInfo() As FiltroGeneralInfo, ByVal idFiltro As Integer)
            Me.filtroInfo = filtroInfo
            Me.idFiltro = idFiltro
        End Sub
    End Class

    ''' <summary>Replaces the filter's general criteria by the given ones.</summary>
    <Task()> Public Shared Sub GuardarFiltro(ByVal data As DataGuardarFiltro, ByVal services As ServiceProvider)
        Dim bo As New FiltroCIGeneral
        Dim dt As DataTable = bo.Filter(New NumberFilterItem("IDFiltro", data.idFiltro))
        If dt.Rows.Count > 0 Then bo.Delete(dt)
        If Not data.filtroInfo Is Nothing AndAlso data.filtroInfo.Length > 0 Then
            dt = bo.AddNew
            For Each info As FiltroGeneralInfo In data.filtroInfo
                Dim dr As DataRow = dt.NewRow
                dr("IDFiltro") = data.idFiltro
                dr("Campo") = info.Campo
                dr("Valor") = info.Valor
                dt.Rows.Add(dr)
            Next
            bo.Update(dt)
        End If
    End Sub

    ''' <summary>The general criteria saved with the filter.</summary>
    <Task()> Public Shared Function CargarFiltros(ByVal IDFiltro As Integer, ByVal services As ServiceProvider) As FiltroGeneralInfo()
        Dim dt As DataTable = New FiltroCIGeneral().Filter(New NumberFilterItem("IDFiltro", IDFiltro))
        Dim filtros As New List(Of FiltroGeneralInfo)
        For Each dr As DataRow In dt.Rows
            Dim info As New FiltroGeneralInfo
            info.Campo = dr("Campo") & String.Empty
            info.Valor = dr("Valor") & String.Empty
            filtros.Add(info)
        Next
        Return filtros.ToArray
    End Function

End Class
