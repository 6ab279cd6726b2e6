' Dialog that asks for the identifier and description of a new characteristic, and exposes both
' for the caller to read. Accepting with either box empty shows a message and clears mblnCerrar,
' so the Closing handler cancels the close that follows and then sets the flag back.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class frmDuplicarCaracteristica
    Inherits FormBase

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    Public ReadOnly Property IDCaracteristica() As String
        Get
            Return Me.txtIDCaracteristica.Text
        End Get
    End Property

    ''' <summary>
    ''' The description is writable so a caller can prefill it, while the identifier can only be
    ''' read back.
    ''' </summary>
    Public Property DescCaracteristica() As String
        Get
            Return Me.txtDescCaracteristica.Text
        End Get
        Set(ByVal Value As String)
            Me.txtDescCaracteristica.Text = Value
        End Set
    End Property

    Dim mblnCerrar As Boolean = True

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        If Length(Me.txtIDCaracteristica.Text) = 0 OrElse Length(Me.txtDescCaracteristica.Text) = 0 Then
            Me.mblnCerrar = False
            ExpertisApp.GenerateMessage("Debe indicar el Identificador y la Descripción de la nueva Característica.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End If
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Me.mblnCerrar = True
        Me.Close()
    End Sub

    Private Sub frmDuplicarCaracteristica_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Restoring True is needed because a valid accept never sets the flag; without this, one
        ' failed attempt would keep blocking every later close.
        e.Cancel = Not Me.mblnCerrar
        Me.mblnCerrar = True
    End Sub
End Class
