''' <summary>The suppliers that work for a centre (tbCentroProveedor, keyed by IDCentro and IDProveedor): the subcontractors of its operations.</summary>
Public Class CentroProveedor
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbCentroProveedor"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

End Class
