' Declares the public WithEvents control fields of the MntoObras maintenance form, which inherits
' SimpleMnto: labels, combo boxes, numeric and plain text boxes, panels, frames, a radio button,
' and a tab with pages and grids. Because each field is WithEvents, any method with a Handles
' clause naming it follows the control the field currently holds, so assigning a new control moves
' those handlers with it.
#Region " Imports "

Imports Cyrinex.Expertis.Engine.UI

#End Region

Partial Public Class MntoObras
  Inherits SimpleMnto

  Public WithEvents lblTipoFacturacion As Label
  Public WithEvents cbxTipoFacturacion As ComboBox
  Public WithEvents lblUDMedida As Label
  Public WithEvents lblQPrev As Label
  Public WithEvents lblCodTrabajo As Label
  Public WithEvents cbxIDUDMedida As ComboBox
  Public WithEvents lblImpUnitario As Label
  Public WithEvents txtImpUnitario As NumericTextBox
  Public WithEvents txtQPrev As NumericTextBox
  Public WithEvents txtDescTrabajo As TextBox
  Public WithEvents lblTipoTrabajo As Label
  Public WithEvents lblSubTipoTrabajo As Label
  Public WithEvents txtCodTrabajo As TextBox
  Public WithEvents pnlGridTrabajo As Panel
  Public WithEvents pnlFichaTrabajo As Panel
  Public WithEvents pnlFichaTrabajoTop As Panel
  ''' <summary>
  ''' Four amount boxes with their labels; a second set of four follows for the grid frame, so a
  ''' change to one set usually needs the same change in the other.
  ''' </summary>
  Public WithEvents txtFacturadoTrabajo As NumericTextBox
  Public WithEvents txtRealTrabajo As NumericTextBox
  Public WithEvents txtPrevistoVentaTrabajo As NumericTextBox
  Public WithEvents txtPrevistoTrabajo As NumericTextBox
  Public WithEvents lblPrevTrabajo As Label
  Public WithEvents lblPrevVentaTrabajo As Label
  Public WithEvents lblRealTrabajo As Label
  Public WithEvents lblFactTrabajo As Label
  Public WithEvents pnlFichaTrabajoFill As Panel
  Public WithEvents txtTextoTrabajo As TextBox
  Public WithEvents lblTextoTrabajo As Label
  Public WithEvents FraImportesTrabajoFicha As Frame
  Public WithEvents FraImportesTrabajoGrid As Frame
  Public WithEvents txtFacturadoTrabajoGrid As NumericTextBox
  Public WithEvents txtRealTrabajoGrid As NumericTextBox
  Public WithEvents txtPrevistoVentaTrabajoGrid As NumericTextBox
  Public WithEvents txtPrevistoTrabajoGrid As NumericTextBox
  Public WithEvents lblPrevTrabajoGrid As Label
  Public WithEvents lblPrevVentaTrabajoGrid As Label
  Public WithEvents lblRealTrabajoGrid As Label
  Public WithEvents lblFactTrabajoGrid As Label
  ''' <summary>
  ''' Four further amount boxes with no label fields of their own.
  ''' </summary>
  Public WithEvents txtCosteFacturado As NumericTextBox
  Public WithEvents txtCosteReal As NumericTextBox
  Public WithEvents txtCostePrevVenta As NumericTextBox
  Public WithEvents txtCostePrev As NumericTextBox
  Public WithEvents txtDuracionPrev As NumericTextBox
  Public WithEvents rbtPrevObra As RadioButton
  Public WithEvents TabPrevistos As Tab
  ''' <summary>
  ''' The pages are typed as Janus UITabPage, while their container uses the imported Tab type.
  ''' </summary>
  Public WithEvents TabPageMaterialesPrev As Janus.Windows.UI.Tab.UITabPage
  Public WithEvents GridMaterialPrev As Grid
  Public WithEvents TabPageModPrev As Janus.Windows.UI.Tab.UITabPage
  Public WithEvents GridMODPrev As Grid
  Public WithEvents TabPageCentrosPrev As Janus.Windows.UI.Tab.UITabPage
End Class
