Option Compare Text
Public Class FrmMaterialesRecurso

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    ''' <summary>
    ''' Forwarded straight to the contained control; the form stores nothing itself.
    ''' </summary>
    Public WriteOnly Property FechaFiltro() As Date
        Set(ByVal Value As Date)
            CtrlContenedorRecurso1.FechaFiltro = Value
        End Set
    End Property

    Public WriteOnly Property Recurso() As String
        Set(ByVal Value As String)
            CtrlContenedorRecurso1.Recurso = Value
        End Set
    End Property
    Private Sub FrmMaterialesRecurso_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        ' Losing focus closes the form unless the contained control's AccionForm is True.
        If Not CtrlContenedorRecurso1.AccionForm Then Me.Close()
    End Sub
End Class
