' Loads a formula's ID, description and text from tbCfgMaestroFormula. The string constructor
' calls Fill, which skips the query for a blank ID, filters the table on IDFormula and passes the
' first matching row to the DataRow overload; with no match the fields stay unset.
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General

Public Class FormulaInfo
  Inherits ClassEntityInfo

#Region " Constructores "

  Public Sub New()
    MyBase.New()
  End Sub

  Public Sub New(ByVal data As DataRow)
    MyBase.New(data)
  End Sub

  Public Sub New(ByVal IDFormula As String)
    Me.New()
    Me.Fill(IDFormula)
  End Sub

#End Region

#Region "Propiedades"
  Public IDFormula As String
  Public DescFormula As String
  Public Formula As String
#End Region

#Region "Cargar"

  Public Overrides Sub Fill(ByVal ParamArray PrimaryKey() As Object)
    If Length(PrimaryKey(0)) = 0 Then Exit Sub

    Dim dt As DataTable = New DataEngine().Filter("tbCfgMaestroFormula", New StringFilterItem("IDFormula", PrimaryKey(0)), "IDFormula,DescFormula,Formula")
    If dt.Rows.Count > 0 Then
      Fill(dt.Rows(0))
    End If
  End Sub

#End Region


End Class
