Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Partial Public Class BdgCtrlOperacion
    Inherits System.Windows.Forms.UserControl

    Public WithEvents GrdOperacionMaterial As Grid
    Public WithEvents SplGlobales2 As System.Windows.Forms.SplitContainer
    Public WithEvents FrmCentroGlobal As Frame
    Public WithEvents GrdOperacionCentro As Grid
    Public WithEvents SplGlobales3 As System.Windows.Forms.SplitContainer
    Public WithEvents FrmMODGlobal As Frame
    Public WithEvents GrdOperacionMOD As Grid
    Public WithEvents FrmGrupoOperariosGlobal As Frame
    Public WithEvents ULblDescHoraGlobal As UnderLineLabel
    Public WithEvents AdvIDHoraGlobal As AdvSearch
    Public WithEvents LblTipoHoraGlobal As Label
    Public WithEvents LblFactorGlobal As Label
    Public WithEvents CmbFactorGlobal As ComboBox
    Public WithEvents NtbCantidadGlobal As NumericTextBox
    Public WithEvents CmdAsignarOperariosGrupoGlobal As Button
    Public WithEvents ULblDescGrupoGlobal As UnderLineLabel
    Public WithEvents AdvIDGrupoGlobal As AdvSearch
    Public WithEvents LblGrupoGlobal As Label
    Public WithEvents FrmVariosGlobal As Frame
    Public WithEvents GrdOperacionVarios As Grid
    Public WithEvents PnlCabecera As Panel
    Public WithEvents FraTipoOperacion As Frame
    Public WithEvents FraOperacion As Frame
    Public WithEvents pnlDatosOperacion As Panel
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
    Public WithEvents pnlRight As Panel
    Public WithEvents FraTotales As Frame
    Friend WithEvents FraObservaciones As Frame
    Public WithEvents TxtObservaciones As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FraOperacionComplementaria As Frame
    Public WithEvents ulblOperacionComplementaria As UnderLineLabel
    Public WithEvents Label1 As Label
    Public WithEvents SplitDatosOperacion As System.Windows.Forms.SplitContainer
    Public WithEvents FraImputacionesGlobales As Frame
    Public WithEvents FraImputacionesDestino As Frame
    Public WithEvents LblCantidadGlobal As Label
    Public WithEvents FraGeneradoDesdeAV As Frame
    Public WithEvents lblGeneradoDesdeAV As Label

    Protected WithEvents mLotes As LoteStockableUserDialog
    Protected WithEvents mLotesVino As LoteStockableUserDialog

    Public Property TotalPendienteReal() As Double
        Get
            Return MDblTotalPendienteReal
        End Get
        Set(ByVal value As Double)
            MDblTotalPendienteReal = value
        End Set
    End Property

End Class
