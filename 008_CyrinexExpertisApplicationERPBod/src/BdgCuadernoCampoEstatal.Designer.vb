<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgCuadernoCampoEstatal
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
    Friend WithEvents PanelCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PanelTabsCuaderno As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents TabCuadernoCampoEstatal As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents UiTabPageGeneral As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents ctbIDCuaderno As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Friend WithEvents LblCuaderno As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents FraExplotacion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblRazonSocial As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtRazonSocial As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtNRegistroAutonomico As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtNIFExplotacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblNIF As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblRegistroExp As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtNRegistroNacional As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblNRegNacional As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDireccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtCodPostalExplotacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblCodPostalExplotacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPoblacionExplotacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblPoblacionExplotacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDireccionExplotacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtProvinciaExplotacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblProvinciaExplotacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTelefonoMovilExplotacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblTelefonoMovilExplotacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTelefonoFijoExplotacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblTelefonoFijoExplotacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtEmailExplotacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblEmailExplotacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FraRepresentanteExplotacion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents txtCifRepresentante As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblCifRepresentante As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtNombreRepresentante As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblNombreRepresentante As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCodPostalRepresentante As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPoblacionRepresentante As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblPoblacionRepresentante As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDireccionRepresentante As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblDireccionRepresentante As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTipoRepresentante As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblTipoRepresentante As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtProvinciaRepresentante As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblProvinciaRepresentante As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtCodPostalRepresentante As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtTelefonoRepresentante As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblTelefonoRepresentante As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtEmailRepresentante As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblEmailRepresentante As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDescCuaderno As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblDescCuaderno As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents UiTabPageInfGeneral As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents GridAsesores As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridOperarios As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridCentros As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents UiTabPageFincas As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents PanelFincas As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GridFincasSigpac As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents PanelZonas As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GridZonas As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents fraFitosanitarios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ChkLocales As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkPostcosecha As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkSemilla As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkTransporte As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents UiTabPageTratFitosanitarios As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents Panel2 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents TabFitosanitario As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents UiTabPageParcela As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridFitoParcela As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents UiTabPageParcelaAsesorada As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridParcelaAsesorada As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents UiTabPageSemilla As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridSemilla As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents UiTabPagePostcosecha As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridPostcosecha As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents UiTabPageLocales As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridLocales As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents UiTabPageTansporte As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridTransporte As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents UiTabPageAnalisisFitosanitarios As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridAnalisisFitosanitarios As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents UiTabPageVentas As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridVentas As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents UiTabPageFertilizacion As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridFertilizacion As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents Observaciones As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabFincasZonas As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents UiTabPageFinca As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPageZona As Janus.Windows.UI.Tab.UITabPage

    Protected cnABRIR_ZONA As String = "Abrir Zona"
    Protected cnABRIR_FINCA_SIGPAC As String = "Abrir Finca Sigpac"
    Protected cnABRIR_FINCA_PADRE As String = "Abrir Finca Padre"
    Protected cnABRIR_FINCA_TRABAJO As String = "Abrir Finca Trabajo"
    Protected cnABRIR_OBRA As String = "Abrir Obra"
    Protected cnABRIR_OBRA_PADRE As String = "Abrir Obra Padre"
    Protected cnABRIR_OBRA_CAMPAÑA As String = "Abrir Obra Campaña"
    Protected cnABRIR_ARTICULO As String = "Abrir Artículo"
    Protected cnABRIR_OPERARIO As String = "Abrir Operario"
    Protected cnABRIR_CENTRO As String = "Abrir Centro"
    Protected cnABRIR_PARTE_AGRUPADO As String = "Abrir Parte Agrupado"
    Protected cnABRIR_ANALISIS_CABECERA As String = "Abrir Análisis"
    Protected cnABRIR_AV As String = "Abrir Albarán de Venta"
    Protected cnABRIR_FV As String = "Abrir Factura de Venta"
    Protected cnABRIR_CLIENTE As String = "Abrir Cliente"

End Class
