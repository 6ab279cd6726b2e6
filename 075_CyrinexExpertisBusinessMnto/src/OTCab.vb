' Holds one order header row in the public DrCab field.
Option Compare Text
Public Class OTCab
    Public DrCab As DataRow

End Class
