' Business entity for the values allowed for each characteristic within a configuration family.
' GeneraCaracteristicasValor seeds it: for each newly added family-characteristic row it copies
' every value defined for that characteristic. Edits to IDValor go through CambioIDValor, which
' keeps DescValor in step with the chosen value.
Imports System.Collections.Generic
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio

Public Class CfgFamiliaCaracteristicaValor
  Inherits BusinessHelper

#Region " Constantes "
  Private Const cnEntidad As String = "tbCfgFamiliaCaracteristicaValor"
#End Region

#Region " Constructor "
  Public Sub New()
    MyBase.New(cnEntidad)
  End Sub
#End Region

#Region " Tareas "
  <Task()> Public Shared Sub GeneraCaracteristicasValor(ByVal data As DataTable, ByVal services As ServiceProvider)
    If data Is Nothing OrElse data.Rows.Count = 0 Then
      Exit Sub
    End If
    ' Only rows in the Added state are expanded; modified or unchanged rows produce no values.
    Dim lst As List(Of DataRow) = (From c1 As DataRow In data.AsEnumerable() Where c1.RowState = DataRowState.Added Select c1).ToList
    If Not lst Is Nothing AndAlso lst.Count > 0 Then
      For Each dr As DataRow In lst
        Dim f As New Filter
        f.Add(New StringFilterItem("IDCaracteristica", dr("IDCaracteristica")))
        Dim dtCaractValor As DataTable = New CaracteristicaValor().Filter(f)
        If Not IsNothing(dtCaractValor) AndAlso dtCaractValor.Rows.Count > 0 Then
          ' A fresh table is built for each input row. For example, a new row for family F1 with
          ' characteristic C1 that has values V1, V2 and V3 yields three rows, (F1,C1,V1) to
          ' (F1,C1,V3), saved in one UpdateTable call before the next input row is handled.
          Dim dtFamCaracValor As DataTable = New CfgFamiliaCaracteristicaValor().AddNew
          Dim dNew As DataRow
          For Each dMst As DataRow In dtCaractValor.Rows
            dNew = dtFamCaracValor.NewRow()
            dNew("IDFamiliaConfiguracion") = dr("IDFamiliaConfiguracion")
            dNew("IDCaracteristica") = dMst("IDCaracteristica")
            dNew("IDValor") = dMst("IDValor")
            dtFamCaracValor.Rows.Add(dNew)
          Next
          BusinessHelper.UpdateTable(dtFamCaracValor)
        End If
      Next
    End If
  End Sub
#End Region

#Region " Motor "
  Public Overrides Function GetBusinessRules() As Cyrinex.Expertis.Engine.BE.BusinessRules
    Dim brUpdate As New Cyrinex.Expertis.Engine.BE.BusinessRules
    brUpdate.Add("IDValor", AddressOf CambioIDValor)
    Return brUpdate
  End Function
  <Task()> Public Shared Sub CambioIDValor(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
    ' The new value is written first because the lookup below reads it back from Current; a blank
    ' IDValor, or one with no match, clears DescValor.
    data.Current(data.ColumnName) = data.Value
    If Length(data.Current("IDValor")) > 0 Then
      Dim dtValor As DataTable = New CaracteristicaValor().SelOnPrimaryKey(data.Current("IDValor"))
      If dtValor.Rows.Count > 0 Then
        data.Current("DescValor") = dtValor.Rows(0)("DescValor")
      Else
        data.Current("DescValor") = DBNull.Value
      End If
    Else
      data.Current("DescValor") = DBNull.Value
    End If
  End Sub
#End Region


End Class
