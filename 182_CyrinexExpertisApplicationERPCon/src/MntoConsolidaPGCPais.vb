''' <summary>
''' Grid maintenance screen that adds no members to inherited GridMnto behaviour.
''' </summary>
Public Class MntoConsolidaPGCPais

    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

End Class
