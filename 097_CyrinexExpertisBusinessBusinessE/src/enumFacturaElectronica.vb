Namespace Cyrinex.Expertis.Business.BusinessEnum

    ''' <summary>
    ''' The electronic files of a sales invoice (036's printing screen: the customer's permission,
    ''' tbMaestroCliente.FacturaElectronica, and which files the invoice has): none, the PDF, the
    ''' Facturae XML, or both; the values of enumPermisoFactElec.
    ''' </summary>
    Public Enum enumFacturaElectronica
        Ninguno = enumPermisoFactElec.PermisoNinguno
        PDFFacturae = enumPermisoFactElec.PermisoPDF
        XMLFacturae = enumPermisoFactElec.PermisoFacturae
        PDFXMLFacturae = enumPermisoFactElec.PermisoAmbos
    End Enum

End Namespace
