' Declares the controls of the BdgMntoDeclaracion form, a SimpleMnto subclass, as public
' WithEvents fields: labels, text, date and counter boxes, a search box, a tab control with its
' pages, grids, frames, split containers and an image list. No control is created here. Each field
' stays Nothing until code assigns it, so handlers bound through Handles clauses receive no events
' before that assignment.
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DM
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.UI.GridBase
Imports Cyrinex.Expertis.Business.BusinessEnum

Partial Public Class BdgMntoDeclaracion
    Inherits SimpleMnto

    ''' <summary>
    ''' WithEvents lets handlers bind to these fields through Handles clauses. Assigning a new
    ''' control to a field moves those handlers from the old control to the new one. Renaming or
    ''' removing a field breaks any Handles clause that names it.
    ''' </summary>
    Public WithEvents pnlCabecera As Panel
    ''' <summary>
    ''' Because the fields are Public, code outside the class can read or replace any control, which
    ''' also moves its Handles-bound handlers.
    ''' </summary>
    Public WithEvents TbcModelos As Tab
    ''' <summary>
    ''' UITabPage is written with its full Janus namespace, so this field's type does not depend on
    ''' the imports above. The same holds for the other tab pages.
    ''' </summary>
    Public WithEvents UiTabPageModelo55X As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents lblDeclaracion As Label
    Public WithEvents cntNDeclaracion As CounterTextBox
    Public WithEvents ClbFechaHasta As CalendarBox
    Public WithEvents lblFechaHasta As Label
    Public WithEvents ClbFechaDesde As CalendarBox
    Public WithEvents lblFechaDesde As Label
    Public WithEvents txtDescDeclaracion As TextBox
    Public WithEvents lblDescModelo As Label
    Public WithEvents fwiTexto As TextBox
    Public WithEvents lblPeriodo As Label
    Public WithEvents lblAño As Label
    Public WithEvents GridModelo55X As Grid
    Public WithEvents fwiPeriodo As TextBox
    Public WithEvents fwiAño As TextBox
    Public WithEvents lblIDModelo As Label
    Public WithEvents advIDModelo As AdvSearch
    Public WithEvents ulblDescModelo As UnderLineLabel
    ''' <summary>
    ''' SplitContainer is qualified with System.Windows.Forms, so it resolves to the standard
    ''' WinForms type rather than through the imported namespaces. SplModelo548 and SplINFOVI are
    ''' declared the same way.
    ''' </summary>
    Public WithEvents SplModelo55X As System.Windows.Forms.SplitContainer
    Public WithEvents GridModelo55XTotales As Grid
    Public WithEvents FraModelo As Frame
    Public WithEvents UiTabPageRegEmbotellado As Janus.Windows.UI.Tab.UITabPage
    ''' <summary>
    ''' ImageList is a component, not a control, so it never appears on the form's surface.
    ''' </summary>
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
    Public WithEvents UiTabPageRegEntSalVinos As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents UiTabPageRegMovProductos As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents UiTabPageRegProcesoPractica As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents UiTabPageObservaciones As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents FraObservaciones As Frame
    Public WithEvents cboEstado As ComboBox
    Public WithEvents lblEstado As Label
    Public WithEvents GridModeloRegEmbotellado As Grid
    Public WithEvents GridModeloRegMvtoProducto As Grid
    Public WithEvents GridModeloRegEntradasSalidasVino As Grid
    Public WithEvents GridModeloRegProcesoPractica As Grid
    Public WithEvents SplModelo548 As System.Windows.Forms.SplitContainer
    Public WithEvents GridModelo548 As Grid
    Public WithEvents GridModelo548Totales As Grid
    Public WithEvents SplINFOVI As System.Windows.Forms.SplitContainer
End Class
