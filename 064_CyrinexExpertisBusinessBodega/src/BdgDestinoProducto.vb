' Business helper for tbBdgMaestroDestinoProducto that only hands that table name to the
' BusinessHelper base constructor.
Option Compare Text
Option Explicit On
Option Strict On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL

Public Class BdgDestinoProducto
  Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

  Private Const cnEntidad As String = "tbBdgMaestroDestinoProducto"

  Public Sub New()
    MyBase.New(BdgDestinoProducto.cnEntidad)
  End Sub
End Class
