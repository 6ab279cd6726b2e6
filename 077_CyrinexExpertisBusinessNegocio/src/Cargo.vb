''' <summary>Positions of the contact persons (tbMaestroCargo: IDCargo, DescCargo), kept by 026's MntoCargo.</summary>
Public Class Cargo
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroCargo"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
