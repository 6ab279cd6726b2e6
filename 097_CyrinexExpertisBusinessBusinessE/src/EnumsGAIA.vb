Namespace Cyrinex.Expertis.Business.BusinessEnum

    ''' <summary>
    ''' The GAIA Net Exchange platform's formats (protocols, channels) of a document (029's GAIA
    ''' screens; tbGAIADirectorios, the platform's DocFormat). Its texts in the system's enumerations
    ''' are the platform's names, which the documents' query filters by. The screens' other names
    ''' for the same formats follow.
    ''' </summary>
    Public Enum enumGAIAProtocol
        PDF_EMAIL = 0
        UBL20 = 1
        eDefault = 2
        BULK_PARTIES = 3
        PREFERENCES = 4
        Q43 = 5
        STATUS = 6
        PDF_X400 = 7
        DEBTSCLIENT = 8
        SND_DOC_DEBTS_BFB = 9
        SND_DOC_DEBTS_PERPERMISSION = 10
        SEND_DOCUMENTS = 11
        PERMISSIONS = 12
        PERPERMISSIONS = 13
        DOCINFORMERS = 14
        gaiaText = 15
        gaiaTxt = 16
        gaiaXlsx = 17
        gaiaXls = 18
        alertaProtocol = 19
        ePDF_EMAIL = PDF_EMAIL
        gaiaPdf = PDF_EMAIL
        PDFZipMail = PDF_EMAIL
        eUbl20 = UBL20
        SendCExNET = UBL20
        Default_TOP_CERES = eDefault
        eBulk = BULK_PARTIES
        ePreferences = PREFERENCES
        eQ43 = Q43
        eStatus = STATUS
    End Enum

    ''' <summary>The role of a document sent through GAIA.</summary>
    Public Enum enumGAIARole
        Sender = 0
        Preferences = 1
        DocInformers = 2
        Invoice = 3
        Order = 4
        DeliveryNote = 5
    End Enum

    ''' <summary>What the mail a GAIA document is announced with offers (tbGAIAPreferencias.TipoEnvioCorreo, pdf_mail.template).</summary>
    Public Enum enumGAIATipoEnvioCorreo
        AccederWeb = 0
    End Enum

    ''' <summary>Whether GAIA mails again and warns the sender of a document not downloaded (tbGAIAPreferencias.TipoReenvioAviso).</summary>
    Public Enum enumGAIATipoReenvioAviso
        resend_and_warn = 0
        only_resend = 1
        only_warn = 2
        none = 3
    End Enum

    ''' <summary>The kinds of files downloaded from GAIA, each to its folder (tbGAIADirectorios.FormatoFichero).</summary>
    Public Enum enumGAIAFormatoFichero
        EMAIL = 0
        AEAT430 = 1
        AEAT415 = 2
        CSB43 = 3
    End Enum

End Namespace
