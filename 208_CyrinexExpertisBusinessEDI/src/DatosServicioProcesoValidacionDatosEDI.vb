' Pairs an error type value with a Boolean group flag.
Option Compare Text
Option Explicit On 
Option Strict On
Friend Class DatosServicioProcesoValidacionDatosEDI
  Public TipoError As TipoErrorDatosEDICabacera
  Public Grupo As Boolean
End Class
