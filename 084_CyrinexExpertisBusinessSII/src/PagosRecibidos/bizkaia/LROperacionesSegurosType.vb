' Holds private state for the partial LROperacionesSegurosType class: an array of declaration
' details and a breakdown-type value.
Imports System.Xml.Serialization

Namespace PagosRecibidos.bizkaia
    Partial Public Class LROperacionesSegurosType

        Private detDeclaracionOperacionesSegurosField() As LROperacionesSegurosTypeDetDeclaracionOperacionesSeguros

        Private tipoDesgloseField As TipoDesgloseLROperacionesSegurosType

    End Class

End Namespace
