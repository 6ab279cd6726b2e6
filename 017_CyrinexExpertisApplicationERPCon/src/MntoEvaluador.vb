' Defines a maintenance form built on SimpleMnto. It declares the designer-managed controls as
' WithEvents fields: a header panel, a tab control whose pages hold grids and two tree views, a
' splitter layout, and command-bar commands with a context menu. It also holds a few private
' fields for state that other parts of the partial class work with. The constructor builds the
' controls, and Dispose releases the designer's component container before handing off to the base
' form. Option Compare Text makes string comparisons written in this file case-insensitive.
Option Compare Text

Partial Public Class MntoEvaluador
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    ''' <summary>
    ''' InitializeComponent creates and lays out every control field declared below, so those fields
    ''' stay Nothing until it returns. Code that touches a control must run after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is True for an explicit Dispose call and False during finalization.
        ' The owned container is released only in the first case, because other managed objects
        ' must not be touched from a finalizer.
        If disposing Then
            ' The container can be Nothing when no designer component needed one, so the check
            ' avoids a null reference.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs whether or not disposing is True, so the inherited form always
        ' releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents so that Handles clauses can bind to it. Assigning a new
    ''' instance to one of these fields moves any such handlers to the new object. Friend access
    ''' makes the controls reachable from elsewhere in the same assembly.
    ''' </summary>
    Friend WithEvents pnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblNEvaluador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cttNEvaluador As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Friend WithEvents TabEvaluador As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TabPageCaracteristicas As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageCondiciones As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageAcciones As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageEstructura As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageEstructuraFinal As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents lblFechaCreacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIDArticuloAConfigurar As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents AdvIDRuta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblRuta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDEstructura As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblEstructura As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIdArticuloConfigurado As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ntbContRadical As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblContRadical As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDArticuloConfigurable As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents chkLoadEstructura As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents cbxEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cbxFechaCreacion As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents Caracteristicas As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Guardar As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Execute As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Caracteristicas1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Execute1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Guardar1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents TabPageEvaluacion As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GridCaracteristicas As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridRutas As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents chkNoVerFilasQuitadas As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents lblArticuloConfigurado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblArticuloConfigurable As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblArticuloAConfigurar As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlLeyendaCondiciones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlLeyendaAcciones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GridAcciones As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridCondiciones As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridEvaluacion As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents treeEstructuraFinal As System.Windows.Forms.TreeView
    Friend WithEvents pnlCosteEstructura As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblCosteEstructura As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents pnlEstructura As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents treeEstructura As System.Windows.Forms.TreeView
    Friend WithEvents GridCaracteristicasEstructura As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents CondicionAccion As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CondicionAccion1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ctxmnuTreeEstructura As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents AbrirArticulo As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents AbrirArticuloConfig As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents AbrirArticulo1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents AbrirArticuloConfig1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents chkVerCondicionesEstructura As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkVerCondicionesRuta As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkVerAccionRuta As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkVerAccionEstructura As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents CopiarEvaluacion As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator4 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents XML As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents XML1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CopiarEvaluacion1 As Janus.Windows.UI.CommandBars.UICommand

#Region " Declaraciones globales "
    ''' <summary>
    ''' This field stays Nothing until some code assigns a table, so any reader of it must allow for
    ''' that case.
    ''' </summary>
    Private mdtEstructura As DataTable

    ' Variables asbtractas visibles
    Private mdblPrecioBase As Double
    ''' <summary>
    ''' Color is a structure and cannot be declared Const, so these are instance fields. Their
    ''' initializers run after the base constructor and before InitializeComponent, so the values
    ''' are ready while the controls are being built.
    ''' </summary>
    Private cn_COLOR_ESTRUCTURA As Color = Color.LightSalmon
    Private cn_COLOR_RUTA As Color = Color.MediumSeaGreen

    ' Variables abtracta usada para la integración con el artículo
    Private mIDArticuloConfigurable As String
    ''' <summary>
    ''' Like mIDArticuloConfigurable, this String starts as Nothing rather than an empty string.
    ''' With Option Compare Text in effect, comparing it to another string with = ignores letter
    ''' case.
    ''' </summary>
    Private mIDArticuloConfigurado As String
#End Region

End Class
