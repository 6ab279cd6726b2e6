' Business entity for tbRHRolSolapaOperario, with a task that inserts a row keyed by an IDGrupo
' unless one already exists and returns whether it inserted.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.Extensions
Imports Cyrinex.Expertis.Engine.DAL
Imports System.Reflection

<Assembly: CLSCompliant(True)> 
Namespace Expertis.Business.RH
Public Class RHRolSolapaOperario
    Inherits BusinessHelper

   Private Const cnEntidad As String = "tbRHRolSolapaOperario"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region " Métodos de Tarea "
    
    <Task()> Public Shared Function ADDRol(ByVal IDGrupo As System.Guid, ByVal services As ServiceProvider) As Boolean
        Dim rhRolSolapaOperarioBE As New RHRolSolapaOperario
        Dim dt As DataTable

        dt = rhRolSolapaOperarioBE.SelOnPrimaryKey(IDGrupo)

        ' A Nothing result and an empty table both count as absent, so an existing row makes the
        ' function return False without writing anything.
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Return False
        Else
            Dim datosDT As DataTable = rhRolSolapaOperarioBE.AddNewForm()
            ' Only IDGrupo is set on the new row before UpdateTable saves it.
            datosDT.Rows(0)("IDGrupo") = IDGrupo

            BusinessHelper.UpdateTable(datosDT)

            Return True
        End If

    End Function

#End Region

End Class
End Namespace
