''' <summary>
''' The warehouse transfers the rental screen generates for its material (one row of the transfer
''' each), kept while the rental is open.
''' </summary>
Public Class TransferenciasAlmacenCollection
    Inherits System.Collections.ObjectModel.Collection(Of DataRow)
End Class
