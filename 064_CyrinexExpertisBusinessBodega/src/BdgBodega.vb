''' <summary>The wineries grapes are received at (tbBdgBodega, keyed by IdBodega): the intake's and its queries' winery.</summary>
Public Class BdgBodega
    Inherits BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgBodega")
    End Sub
End Class
