''' <summary>
''' The SEPA direct debit mandates of customers' bank accounts (tbMaestroMandato: the customer and
''' its bank account IDClienteBanco, whether it is the account's default one, expired, and its state).
''' A sales invoice names the mandate its due dates are collected under (IDMandato).
''' </summary>
Public Class Mandato
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroMandato"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
