' Holds the secondary color, hatch pattern and border used to paint an item, and appears in a
' property grid as an expandable object. An alpha value kept on the style is reapplied to the
' secondary color whenever either one changes. Item sets that alpha through SecondaryColorAlpha
' when the style is assigned or when the item's alpha percentage changes. Border values live in a
' structure field that BorderWidth and BorderColor edit in place.
#Region "Options"

Option Strict On
Option Explicit On
Option Infer Off

#End Region

#Region "Imports"

Imports System.Drawing
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

#End Region


#Region "Clase ItemStyle"
<TypeConverterAttribute(GetType(ExpandableObjectConverter))> _
Public Class ItemStyle

    Private mSecondaryColor As Color
    Private mBorder As StBorder
    Private mHatchStyle As System.Drawing.Drawing2D.HatchStyle
    ''' <summary>
    ''' -1 marks an alpha not yet supplied, and Item.ItemStyle tests for a negative value to fill it
    ''' in.
    ''' </summary>
    Private mAlpha As Integer = -1

    ''' <summary>
    ''' Hidden from the property grid and from designer-generated code.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    <Browsable(False)> _
    Public Property SecondaryColor() As Color
        Get
            Return Me.mSecondaryColor
        End Get
        Set(ByVal Value As Color)
            ' Color.FromArgb accepts only alphas from 0 to 255, so this setter relies on
            ' SecondaryColorAlpha having been given such a value.
            Me.mSecondaryColor = Color.FromArgb(Me.mAlpha, Value)
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    <Browsable(False)> _
    Public Property HatchStyle() As System.Drawing.Drawing2D.HatchStyle
        Get
            If Me.mHatchStyle <> System.Drawing.Drawing2D.HatchStyle.Horizontal Then
                Return Me.mHatchStyle
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal Value As System.Drawing.Drawing2D.HatchStyle)
            Me.mHatchStyle = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    <Browsable(False)> _
    Public ReadOnly Property Border() As StBorder
        Get
            ' StBorder is a structure, so this returns a copy and changes to it do not reach the
            ' style; BorderWidth and BorderColor write mBorder directly instead.
            Return Me.mBorder
        End Get

    End Property

    ''' <summary>
    ''' Repaint refreshes the grid after a change, and NotifyParentProperty reports the change to
    ''' the parent property.
    ''' </summary>
    <RefreshProperties(RefreshProperties.Repaint), NotifyParentProperty(True)> Public Property BorderWidth() As Integer
        Get
            Return Me.mBorder.Width
        End Get
        Set(ByVal Value As Integer)
            Me.mBorder.Width = Value
        End Set
    End Property

    <RefreshProperties(RefreshProperties.Repaint), NotifyParentProperty(True)> Public Property BorderColor() As Color
        Get
            Return Me.mBorder.Color
        End Get
        Set(ByVal Value As Color)
            Me.mBorder.Color = Value
        End Set
    End Property

    Public Structure StBorder
        Dim Color As Color
        Dim Width As Integer
    End Structure

    Public Sub New()
        ' Nothing
    End Sub
    Public Sub New(ByVal Border As Integer, ByVal BorderColor As Color)
        Me.New()
        Me.mBorder.Width = Border
        Me.mBorder.Color = BorderColor
    End Sub
    Public Sub New(ByVal SecondaryColor As Color, ByVal HatchStyle As System.Drawing.Drawing2D.HatchStyle)
        Me.New()
        If mAlpha >= 0 Then 'seteada por calendario
            Me.mSecondaryColor = Color.FromArgb(mAlpha, SecondaryColor)
        Else
            Me.mSecondaryColor = SecondaryColor
        End If
        Me.mHatchStyle = HatchStyle
    End Sub
    Public Sub New(ByVal SecondaryColor As Color, ByVal HatchStyle As System.Drawing.Drawing2D.HatchStyle, ByVal Border As Integer, ByVal BorderColor As Color)
        Me.New(SecondaryColor, HatchStyle)
        Me.mBorder.Width = Border
        Me.mBorder.Color = BorderColor
    End Sub

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Friend Property SecondaryColorAlpha() As Integer
        Get
            Return Me.mAlpha

        End Get
        Set(ByVal Value As Integer)
            Me.mAlpha = Value
            ' Reapplies the new alpha to the existing secondary color so the two stay in step.
            Me.mSecondaryColor = Color.FromArgb(Me.mAlpha, Me.mSecondaryColor)
        End Set
    End Property


End Class
#End Region
