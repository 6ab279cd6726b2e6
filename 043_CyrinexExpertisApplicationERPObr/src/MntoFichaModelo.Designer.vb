Partial Class MntoFichaModelo
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose( _
                            ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents TabFichaModelo As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents PicCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FraHipoteca As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblImporteHipoteca As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtImporteHipoteca As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblImporteAnticipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtImporteAnticipo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FraSuperficies As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblSuperficieGarage As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtSuperficieGarage As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblSuperficieGarageUtil As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtSuperficieGarageUtil As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblSuperficieTrasteroCubiertaUtil As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtSuperficieTrasteroCubiertaUtil As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblSuperficieConstruida As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtSuperficieConstruida As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblSuperficieTrastero As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtSuperficieTrastero As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblSuperficieUtil As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtSuperficieUtil As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblSuperficieTrasteroUtil As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtSuperficieTrasteroUtil As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblSuperficieTrasteroCubierta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtSuperficieTrasteroCubierta As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblPrecioViviendaA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPrecioViviendaA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblPrecioGarajeA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPrecioGarajeA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblLetra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtLetra As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblPiso As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPiso As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblEdificio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtEdificio As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FraLinea As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblNumeroTrasteroCubierta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtNumeroTrasteroCubierta As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblNumeroTrastero As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtNumeroTrastero As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblNumeroGarage As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtNumeroGarage As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblImpTotalA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtImpTotalA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblImpIvaA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtImpIvaA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblImpVentaA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtImpVentaA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblPrecioTrasteroA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPrecioTrasteroA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblIDTipoIVA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescTipoIVA As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblInscripcion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtInscripcion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblFinca As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtFinca As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblFolio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtFolio As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblLibro As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtLibro As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblCuotaParticipacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtCuotaParticipacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblRespHipotecaria As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtRespHipotecaria As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblCuotaHipotecaria As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtCuotaHipotecaria As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblCuotaPartTrasteroSotano As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtCuotaPartTrasteroSotano As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblCuotaPartGarage As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtCuotaPartGarage As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblMetrosZonasComunes As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtMetrosZonasComunes As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents advIDTipoIVA As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents pnlVencimientos As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblVencimientos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescTipoLocal As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulDescObra As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lbliIdClaseLocal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIDClaseLocal As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblNObra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmdContratoTipo As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FraDescripciones As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblDescripcion4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDescripcion4 As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDescripcion3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDescripcion3 As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDescripcion2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDescripcion2 As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDescripcion1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDescripcion1 As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents pnlObservaciones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents txtTexto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Panel2 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblTexto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents GridCadencia As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridVtos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents txtNObra As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents cmdContratoTipoWord As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents lblURLContratoTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtURLContratoTipo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents OpenDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TabPageFichaModelo As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageVencimientos As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageContratos As Janus.Windows.UI.Tab.UITabPage

End Class
