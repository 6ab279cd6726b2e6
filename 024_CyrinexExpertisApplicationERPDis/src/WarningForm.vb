''' <summary>
''' Shows a message with a check box whose ticked state is the inverse of Mostrar, which the
''' constructor sets to True. Prompt and Mostrar are read only in the Load handler, so they must be
''' set before the form loads for the label and box to show them.
''' </summary>
Public Class WarningForm
    Inherits System.Windows.Forms.Form

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

        Mostrar = True
    End Sub

#End Region

    Private mMensaje As String
    Private mMostrar As Boolean

    Public Property Prompt() As String
        Get
            Return mMensaje
        End Get
        Set(ByVal Value As String)
            mMensaje = Value
        End Set
    End Property

    Public Property Mostrar() As Boolean
        Get
            Return mMostrar
        End Get
        Set(ByVal Value As Boolean)
            mMostrar = Value
        End Set
    End Property

    Private Sub Aviso_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.lblPrompt.Text = mMensaje
        ' A ticked box means False, so the default True leaves the box unticked.
        Me.chkMostrar.Checked = Not mMostrar
    End Sub

    Private Sub chkMostrar_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMostrar.CheckedChanged
        ' Ticking the box sets Mostrar to False, and unticking sets it back to True.
        mMostrar = Not Me.chkMostrar.Checked
    End Sub
End Class
