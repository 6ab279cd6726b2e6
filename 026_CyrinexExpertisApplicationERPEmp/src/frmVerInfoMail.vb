''' <summary>
''' Shows, read-only, an e-mail sent in a mailing (the mailings query's VerInfoMail icon): the
''' address, the subject, the text and the files of the attachment and of the message; the caller
''' fills the boxes before showing it.
''' </summary>
Public Class frmVerInfoMail

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

End Class
