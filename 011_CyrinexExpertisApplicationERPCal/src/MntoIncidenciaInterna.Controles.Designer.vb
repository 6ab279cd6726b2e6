<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MntoIncidenciaInterna

    ' The rest of the form's designer code: the controls InitializeComponent builds, its container,
    ' and the constructor, which builds them and wires the handlers of the screen's code to them.

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        AddHandler Me.AdvAlbaran.SelectionChanged, AddressOf AdvAlbaran_SelectionChanged
        AddHandler Me.AdvNOrden.SelectionChanged, AddressOf AdvNOrden_SelectionChanged
        AddHandler Me.AdvArticulo.SelectionChanged, AddressOf AdvArticulo_SelectionChanged
        AddHandler Me.AdvArticulo.SetPredefinedFilter, AddressOf AdvArticulo_SetPredefinedFilter
        AddHandler Me.AdvLote.NotInList, AddressOf AdvLote_NotInList
        AddHandler Me.advNSerie.NotInList, AddressOf advNSerie_NotInList
        AddHandler Me.AdvLote.SelectionChanged, AddressOf AdvLote_SelectionChanged
        AddHandler Me.AdvLote.SetPredefinedFilter, AddressOf AdvLote_SetPredefinedFilter
        AddHandler Me.advNSerie.SetPredefinedFilter, AddressOf advNSerie_SetPredefinedFilter
        AddHandler Me.NtbQRecuperada.ValueChanged, AddressOf NtbQRecuperada_ValueChanged
        AddHandler Me.NtbPrecioSeleccion.ValueChanged, AddressOf NtbPrecioSeleccion_ValueChanged
        AddHandler Me.CmdComentario.Click, AddressOf CmdComentario_Click
        AddHandler Me.CmdTexto.Click, AddressOf CmdTexto_Click
        AddHandler Me.NtbQPieza.ValueChanged, AddressOf NtbPrecioSeleccion_ValueChanged
        AddHandler Me.NtbPrecioPieza.ValueChanged, AddressOf NtbPrecioSeleccion_ValueChanged
        AddHandler Me.NtbQTiempoSeleccion.ValueChanged, AddressOf NtbPrecioSeleccion_ValueChanged
        AddHandler Me.NtbQTiempoRecuperacion.ValueChanged, AddressOf NtbPrecioSeleccion_ValueChanged
        AddHandler Me.NtbPrecioRecuperacion.ValueChanged, AddressOf NtbPrecioSeleccion_ValueChanged
        AddHandler Me.NtbOtrosCostes.ValueChanged, AddressOf NtbPrecioSeleccion_ValueChanged
        AddHandler Me.NtbCosteTransporte.ValueChanged, AddressOf NtbPrecioSeleccion_ValueChanged
        AddHandler Me.NtbQRechazada.ValueChanged, AddressOf NtbQRecuperada_ValueChanged
        AddHandler Me.NtbQRecepcionada.ValueChanged, AddressOf NtbQRecuperada_ValueChanged
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents TbcIncidencia As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TabPagepicDetalle As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents FrmDetalleInc2 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblQRecepcionada As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblQRecuperada As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbQRecuperada As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblQRechazada As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbQRechazada As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblPorcentajeDef As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblPorcentaje As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FrmDetalleInc As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ULblOperario As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ULblCausaRechazo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents CmdTexto As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents lblfwiCentro As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblCentro As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvCentro As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIDArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblLote As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiResponsable As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblResponsable As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvResponsable As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIDLocalizacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents UlblLocalizacion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvLocalizacion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiIDCausa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblCausa As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvCausa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiIDCuenta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblCuenta As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvCuenta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ChkControladoCalidad As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkControladoAdmon As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents lblIDCausaRechazo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCausaRechazo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblUbicacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblDescIncidencia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FrmDetalleInc3 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents AdvAlbDevol As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents CmdComentario As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents LblAlbaranDevolucion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ChkCerrada As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents LblIncidenciaProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtIncidenciaProveedor As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblFechaCierre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaCierre As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblTextoCierre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TabPagepicGasto As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents FrmGasto2 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents TxtTextoRecuperacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiImporteAbono As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiImporteAbono As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FrmGasto1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblSimMoneda As System.Windows.Forms.TextBox
    Friend WithEvents Line4 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents Line5 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents Line6 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents Line2 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents Line1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents Line3 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents LblHoSelec As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblQPieza As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbQPieza As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblPrecioPieza As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbPrecioPieza As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblQTiempoSeleccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbQTiempoSeleccion As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblQTiempoRecuperacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbQTiempoRecuperacion As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbOtrosCostes As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblPrecioRecuperacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbPrecioRecuperacion As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblPrecioSeleccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbPrecioSeleccion As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbTotalGasto As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblHoRecup As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbCosteTransporte As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblOtrosCostes As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCosteTransporte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTotalGastos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbTotalPieza As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbTotalSeleccion As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbTotalRecuperacion As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents TabPagepicProtocolo As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridProtocolo As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents TabPagepicSeguimiento As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridSeg As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPagepicAccion As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridAccion As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPagepicInfo As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TxtObservaciones As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents PnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FrmCabecera2 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblAlbaran As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaAlbaran As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtLineaAlbaran As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents AdvAlbaran As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblNOrden As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvNOrden As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FrmCabecera As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents txtSuReclamacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblSuReclamacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIncidencia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CntIncidencia As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Friend WithEvents LblFechaIncidencia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaIncidencia As Cyrinex.Expertis.Engine.UI.CalendarBox

End Class
