''' <summary>The clones of the grape varieties (tbBdgClonVariedad: IDClonVariedad, DescClonVariedad, IDVariedad), kept by 005's BdgClonesVariedades grid through the view frmBdgClonVariedad.</summary>
Public Class BdgClonVariedad
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgClonVariedad"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
