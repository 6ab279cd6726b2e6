' User control whose visible face is Label1. Its Text property reads and writes the label's text
' and is shown and serialized by the designer. Clicks on the label are forwarded as the control's
' own Click. The label turns DarkTurquoise while pressed and Gold when released.
Option Explicit On
Public Class Button

#Region "Interfaz con Usuario"
#End Region

#Region "Propiedades (no encapsulan BD)"
    <System.ComponentModel.Browsable(True), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Overrides Property Text() As String
        Get
            Return Label1.Text
        End Get
        Set(ByVal Value As String)
            Me.Label1.Text = Value
        End Set
    End Property
#End Region

#Region "Métodos Constructores"
#Region "Privados"
#End Region
#Region "Públicos"
    Public Sub New()
        InitializeComponent()
    End Sub
#End Region
#End Region

#Region "Gestión"
#Region "Privados "
    Private Sub Label1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.Click
        ' Clicks on Label1 are raised as this control's Click event, so handlers attached to the
        ' button receive them.
        Me.OnClick(e)
    End Sub

    Private Sub Label1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseDown
        Me.Label1.BackColor = Color.DarkTurquoise
    End Sub

    Private Sub Label1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseUp
        ' Releasing always sets Gold, whatever color the label had before the press.
        Me.Label1.BackColor = Color.Gold
    End Sub
#End Region
#Region "Públicos"
#End Region
#End Region

#Region "Privados "
#End Region
#Region "Públicos"
#End Region

#Region "Consistencias"
#Region "Privados "
#End Region
#Region "Públicos"
#End Region
#End Region
End Class
