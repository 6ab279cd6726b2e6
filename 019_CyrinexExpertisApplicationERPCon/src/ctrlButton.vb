' Turns a click on either the image button or the text label into a single CargarDatos event. The
' event carries a text identifier and the origin value that was set earlier through Origen.
Option Compare Text
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Enumerados
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine

Public Class ctrlButton
    Public Event CargarDatos(ByVal StrID As String, ByVal IntOrigen As Int32)
    ''' <summary>
    ''' This stays 0 until Origen is set, so events raised before then carry 0.
    ''' </summary>
    Private MIntOrigen As Integer
    Public WriteOnly Property Origen() As Integer
        Set(ByVal Value As Integer)
            Me.MIntOrigen = Value
        End Set
    End Property

    Private Sub BtnImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImage.Click, TxtButton.Click
        ' A Button passes its Tag, while a Label passes its visible text instead. Any other sender
        ' raises no event.
        If TypeOf (sender) Is Button Then
            RaiseEvent CargarDatos(sender.tag, MIntOrigen)
        ElseIf TypeOf (sender) Is Label Then
            RaiseEvent CargarDatos(DirectCast(sender, Label).Text, MIntOrigen)
        End If
    End Sub
End Class
