Option Compare Text

Partial Class MntoAccionFormativa
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents TabAccionFormacion As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents lblIdEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblObjetivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtObjetivo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblCodAccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDescAccion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ulDescEmpresa As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents TabPageParticipantes As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents cttCodAccion As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Friend WithEvents lblAño As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents cboAño As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents ntbIdOrden As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblIdOrden As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TabPageDatosAF As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents pnlTotalParticipantes As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblTotalParticipantes As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbTotalParticipantes As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents GridParticipantes As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents FrameRealizado As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents txtEficacia As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ntbSatisfaccion As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ntbCosteTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbCosteOtros As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbCosteFuncionamiento As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbCosteDocumentacion As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbCosteMateriales As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbCosteParticipantes As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbCosteFormador As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblCosteFormador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCosteParticipantes As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCosteMateriales As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCosteDocumentacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCosteFuncionamiento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCosteOtros As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCosteTotal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblSatisfaccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblEficacia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbNumParticipantesReal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtHorario As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtLugar As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ntbHorasDuracionReal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents clbFechaFinReal As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents clbFechaInicioReal As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents txtFormador As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblFormador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaInicioReal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaFinReal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblHorasDuracionReal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblLugar As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblHorario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblNumParticipantesReal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FramePrevisto As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ntbNumParticipantesPrev As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbCostePrev As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbHorasDuracionPrev As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtPeriodoPrev As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblPeriodoPrev As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblHorasDuracionPrev As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCostePrev As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblNumParticipantesPrev As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents chbPrevisto As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chbRealizado As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents pnlComentarios As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlLblObservaciones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents txtTexto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblComentarios As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIdGrupoFormacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdGrupoFormacion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulDescGrupoFormacion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents TabPageSubvenciones As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents Panel2 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents chbSubvencionadaHobetuz As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chbSubvencionadaTripartita As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents lblIdAgrupacionTripartita As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdAgrupacionTripartita As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulDescAgrupacion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents cmbTipoOrigen As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblTipoOrigen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents cmbIDNivel As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblNivel As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbIDModalidad As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblModalidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents btnObjetivo As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbSearchAgrupacionTripartita As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ulGrupo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulNumero As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents TabPageEncuesta As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents txtCosteTotalFinanciado As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblCosteTotalFinanciado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents GridEncuestas As Cyrinex.Expertis.Engine.UI.Grid
End Class
