' Option Compare Text makes every string comparison in this file case-insensitive. The partial
' class holds translated captions, builds the designer controls at construction, keeps two helper
' objects for the instance and releases the designer container on disposal.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BE
Imports Cyrinex.Expertis.Business.Mnto
Imports Cyrinex.Expertis.Business.Obras
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine.UI

Partial Class MntoAlquiler
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    ''' <summary>
    ''' Each caption passes through ExpertisApp.Traslate once per instance, as fields initialize
    ''' before the constructor body and so before InitializeComponent.
    ''' </summary>
    Private cnDIRECCIONENVIOFACTURA As String = ExpertisApp.Traslate("Dirección Envío-Factura")
    Private cnPERSONASCONTACTO As String = ExpertisApp.Traslate("Personas de Contacto")
    Private cnRIESGOCLIENTE As String = ExpertisApp.Traslate("Riesgo del Cliente")
    Private cnABRIRCLIENTE As String = ExpertisApp.Traslate("Abrir Cliente")
    Private cnSEGUIMIENTO As String = ExpertisApp.Traslate("Seguimiento Alquiler")
    Private cnINCIDENCIASFACTURACION As String = ExpertisApp.Traslate("Incidencias en la Facturación")
    Private cnAVISOSRETORNO As String = ExpertisApp.Traslate("Avisos de Retorno")
    Private cnRETORNOSMATERIAL As String = ExpertisApp.Traslate("Retornos de Material")
    Private cnPREFACTURACION As String = ExpertisApp.Traslate("Prefacturación")
    Private cnFACTURACION As String = ExpertisApp.Traslate("Facturación")
    Private cnCAMBIARCLIENTE As String = ExpertisApp.Traslate("Cambiar Cliente del Alquier")

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Both objects are created with the instance, so other parts of the class find them set.
    ''' </summary>
    Private objTransferencias As New TransferenciasAlmacenCollection
    Private ndTrabajos As New ProviderNeededData()

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only an explicit Dispose passes true, and only then is the container released; the base
        ' call always runs.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
