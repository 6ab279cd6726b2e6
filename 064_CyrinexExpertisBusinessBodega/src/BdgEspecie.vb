Namespace Global.Cyrinex.Expertis.Business.BodegaCuadernoCampo

    ''' <summary>
    ''' Plant species of the field notebook (tbBdgEspecie: IDEspecie, DescEspecie); the grape
    ''' varieties (005's BdgVariedad) name the species they belong to.
    ''' </summary>
    Public Class BdgEspecie
        Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
        Private Const cnEntidad As String = "tbBdgEspecie"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
