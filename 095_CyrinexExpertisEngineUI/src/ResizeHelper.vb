' Scales the position and width of a container's named child controls in proportion to how much
' the container has grown or shrunk since construction. The constructor records the container size
' and each named child's location and width in ResizableControl entries. OnResize, which can be
' wired directly as a Resize handler, compares the current size with that baseline and repositions
' each recorded, undocked child. Child heights are never changed.
Option Explicit On
Option Strict On

Public Class ResizeHelper

    Private m_Control As Control
    Private m_Size As Size
    Private m_ResizableControls As Dictionary(Of Control, ResizableControl)

    Public Sub New(ByVal ContainerControl As Control)
        m_Control = ContainerControl
        ' Baseline size that every later ratio is measured against.
        m_Size = m_Control.Size
        ' Nos guardamos los controles
        m_ResizableControls = New Dictionary(Of Control, ResizableControl)

        Dim ChildControl As Control
        If Not ContainerControl.Controls Is Nothing Then
            For Each ChildControl In ContainerControl.Controls
                ' Unnamed children get no entry, so OnResize never moves them.
                If Not String.IsNullOrEmpty(ChildControl.Name) Then
                    m_ResizableControls.Add(ChildControl, New ResizableControl(ChildControl))
                End If
            Next
        End If
    End Sub

    Public Sub OnResize(ByVal sender As Object, ByVal e As System.EventArgs)
        OnResize()
    End Sub

    Public Sub OnResize()
        ' A container with no width or height leaves children where they are.
        If Not (m_Control.Width > 0 And m_Control.Height > 0) Then Exit Sub
        If m_Size.IsEmpty Then Exit Sub

        Dim NewPos As Point
        Dim Width As Integer
        ' Example: baseline width 400 and current width 600 give 1.5, so a child recorded at X 100
        ' with width 80 becomes X 150 with width 120.
        Dim xRatio As Double = CDbl(m_Control.Width) / CDbl(m_Size.Width)
        Dim yRatio As Double = CDbl(m_Control.Height) / CDbl(m_Size.Height)
        Dim ctl As Control
        Dim rsz As ResizableControl
        For Each ctl In m_Control.Controls
            ' Controls added after construction and docked controls are skipped.
            If m_ResizableControls.TryGetValue(ctl, rsz) AndAlso ctl.Dock = DockStyle.None Then
                ' El X
                If (ctl.Anchor And AnchorStyles.Right) <> 0 Then
                    NewPos.X = ctl.Left
                    Width = ctl.Width
                Else
                    NewPos.X = CInt(rsz.Location.X * xRatio)
                    Width = CInt(rsz.Width * xRatio)
                End If
                ' El Y
                If (ctl.Anchor And AnchorStyles.Bottom) <> 0 Then
                    NewPos.Y = ctl.Top
                Else
                    NewPos.Y = CInt(rsz.Location.Y * yRatio)
                End If
                ctl.SetBounds(NewPos.X, NewPos.Y, Width, ctl.Height)
            End If
        Next ctl
    End Sub

End Class

''' <summary>
''' Holds the original location and width of one child.
''' </summary>
Public Class ResizableControl

    Private m_Location As Point
    Private m_Width As Integer

    Friend Sub New(ByVal ctl As Control)
        m_Location = ctl.Location
        m_Width = ctl.Width
    End Sub

    Public Property Location() As Point
        Get
            Return m_Location
        End Get
        Set(ByVal Value As Point)
            m_Location = Value
        End Set
    End Property

    Public Property Width() As Integer
        Get
            Return m_Width
        End Get
        Set(ByVal Value As Integer)
            m_Width = Value
        End Set
    End Property

End Class
