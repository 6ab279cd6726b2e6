' Holds the report's main, left-hand and right-hand titles.
Imports Cyrinex.Expertis.Business.BusinessEnum

<Serializable()> _
Public Class TitulosInformeInfo
    Public TituloPrincipal As String
    Public TituloIzq As String
    Public TituloDcha As String
End Class
