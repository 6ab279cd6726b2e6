' Builds a BusinessHelper for the entity tbFicherosModeloDeclaracionDatos by passing that name to
' the base constructor on creation.
Imports Cyrinex.Expertis.Engine.BE

Partial Public Class FicherosModeloDeclaracionDatos

    Inherits BusinessHelper

#Region "Constantes de la entidad de negocio"

    Private Const cnEntidad As String = "tbFicherosModeloDeclaracionDatos"

#End Region

#Region "Constructor"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

End Class
