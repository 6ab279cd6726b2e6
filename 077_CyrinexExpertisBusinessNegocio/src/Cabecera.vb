''' <summary>
''' Base of the header data that a document process builds from grouped origin rows (the header of a
''' delivery note, an order, ...) before it becomes the document's header row; documents keep it
''' in their Cabecera and LoadEntityHeader takes it.
''' </summary>
<Serializable()> Public Class Cabecera
End Class
