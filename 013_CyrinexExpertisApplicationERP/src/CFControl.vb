' Declares the state of a UserControl that holds rows of items against a date range and a numeric
' scale. It sets out constants for scale ratios and drawing sizes, and the public events the
' control can raise. Its fields cover the date range, scale, rows, colours, hover and mouse state,
' action arrays and zoom history, along with the WithEvents panels, splitters and Janus
' command-bar menus. Until assigned, every field holds its language default: arrays are Nothing,
' Integers 0, Booleans False, Colors Color.Empty and Dates DateTime.MinValue. Option Compare Text
' makes string comparisons here case-insensitive, and Option Strict Off allows late binding and
' implicit narrowing conversions.
Option Compare Text
Option Strict Off
Option Explicit On 

Imports System.ComponentModel
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports System.Drawing
Imports Janus.Windows.UI.CommandBars
Imports Cyrinex.Expertis.Engine.UI


Partial Public Class CFControl

    Inherits System.Windows.Forms.UserControl
    '//Constantes
    Private Const UnitMax As Integer = 120
    ''' <summary>
    ''' The three relation constants step up by fixed ratios: 1440 / 60 = 24, and 43800 / 1440 =
    ''' 30.4166..., which equals 365 / 12. The month value is therefore an average-length month, not
    ''' a calendar month.
    ''' </summary>
    Private Const OneHourRelation As Integer = 60
    Private Const OneDayRelation As Integer = 1440
    Private Const OneMonthRelation As Integer = 43800
    Private Const LargeLineLength As Integer = 5
    Private Const SmallLineLength As Integer = 2
    Private Const SmallTextPosition As Integer = 20
    Private Const TitleTextPosition As Integer = 40
    ''' <summary>
    ''' Both scroll-bar values are plain pixel or step counts held as Integer constants, so changing
    ''' them needs a rebuild and cannot be done at run time.
    ''' </summary>
    Private Const ScrollBarMargin As Integer = 10
    Private Const ScrollBarSpeed As Integer = 15
    Private Const IconPanelWidth As Integer = 32
    Private Const IconPanelExtraTextWidth As Integer = 10

    '//Variables
    Private mFont As Font

    '//Aytributos de Item
    Public Event MenuItemPopup As MenuItemPopupEventHandler

    '//Atributos de Row
    Public Event MenuRowPopup As MenuRowPopupEventHandler

    '//Hover Items
    Public Event MouseItemHover As MouseItemHoverEventHandler

    '// Cambio de DateType
    Public Event TypeDateChanged As TypeDateChangedEventHandler

    '// Moviendo items
    Public Event MovingItem As MovingItemEventHandler

    '// Evento que precede al MovingItem y que pregunta si se mueve un item mediante un Drag&Drop en el Detail
    '// Si no se lanza por el programador, se lanza el MovingItem que salva el Item
    Public Event ItemMoved As ItemMovedEventHandler

    '// Evento que se lanza cuando arranca un Drag&Drop
    Public Event DetailPanelDragOver As DetailPanelDragOverEventHandler

    '// Evento que se lanza cuando finaliza un Drag&Drop
    Public Event DetailPanelDragDrop As DetailPanelDragDropEventHandler

    '//Declaracion de variables Pblicas
    Public CellPadding As System.Windows.Forms.Padding '//no confundir con padding de Corte y depositos

    ''' <summary>
    ''' Date is a value type, so each field keeps its own copy. Before assignment both equal
    ''' DateTime.MinValue, which makes the range zero-length.
    ''' </summary>
    Private mStartDate As Date
    Private mEndDate As Date
    '//Escala
    Private mRelation As Double
    ''' <summary>
    ''' Declared without bounds, so it stays Nothing until an array is assigned or ReDim'd. Indexing
    ''' it before then throws a NullReferenceException.
    ''' </summary>
    Private mSmallLine As Double()
    Private mTypeDate As TypeDate
    Private mLastTypeDate As TypeDate
    '//Tamao en pixels de la linea de tiempo
    Private mCalLength As Integer
    Private mUnitLength As Integer

    ''' <summary>
    ''' Records a mouse press both as an Integer and, in mdtMouseDown, as a Date. Before any
    ''' assignment these read 0 and DateTime.MinValue.
    ''' </summary>
    Private mMouseDown As Integer
    Private mdtMouseDown As Date
    Private mNewRelation As Double
    Private mdtPosition0 As Date
    Private mMaxUnitLength As Integer
    '//Filas
    Public Rows() As Row
    ''' <summary>
    ''' These three are public fields, not properties, so setting them runs no validation and raises
    ''' no event. Any value, including a zero or negative height, is stored exactly as given.
    ''' </summary>
    Public EnabledUndoZoom As Boolean
    Public RowHeight As Integer
    Public RowSeparate As Integer
    '//Untilizadas en MouseMove para dibujar el resize de las filas
    Private mResizingRow As Integer
    Private mCanPaint As Boolean
    ''' <summary>
    ''' Defaults to 0, which is also the first valid index of Rows, so the default value alone
    ''' cannot signal that no row is selected.
    ''' </summary>
    Private mSelectedRow As Integer
    ''' <summary>
    ''' An unassigned Color field is Color.Empty, which is different from any named colour.
    ''' </summary>
    Public DefaultRowHeaderColor As Color
    '//Color de la linea de separación de filas
    Private mRowBorderColor As Color
    Private mDetailLinesColor As Color
    '//Color de la linea de lapso horario
    Private mLapseColor As Color
    '//Color de las cadenas
    Private mStringColor As Color
    '//Color de los resize de las filas
    Private mResizeLinesColor As Color
    '//Color de la linea de relación
    Private mRelationColor As Color
    Private mRelationWidth As Integer
    Private mHorizontalLines As Boolean
    Private mVerticalLines As Boolean
    Private mVerSecuencia As Boolean
    '//Item resaltado por pasar por encima.
    Private mItem As Item
    Private mRowIndex As Integer
    ''' <summary>
    ''' Point is a structure, so this field starts at (0, 0) rather than Nothing, and assigning it
    ''' copies the coordinates.
    ''' </summary>
    Private mPoint As Point
    '//Actions
    Private mItemActions() As ItemAction
    ''' <summary>
    ''' Like mItemActions, these three arrays are Nothing until assigned, so any loop over them
    ''' needs an assigned array or a Nothing check first.
    ''' </summary>
    Private mLapseActions() As LapseAction
    Private mRowActions() As RowAction
    Private mCalendarActions() As CalendarAction

    '//ItemStyle
    Private mItemStyle As ItemStyle

    Private mState As State

    '//Zoom atrs
    Private mblnOverDetailPanel As Boolean
    ''' <summary>
    ''' These fields match the types of mRelation, RowHeight and mUnitLength, plus a Point. Together
    ''' they hold a single copy of each value, separate from the ZoomHistory array.
    ''' </summary>
    Private mUZRelation As Double
    Private mUZRowHeight As Integer
    Private mUZDetail As Point
    Private mUZUnitLength As Integer
    '//Historial de zooms realizados
    Private ZoomHistory() As MZoomHistory
    ''' <summary>
    ''' Because these are WithEvents fields, Handles clauses can bind to them. Assigning a new
    ''' object detaches the handlers from the old one and attaches them to the new one.
    ''' </summary>
    Friend WithEvents LeftPanel As PaintPanel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents TopPanel As PaintPanel
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents DetailPanel As PaintPanel
    Friend WithEvents LeftShadowPanel As System.Windows.Forms.Panel
    ''' <summary>
    ''' Components added to this container are disposed when the container itself is disposed.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents UiCommandManager1 As Janus.Windows.UI.CommandBars.UICommandManager
    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    ''' <summary>
    ''' Many commands appear as numbered siblings, such as mnuGrid through mnuGrid3. Each sibling is
    ''' a separate UICommand field, so changing one does not change the others.
    ''' </summary>
    Friend WithEvents mnuGrid As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuGrid1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuEscala As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuEscala1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuAmbas As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuHorizontal As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuVertical As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuAmbas1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuHorizontal1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuVertical1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuHorario As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuDiario As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuMensual As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuHorario1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuDiario1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuMensual1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cbDateSelection As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents mnuVerSecuencia As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuVerSecuencia1 As Janus.Windows.UI.CommandBars.UICommand
    ''' <summary>
    ''' Two separate context menus are declared, so each can be shown and filled on its own without
    ''' affecting the other.
    ''' </summary>
    Friend WithEvents mnuMenuCalendar As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents mnuMenuLapse As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents mnuGrid2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuEscala2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuVerSecuencia2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuGrid3 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuEscala3 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuVerSecuencia3 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuFecha As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuFecha1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator3 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuRowVisibility As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuRowVisibility1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuRows As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuRows1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator4 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuState As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuState1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuMove As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuMove1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuZoom As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuZoom1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuScroll As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuScroll1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuState2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuState3 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuHoy As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuHoy1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator5 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuHoy2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator6 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuHoy3 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator7 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Separator8 As UICommand
    ''' <summary>
    ''' IconPanel is the fourth PaintPanel field, after LeftPanel, TopPanel and DetailPanel.
    ''' </summary>
    Friend WithEvents IconPanel As PaintPanel
    Friend WithEvents mnuViewIcon As UICommand
    Friend WithEvents mnuViewIcon1 As UICommand
    Friend WithEvents Separator9 As UICommand
End Class
