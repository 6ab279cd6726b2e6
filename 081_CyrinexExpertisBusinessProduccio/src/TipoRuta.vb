' Business entity bound to table tbTipoRuta; its constructor passes that name to BusinessHelper,
' and it adds no members of its own.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine

#Region " TipoRuta "
Public Class TipoRuta
    Inherits BusinessHelper

#Region " Constructor "
    Private Const cnEntidad As String = "tbTipoRuta"

    Public Sub New()
        MyBase.New(cnEntidad)

    End Sub
#End Region

End Class
#End Region
