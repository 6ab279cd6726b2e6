' Business object for tbRHEncuestaRespuestas rows. When rows are saved, an added row gets an
' auto-numeric IdEncuestaRespuesta if it has none. A modified row then updates the Estado of its
' parent RHEncuesta record: clearing IDResultado sets Estado to EnCurso, and setting it sets
' Estado to Contestada once no other matching answer is still without a result. A business rule on
' IdResultado copies the Valoracion of the chosen RHEncuestaResultado into the row.
Option Compare Text
Option Strict Off

#Region "Imports"

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum

#End Region

Namespace Expertis.Business.RH
  Public Class RHEncuestaRespuestas
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbRHEncuestaRespuestas"

    Public Sub New()
      MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
      MyBase.RegisterUpdateTasks(updateProcess)
      updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
      updateProcess.AddTask(Of DataRow)(AddressOf TratarResultadosEncuesta)
    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
      If data.RowState = DataRowState.Added Then
        ' The key is filled only when it is empty, so an IdEncuestaRespuesta supplied by the
        ' caller is kept.
        If Length(data("IdEncuestaRespuesta")) = 0 Then
          data("IdEncuestaRespuesta") = AdminData.GetAutoNumeric
        End If
      End If
    End Sub

    <Task()> Public Shared Sub TratarResultadosEncuesta(ByVal data As DataRow, ByVal services As ServiceProvider)
      ' Added rows are skipped, so inserting an answer that already has an IDResultado does not
      ' change the RHEncuesta Estado here.
      If data.RowState = DataRowState.Modified Then
        Dim dtEncuesta As DataTable
        Dim encuesta As New RHEncuesta()
        dtEncuesta = encuesta.SelOnPrimaryKey(data("IDEncuesta"))
        If Not dtEncuesta Is Nothing AndAlso dtEncuesta.Rows.Count > 0 Then
          If Length(data("IDResultado")) > 0 Then
            Dim f As New Filter, fil As New Filter(FilterUnionOperator.Or)
            Dim BDE As New DataEngine
            ' The IDTipoEncuesta comes from the parent RHEncuesta row, not from the answer row.
            f.Add(New StringFilterItem("IDTipoEncuesta", dtEncuesta.Rows(0)("IDTipoEncuesta")))
            f.Add(New NumberFilterItem("IDEncuesta", data("IDEncuesta")))
            Dim dtDimensiones As DataTable = BDE.Filter("vMntoRHOperarioEncuestaDimensiones", f)
            Dim dr As DataRow
            ' Each dimension of this survey type and survey becomes one alternative in the OR
            ' group fil.
            For Each dr In dtDimensiones.Rows
              fil.Add(New StringFilterItem("IDDimension", dr("IDDimension")))
            Next
            f.Add(fil)
            f.Add(New IsNullFilterItem("IDResultado", True))
            ' The combined filter is IDTipoEncuesta AND IDEncuesta AND (any listed IDDimension)
            ' AND IDResultado is null AND not this answer row. The row being saved is excluded
            ' because its IDResultado is already set in memory.
            f.Add(New NumberFilterItem("IdEncuestaRespuesta", FilterOperator.NotEqual, data("IdEncuestaRespuesta")))
            Dim dtResults As DataTable = BDE.Filter("vNegRHTratarResultadosEncuesta", f)
            ' Example: a survey has three answers and two already have results. When the third
            ' gets one, the query returns no rows and Estado becomes Contestada. If another answer
            ' is still null, Estado is left unchanged.
            If dtResults.Rows.Count = 0 Then
              dtEncuesta.Rows(0)("Estado") = enumRHEstadoEncuesta.Contestada
              encuesta.Update(dtEncuesta)
            End If
          Else
            ' Clearing a result puts the survey back to EnCurso, even when it was Contestada.
            dtEncuesta.Rows(0)("Estado") = enumRHEstadoEncuesta.EnCurso
            encuesta.Update(dtEncuesta)
          End If
        End If
      End If
    End Sub

    Public Overrides Function GetBusinessRules() As Cyrinex.Expertis.Engine.BE.BusinessRules
      Dim brl As New Cyrinex.Expertis.Engine.BE.BusinessRules()

      brl.Add("IdResultado", AddressOf ValoracionRespuestaEncuesta)

      Return brl
    End Function

    <Task()> Public Shared Sub ValoracionRespuestaEncuesta(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
      If Length(data.Value) > 0 Then
        Dim dtResultado As DataTable
        Dim encResultado As New RHEncuestaResultado
        dtResultado = encResultado.SelOnPrimaryKey(data.Value)
        If Not dtResultado Is Nothing AndAlso dtResultado.Rows.Count > 0 Then
          ' Nz turns a null Valoracion into 0. If no RHEncuestaResultado matches, Valoracion keeps
          ' its current value.
          data.Current("Valoracion") = Nz(dtResultado.Rows(0)("Valoracion"), 0)
        End If
      Else
        data.Current("Valoracion") = DBNull.Value
      End If
    End Sub

  End Class
End Namespace
