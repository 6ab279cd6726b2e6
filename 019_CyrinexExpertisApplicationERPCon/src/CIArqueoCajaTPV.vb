' Declares the controls and shared state of a partial form class derived from CIMntoBase, and
' handles its construction and disposal; Option Compare Text makes string comparisons in this file
' case-insensitive. The form holds a frame, a tab control with six pages, five grids, two commands
' and a panel.
Option Compare Text

Partial Public Class CIArqueoCajaTPV
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers bind to these controls with Handles clauses.
    ''' </summary>
    Public WithEvents FrmFiltrosArqueo As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents tbCtlArqueo As Cyrinex.Expertis.Engine.UI.Tab
    Public WithEvents UITbResumenEco As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents UITbVentasFact As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents UITbVentasAlb As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents UItbMovCaja As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents UITbAlbApar As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents UITbArtTPV As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents GrdAlbAparcados As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents GrdArticulosTPV As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents GrdMovCaja As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents GrdVentasFact As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents CmdVerFiltros As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents CmdVerFiltros1 As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents GrdVentasAlb As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents PnlFiltrosVentasFactVentas As Cyrinex.Expertis.Engine.UI.Panel

    ''' <summary>
    ''' These protected fields are shared state for the rest of the class and any derived form.
    ''' </summary>
    Protected MDblSaldoInicial As Double
    Protected MStrCentroGest As String
    ''' <summary>
    ''' Starts as an empty string rather than Nothing.
    ''' </summary>
    Protected MStrIDFP As String = String.Empty
    Protected MBlnConsultaLanzada As Boolean
    Protected MIDMaquina As Guid
    Protected MTicket As New System.Text.StringBuilder

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on explicit disposal, not during finalization.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
