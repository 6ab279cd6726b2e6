''' <summary>
''' Empty class declaring no base type and no members here.
''' </summary>
Public Class MntoConsolidaTipoApunte

End Class
