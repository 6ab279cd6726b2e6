''' <summary>The barrels (tbBdgBarrica, keyed by IDBarrica): description, capacity, the supplier they were bought from and the year (AñoCompra), their wood, toast, origin and the structure they stand in, lot, how many times they were used (Utilizadas) and a note; kept by 005's BdgBarrica.</summary>
Public Class BdgBarrica
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgBarrica"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
