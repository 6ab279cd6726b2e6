Option Compare Text

Imports System
Imports Cyrinex.Expertis.Engine.BE

Public Class FicheroParametros
    Inherits BusinessHelper
    ' Variable de Constantes de la Tabla del Buisness
    Private Const cnEntidad As String = "tbFicherosParametros"
    'Constructor de la clase FicheroParametros
    Public Sub New()
        ' The helper is bound to the table tbFicherosParametros, so all inherited data operations
        ' act on that table.
        MyBase.New(cnEntidad)
    End Sub
End Class
