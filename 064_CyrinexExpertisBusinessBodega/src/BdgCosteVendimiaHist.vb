''' <summary>
''' The harvests' processing costs charged to the wines, with the deposits that hold them (read-only, over
''' the view frmBdgCosteVendimiaHist): 005 BdgCICosteElaboracion looks up a harvest's lines by deposit.
''' </summary>
Public Class BdgCosteVendimiaHist
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "frmBdgCosteVendimiaHist"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
