' Defines a painted time span that carries text, a translucent color, an optional style and a link
' to the level of a row's item collection that holds it. Every constructor first sets alpha to 50
' percent, so any color assigned afterwards, including one passed to a constructor, is stored with
' that alpha. SetStartDate moves the item and keeps its shadow end date at the same offset from
' the new start.
#Region "Options"

Option Strict On
Option Explicit On
Option Infer Off

#End Region

#Region "Imports"

Imports System.Drawing

#End Region


#Region "Delegados"

Public Delegate Sub ItemProcedure(ByVal objItem As Item)
#End Region


#Region "Clase Item"
''' <summary>
''' Elemento a pintar
''' </summary>
''' <history>
''' </history>
''' <remarks>
''' </remarks>
Public Class Item
    Inherits Lapse

#Region "Constructores"

    Public Sub New(ByVal StartDate As Date, ByVal EndDate As Date)
        MyBase.New(StartDate, EndDate)
        ' 50 percent becomes alpha 127, since 50 * 255 = 12750 and integer division by 100 gives
        ' 127.
        Me.AlphaPercentage = cInitialAlphaPercentage
    End Sub
    Public Sub New(ByVal StartDate As Date, ByVal EndDate As Date, ByVal Color As Color)
        Me.New(StartDate, EndDate)
        Me.Color = Color
    End Sub
    Public Sub New(ByVal StartDate As Date, ByVal EndDate As Date, ByVal Text As String)
        Me.New(StartDate, EndDate)
        Me.Text = Text
    End Sub
    Public Sub New(ByVal StartDate As Date, ByVal EndDate As Date, ByVal Color As Color, ByVal Text As String)
        Me.New(StartDate, EndDate, Color)
        Me.Text = Text
    End Sub

#End Region

    Public Text As String

    Private mColor As Color
    Private mItemStyle As ItemStyle
    ''' <summary>
    ''' Set by Items.TryAdd when a level accepts the item; Nothing until then.
    ''' </summary>
    Public Items As Items
    ''' <summary>
    ''' Linked only through SetNext; these fields are separate from the Next and Previous links that
    ''' Lapses maintains.
    ''' </summary>
    Public NextItem As Item
    Public PreviousItem As Item
    Private mLocked As Boolean = False
    Private mAlpha As Integer


    Private Const cTotalAlphaPercentage As Integer = 255
    Private Const cInitialAlphaPercentage As Integer = &H32 'hexadecimal for 50%
    ''' <summary>
    ''' Date.MinValue means no shadow end date, and SetStartDate leaves it unset in that case.
    ''' </summary>
    Private mShadowEndDate As Date = Date.MinValue

    ''' <summary>
    ''' Indica la posición relativa final, para que se pueda desplazar de manera relativa
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ShadowEndDate() As Date
        Get
            Return Me.mShadowEndDate
        End Get
        Set(ByVal value As Date)
            Me.mShadowEndDate = value
        End Set
    End Property


    ''' <summary>
    ''' Actualiza la fecha de inicio, y la fecha final relativa segun la nueva inicial
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetStartDate(ByVal NewStartDate As Date, ByVal NewEndDate As Date)
        ' The offset is measured before StartDate changes; e.g. start 10:00, shadow end 12:00 and
        ' new start 15:00 give shadow end 17:00.
        Dim ts As TimeSpan = Me.ShadowEndDate.Subtract(Me.StartDate)

        Me.StartDate = NewStartDate
        Me.EndDate = NewEndDate

        If Me.ShadowEndDate <> Date.MinValue Then
            Me.ShadowEndDate = Me.StartDate.Add(ts)
        End If

    End Sub



    Public Property Locked() As Boolean
        Get
            Return mLocked
        End Get
        Set(ByVal Value As Boolean)
            mLocked = Value
        End Set
    End Property

    ''' <summary>
    ''' Dejado para permitir mas adelante hacer el texto dinámico.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>
    ''' Dejado para permitir mas adelante hacer el texto dinámico.
    ''' </remarks>
    Public Overridable ReadOnly Property ToolTipText() As String
        Get
            Return Me.Text
        End Get
    End Property


    Public Sub SetNext(ByVal objItem As Item)
        Me.NextItem = objItem
        ' objItem must not be Nothing, since its PreviousItem is set here.
        objItem.PreviousItem = Me
    End Sub


    Public Property Color() As Color
        Get
            Return Me.mColor
        End Get
        Set(ByVal Value As Color)
            ' The stored alpha replaces the incoming color's alpha, so by default Color reads back
            ' with alpha 127 rather than the alpha passed in.
            Me.mColor = Color.FromArgb(Me.mAlpha, Value)
        End Set
    End Property


    Public Property ItemStyle() As ItemStyle
        Get
            Return Me.mItemStyle

        End Get
        Set(ByVal Value As ItemStyle)
            Me.mItemStyle = Value
            ' A negative alpha marks a style whose secondary color alpha was never set, so it
            ' takes the item's alpha.
            If Me.mItemStyle.SecondaryColorAlpha < 0 Then
                Me.mItemStyle.SecondaryColorAlpha = Me.mAlpha
            End If
        End Set
    End Property

    Public WriteOnly Property AlphaPercentage() As Integer
        Set(ByVal Value As Integer)
            ' Integer division maps 0–100 onto 0–255; e.g. 100 gives 255 and 50 gives 127.
            Me.mAlpha = (Value * cTotalAlphaPercentage) \ 100
            Me.mColor = Color.FromArgb(Me.mAlpha, Me.mColor)
            If Me.ItemStyle IsNot Nothing Then
                Me.ItemStyle.SecondaryColorAlpha = Me.mAlpha
            End If
        End Set
    End Property

    Public Function GetRowIndex() As Integer
        If Me.Items IsNot Nothing Then
            ' Gives the owning row's index, or -1 from RowIndex when the collection has no row; -1
            ' here when the item is in no level.
            Return Me.Items.ItemsCollection.RowIndex
        Else
            Return -1
        End If
    End Function

End Class
#End Region
