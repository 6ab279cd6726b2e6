Partial Public Class MntoOT
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Private WithEvents MLotes As CommonClasses.LoteStockableUserDialog
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ulblProyectoOT As Engine.UI.UnderLineLabel
    Friend WithEvents ulblActivoComponente As Engine.UI.UnderLineLabel
    Friend WithEvents lblGarantia As Engine.UI.Label

    Public Sub New()
        MyBase.New()

        mUbicacion = String.Empty
        InitializeComponent()
        MLotes = New CommonClasses.LoteStockableUserDialog
        MLotes.Text = "Orden de trabajo"
        MLotes.ClaseMovimiento = CommonClasses.Shared.ClaseMovimiento.OrdenTrabajo
        MLotes.DataSource = Me.GridMaterialesCtrl
        'SC-12616
        MLotes.DataSchema.Cantidad = "QConsumida"
        'FIN SC-12616

        MSeries = New CommonClasses.NSerieStockableUserDialog()
        MSeries.Text = "OT"
        MSeries.ClaseMovimiento = CommonClasses.Shared.ClaseMovimiento.OrdenTrabajo
        MSeries.DataSource = Me.GridMaterialesCtrl
        'SC-12616
        MSeries.DataSchema.Cantidad = "Qconsumida"
        'FIN SC-12616
        MSeries.UsarColumnaSeleccion = True
        MSeries.ValorPorDefectoSeleccionEstado = "5"
        MSeries.Filtro.Add(New Engine.BooleanFilterItem("Disponible", True))
        MSeries.ModoRecuentoSalidas = CommonClasses.Shared.ModoRecuentoSalidas.TipoMovimiento
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents PicCabecera1 As Engine.UI.Panel
    Friend WithEvents FraEstadoOT As Engine.UI.Frame
    Friend WithEvents ChkImpresa As Engine.UI.CheckBox
    Friend WithEvents lblEstado As Engine.UI.Label
    Friend WithEvents CmbEstado As Engine.UI.ComboBox
    Friend WithEvents ClbFechaControl As Engine.UI.CalendarBox
    Friend WithEvents TxtIDOT As Engine.UI.TextBox
    Friend WithEvents UlblPrioridad As Engine.UI.UnderLineLabel
    Friend WithEvents AdvPrioridad As Engine.UI.AdvSearch
    Friend WithEvents UlblTipoOT As Engine.UI.UnderLineLabel
    Friend WithEvents AdvTipoOT As Engine.UI.AdvSearch
    Friend WithEvents CntNROT As Engine.UI.CounterTextBox
    Friend WithEvents TxtDescOT As Engine.UI.TextBox
    Friend WithEvents TabOT As Engine.UI.Tab
    Friend WithEvents TabPageCabecera As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageCondFacturacion As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageResumen As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPagePrevistos As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageControl As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageDCAs As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPrevistos As Engine.UI.Tab
    Friend WithEvents TabPagePrevistoMOD As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPagePrevistoMaterial As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPagePrevistoContrata As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPagePrevistoGasto As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabControl As Engine.UI.Tab
    Friend WithEvents TabPageControlMOD As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageControlMateriales As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageControlContrata As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageControlGasto As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents nbxGridMODImp As Engine.UI.NumericTextBox
    Friend WithEvents nbxGridMODImpParada As Engine.UI.NumericTextBox
    Friend WithEvents nbxGridMODHoras As Engine.UI.NumericTextBox
    Friend WithEvents nbxGridMOD As Engine.UI.NumericTextBox
    Friend WithEvents nbxGridMODParada As Engine.UI.NumericTextBox
    Friend WithEvents GridManoObra As Engine.UI.Grid
    Friend WithEvents nbxGridMat As Engine.UI.NumericTextBox
    Friend WithEvents GridMateriales As Engine.UI.Grid
    Friend WithEvents nbxGridContratasMOD As Engine.UI.NumericTextBox
    Friend WithEvents nbxGridContratas As Engine.UI.NumericTextBox
    Friend WithEvents nbxGridContratasGastos As Engine.UI.NumericTextBox
    Friend WithEvents nbxGridContratasParadas As Engine.UI.NumericTextBox
    Friend WithEvents nbxGridContratasMat As Engine.UI.NumericTextBox
    Friend WithEvents nbxGridContratasImpParadas As Engine.UI.NumericTextBox
    Friend WithEvents nbxGridContratasHoras As Engine.UI.NumericTextBox
    Friend WithEvents FraTotalMOD As Engine.UI.Frame
    Friend WithEvents nbxGridGastos As Engine.UI.NumericTextBox


End Class
