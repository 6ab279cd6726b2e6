' Passes the tbObraTrabajoAnalitica entity name to the base business helper and adds no rules of
' its own.
Imports Cyrinex.Expertis.Engine

Public Class ObraTrabajoAnalitica
       Inherits BE.BusinessHelper

       Private Const cnEntidad As String = "tbObraTrabajoAnalitica"

#Region " Constructores "

       Public Sub New()
           MyBase.New(cnEntidad)
       End Sub

#End Region

   End Class
