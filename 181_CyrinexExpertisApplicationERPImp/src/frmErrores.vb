''' <summary>
''' Dialog whose Texto property reads and writes the txtErrores text box.
''' </summary>
Public Class frmErrores
    Inherits Cyrinex.Expertis.Engine.UI.FormBase
    Public Property Texto() As String
        Get
            Return Me.txtErrores.Text
        End Get
        Set(ByVal Value As String)
            Me.txtErrores.Text = Value
        End Set
    End Property
End Class
