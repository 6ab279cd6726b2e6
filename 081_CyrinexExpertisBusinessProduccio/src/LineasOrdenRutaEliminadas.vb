' Shared set of route-line IDs already removed by cascade, keyed and valued by ID.
Option Compare Text

Public Class LineasOrdenRutaEliminadas
  Public IDLineas As New Hashtable
End Class
