' Holds one characteristic value, keyed by characteristic ID and value ID, together with its
' description. The two-key constructor calls Fill, which returns without querying if either key is
' blank; otherwise it reads CaracteristicaValor by primary key and passes the first row to the
' DataRow overload, and no match leaves the fields unset.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General
Public Class CaracteristicaValorInfo
  Inherits ClassEntityInfo

#Region " Constructores "

  Public Sub New()
    MyBase.New()
  End Sub

  Public Sub New(ByVal data As DataRow)
    MyBase.New(data)
  End Sub

  Public Sub New(ByVal IDCaracteristica As String, ByVal IDValor As String)
    Me.New()
    Me.Fill(IDCaracteristica, IDValor)
  End Sub

#End Region

#Region "Propiedades"
  Public IDCaracteristica As String
  Public IDValor As String
  Public DescValor As String
#End Region

#Region "Cargar"
  Public Overrides Sub Fill(ByVal ParamArray PrimaryKey() As Object)
    If Length(PrimaryKey(0)) = 0 OrElse Length(PrimaryKey(1)) = 0 Then Exit Sub

    Dim dt As DataTable = New Negocio.CaracteristicaValor().SelOnPrimaryKey(PrimaryKey(0), PrimaryKey(1))
    If dt.Rows.Count > 0 Then
      Me.Fill(dt.Rows(0))
    End If
  End Sub

#End Region

End Class
