Partial Public Class MntoObraPresup
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Public Sub New()
        mDenyReadTrabajos = False
        mDenyInsertTrabajos = False
        mDenyUpdateTrabajos = False
        mDenyDeleteTrabajos = False
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents pnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents txtDescPresup As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtRevPresup As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblNumPresup As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtNumPresup As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Friend WithEvents lblEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblBarra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TabPresupuestos As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TabPageCabeceraPresup As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageTrabajo As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageCaracteristicas As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageSeguimiento As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents lblTexto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbUrlContrato As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents txtTexto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblNumeroPedido As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtNumeroPedido As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblURLContrato As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtURLContrato As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblFechaPeticion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaPeticion As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaEmision As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaEmision As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents GridCaracteristicas As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents OpenDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents pnlTrabajos As Cyrinex.Expertis.Engine.UI.Panel
    Private WithEvents FraCriterios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents rbtVerGrid As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rbtVerFicha As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents TabTrabajos As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents GridMediciones As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents FraImportesMedicionesPresup As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblTotalMedicion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTotalMedicion As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FraTotalesMat As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents pnlConfigVerMaterial As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlVerMaterial As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlConfigVerMod As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlVerMOD As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlConfigVerCentros As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlVerCentros As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlConfigVerGastos As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlVerGastos As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlConfigVerVarios As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlVerVarios As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlConfigVerMediciones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlVerMediciones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FraTotalesMOD As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FraTotalesCentros As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FraTotalesGastos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FraTotalesVarios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblTotalMaterialVenta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTotalMaterialVenta As Cyrinex.Expertis.Engine.UI.NumericTextBox
End Class
