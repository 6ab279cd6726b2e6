' Holds remittance data: an advance flag plus the credit and cancellation dates with their
' references.
Option Compare Text

Imports System.Xml.Serialization

<Serializable()> _
Public Class ProcessInfoRemesa

    Public Anticipo As Boolean
    Public FechaAbono As Date
    Public ReferenciaAbono As String
    Public FechaCancelacion As Date
    Public ReferenciaCancelacion As String

End Class
