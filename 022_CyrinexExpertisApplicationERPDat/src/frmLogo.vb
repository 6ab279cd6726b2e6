#Region "Frmlogo"
''' <summary>
''' Formulario usado mientras que la aplicación se esta ejecutando y cargando.
''' </summary>
Public Class frmLogo

    ''' <summary>
    ''' InitializeComponent builds the fill-docked, stretched logo picture; add any setup after
    ''' it.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

End Class
#End Region
