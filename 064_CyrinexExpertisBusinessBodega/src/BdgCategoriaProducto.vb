' Business helper for tbBdgMaestroCategoriaProducto that only hands that table name to the
' BusinessHelper base constructor.
Option Compare Text
Option Explicit On
Option Strict On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL

Public Class BdgCategoriaProducto
  Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

  Private Const cnEntidad As String = "tbBdgMaestroCategoriaProducto"

  Public Sub New()
    MyBase.New(BdgCategoriaProducto.cnEntidad)
  End Sub
End Class
