' Partial Windows Forms maintenance window, derived from SimpleMnto, for drawing, moving, zooming
' and selecting shapes on a graph. It declares the command-bar commands, the shape context menu
' and the fields that track mouse, scale and selection state. The constructor builds the designer
' controls, presets the date field, sets up the default drawing settings and then calls InitMove.
' Dispose releases the designer container before the base class cleans up.
#Region " Imports "

Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DatosGenericos
Imports Cyrinex.Expertis.Engine.DAConstants
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Application.ERP
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine.UI
Imports System.Drawing.Drawing2D


#End Region

Partial Public Class BdgDgrmFinca

    Inherits SimpleMnto
#Region " Inicializacion "
    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets handlers in this class attach to these rebars and commands through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents Move1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Paint1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Zoom1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Reset1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MoveCmd As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents PaintCmd As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ZoomCmd As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ResetCmd As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents NewCmd As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents New1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ShapeCtxMnu As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents DescGrafico As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem

#End Region
#Region " Declaraciones "

    Protected cnNAME_SIZE_PANEL As String = "BdgDgrmFinca"
    ' Grafo en que se pintan las formas
    Private grf As Grafo
    ' Escala de todas las formas
    Private fx As Single = 1.0
    ' GraphicsPath que contiene las superficies pintadas
    Private PaintGp As Drawing2D.GraphicsPath
    ' Punto donde se pulso el botón del mouse en modo pintar o modo de mover
    Private initPoint, offSet As Point
    ' Punto donde inici cuando se está pintando un rectángulo
    Private PaintInitPoint As PointF
    ' Última superficie que estuvo dentro el cursor del ratón
    Private LastMouseOverShape As Shape
    ' Superficie que está siendo movida
    Private MoveShape As Shape
    ' Punto guardado donde inicio el GraphicsPath al moverlo
    Private MoveGpInitPoint As Point
    ' Superficie seleccionada
    Private SelectedShape As Shape
    ''' <summary>
    ''' The same width feeds both DefaultPen and DefaultPenWidth in the constructor, so the pen and
    ''' the stored width stay equal.
    ''' </summary>
    Private Const dfltPenWidth As Integer = 2
    Private ColorTrabajoPendiente As Color = Color.Salmon
    Private ColorTrabajoTerminado As Color = Color.GreenYellow

    ' Estado actual del Window
    Private mState As State
    ''' <summary>
    ''' Filled in the constructor before InitMove runs, so anything reading it from then on finds a
    ''' brush, font and pen already set.
    ''' </summary>
    Private mDrawSettings As DrawSettings

    Private mCurrentVarRow As DataRow

    Private mdtFincas As DataTable

    Private mCurrentVarValues As DataTable
    Private mSuperficiesTrabajadas As DataTable
    Private mSuperficiesTrabajadasTotales As DataTable
    Private mstrPropietarioFinca As String
    Private mblnTotalSuperficieViñedo As Double

    Private dtTrataFinca As DataTable
    Private dtGridTratamientos As DataTable

    ''' <summary>
    ''' The field initializer creates the timer before the constructor body runs.
    ''' </summary>
    Private MyTime As Timer = New Timer()
    Private IntOpcion As Integer

#End Region

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' Controls exist only after InitializeComponent, so the date must be set after that call.
        cbxFecha.Value = Date.Today

        AdditionalPanel.AutoHide = True


        ' A 9 point Verdana font, a white fill and a lime pen of width 2 are the defaults that
        ' each shape starts from unless it sets its own.
        mDrawSettings = New DrawSettings
        mDrawSettings.DefaultBrush = New SolidBrush(Color.White)
        mDrawSettings.DefaultFont = New Font("Verdana", 9, FontStyle.Regular, GraphicsUnit.Point)
        mDrawSettings.DefaultPen = New Pen(Color.Lime, dfltPenWidth)
        mDrawSettings.DefaultPenWidth = dfltPenWidth
        ' Called last, once the controls and draw settings are ready.
        InitMove()
    End Sub

    ''' <summary>
    ''' Managed components are released only when disposing is True, which means a call from
    ''' Dispose() rather than from the finalizer.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths so the base form can release its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
