' Adds one designer label field to the partial MntoFichaMedica form, whose behaviour comes from
' the engine's SimpleMnto base class.
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.DN
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Util
Imports Cyrinex.Expertis.Business.RH.ModuleRecursosHumanos
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine.BE

Partial Public Class MntoFichaMedica
  Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Windows Form Designer generated code "

  ''' <summary>
  ''' WithEvents lets methods in other parts of this partial class handle this label's events
  ''' through Handles clauses.
  ''' </summary>
  Public WithEvents lblDetalleContrato As Cyrinex.Expertis.Engine.UI.Label
#End Region

End Class
