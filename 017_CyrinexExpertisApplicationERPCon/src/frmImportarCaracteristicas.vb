' A dialog that tells the user which family's characteristics will be imported and asks, through a
' radio button, whether existing ones should be overwritten. The caller sets IDFamilia before
' showing the form and reads Sobreescribir after it closes. The load handler builds the message
' from the family ID, Accept records the radio-button choice and closes, and Cancel just closes.
Imports Cyrinex.Expertis.Engine

Public Class frmImportarCaracteristicas
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

#Region "Propiedades"
    ''' <summary>
    ''' Read only by the load handler, so it must be set before the form is shown or the message
    ''' quotes an empty value.
    ''' </summary>
    Dim mstrIDFamilia As String
    Public WriteOnly Property IDFamilia() As String
        Set(ByVal Value As String)
            mstrIDFamilia = Value
        End Set
    End Property

    ''' <summary>
    ''' Stays False, its default, unless Accept is pressed.
    ''' </summary>
    Dim mblnSobreescribir As Boolean
    Public ReadOnly Property Sobreescribir() As Boolean
        Get
            Return mblnSobreescribir
        End Get
    End Property

#End Region

#Region " Métodos de la ventana "

    Private Sub frmImportarCaracteristicas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblTexto.Text = "Se importarán las características de la Familia " & _
                        Cyrinex.Expertis.Engine.Quoted(mstrIDFamilia) & "."
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        ' Only Accept stores the choice; closing through Cancel leaves Sobreescribir False.
        mblnSobreescribir = rbtSobreescribir.Checked

        Me.Close()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Me.Close()
    End Sub

#End Region

End Class
