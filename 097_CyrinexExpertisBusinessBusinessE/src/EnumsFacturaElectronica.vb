Namespace Cyrinex.Expertis.Business.BusinessEnum

    ''' <summary>
    ''' What a customer accepts of the electronic invoice (tbMaestroCliente.FacturaElectronica): no
    ''' file, the invoice as PDF, as a Facturae XML file, or either. 016's CIActFactElecClientes sets
    ''' it for the customers checked; 029's FrmSelFactElec offers the formats the customer accepts
    ''' (its names for the same values: None, OnlyPDF, OnlyXML, PDFandXML).
    ''' </summary>
    Public Enum enumPermisoFactElec
        PermisoNinguno = 0
        PermisoPDF = 1
        PermisoFacturae = 2
        PermisoAmbos = 3
        None = PermisoNinguno
        OnlyPDF = PermisoPDF
        OnlyXML = PermisoFacturae
        PDFandXML = PermisoAmbos
        ' ... and 029's checks of the invoices to generate: no file (NoAcepta), the PDF (NoEmail), the
        ' Facturae XML (SoloEmail), either (Forzar, also what the dialog offers for several invoices).
        NoAcepta = PermisoNinguno
        NoEmail = PermisoPDF
        SoloEmail = PermisoFacturae
        Forzar = PermisoAmbos
    End Enum

End Namespace
