Option Strict Off
Option Explicit On

Partial Public Class CIEmpresasAvanzadas
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    Friend WithEvents lblIDSubFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIdArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIdTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDSubFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents txtImporteHasta As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblImporteHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtImporteDesde As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblImporteDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblZona As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents advIDZona As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblCentroGestion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents advIDCentroGestion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Separator2 As Janus.Windows.UI.CommandBars.UICommand
End Class
