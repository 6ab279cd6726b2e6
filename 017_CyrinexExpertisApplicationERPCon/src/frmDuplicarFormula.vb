' Dialog that asks for the identifier and description of a new formula, and exposes both for the
' caller to read. An accept with either box empty shows a message and clears mblnCerrar, which
' makes the Closing handler cancel the next close.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class frmDuplicarFormula
    Inherits FormBase

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    Public ReadOnly Property IDFormula() As String
        Get
            Return Me.txtIDFormula.Text
        End Get
    End Property

    Public Property DescFormula() As String
        Get
            Return Me.txtDescFormula.Text
        End Get
        Set(ByVal Value As String)
            Me.txtDescFormula.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to True so that closing proceeds unless the accept validation has just failed.
    ''' </summary>
    Dim mblnCerrar As Boolean = True

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        If Length(Me.txtIDFormula.Text) = 0 OrElse Length(Me.txtDescFormula.Text) = 0 Then
            Me.mblnCerrar = False
            ExpertisApp.GenerateMessage("Debe indicar el Identificador y la Descripción de la nueva Fórmula.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End If
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Me.mblnCerrar = True
        Me.Close()
    End Sub

    Private Sub frmDuplicarCaracteristica_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Restoring True matters because a valid accept never sets the flag; otherwise one failed
        ' attempt would block every later close.
        e.Cancel = Not Me.mblnCerrar
        Me.mblnCerrar = True
    End Sub
End Class
