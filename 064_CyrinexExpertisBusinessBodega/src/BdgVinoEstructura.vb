''' <summary>
''' What each wine is made of (tbBdgVinoEstructura, keyed by IDVino and IDVinoComponente): the
''' quantity of each wine that went into it; an operation's save writes the structure of the wines
''' it makes.
''' </summary>
Public Class BdgVinoEstructura
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgVinoEstructura"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
