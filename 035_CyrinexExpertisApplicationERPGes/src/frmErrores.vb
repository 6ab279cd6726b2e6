Option Compare Text

Public Class frmErrores

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Text shown in the read-only multiline error box, set by the caller before showing.
    ''' </summary>
    Public Property Texto() As String
        Get
            Return Me.txtErrores.Text
        End Get
        Set(ByVal Value As String)
            Me.txtErrores.Text = Value
        End Set
    End Property

End Class
