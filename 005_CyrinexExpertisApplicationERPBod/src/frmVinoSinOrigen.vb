''' <summary>
''' Both buttons close the dialog through their DialogResult values alone.
''' </summary>
Public Class frmVinoSinOrigen
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub
End Class
