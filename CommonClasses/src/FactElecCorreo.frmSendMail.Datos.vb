Namespace Global.Cyrinex.Expertis.Application.ERP.FactElecCorreo

    Partial Public Class frmSendMail

        ''' <summary>
        ''' The mails the dialog is asked for (one per document: address and attachment), as the
        ''' caller built them before showing it (the purchase order printing, 218).
        ''' </summary>
        Public Property fData() As Cyrinex.Expertis.Business.General.MailOptionsInfo

    End Class

End Namespace
