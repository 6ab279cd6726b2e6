' Loads the ID, EsCaracteristica and EsFormula flags for one identifier from NegCfgIdentificarID,
' so a caller can tell whether an ID names a characteristic or a formula. The string constructor
' calls Fill, which queries by ID and passes the first matching row to the DataRow overload; a
' blank ID or no match leaves the fields unset.
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.DAL

Friend Class CaractFormulaInfo
  Inherits ClassEntityInfo

#Region " Constructores "

  Public Sub New()
    MyBase.New()
  End Sub

  Public Sub New(ByVal data As DataRow)
    MyBase.New(data)
  End Sub

  Public Sub New(ByVal ID As String)
    Me.New()
    Me.Fill(ID)
  End Sub

#End Region

#Region "Propiedades"
  Public ID As String
  Public EsCaracteristica As Boolean
  Public EsFormula As Boolean
#End Region

#Region "Cargar"

  Public Overrides Sub Fill(ByVal ParamArray PrimaryKey() As Object)
    If Length(PrimaryKey(0)) = 0 Then Exit Sub

    Dim dt As DataTable = New Engine.BE.DataEngine().Filter("NegCfgIdentificarID", New StringFilterItem("ID", PrimaryKey(0)), "ID,EsCaracteristica,EsFormula")
    If dt.Rows.Count > 0 Then
      Fill(dt.Rows(0))
    End If
  End Sub

#End Region


End Class
