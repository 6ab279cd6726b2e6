' Holds the IDs of deleted order-structure lines in a Hashtable.
Option Compare Text
Option Strict On
Option Explicit On

Public Class LineasOrdenEstructuraEliminadas

#Region " Declaraciones "
    Public IDLineas As Hashtable = New Hashtable
#End Region

End Class
