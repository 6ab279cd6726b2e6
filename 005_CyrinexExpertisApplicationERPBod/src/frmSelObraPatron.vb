Option Compare Text

Public Class frmSelObraPatron
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

#Region "Controles propios"

    Private IDObraPatron As String

#End Region

#Region "Propiedades"

    ''' <summary>
    ''' Stays Nothing unless Aceptar was clicked, so callers should check for OK before reading it.
    ''' </summary>
    Public ReadOnly Property ObraPatron() As String
        Get
            Return IDObraPatron
        End Get
    End Property

#End Region

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        ' Only Aceptar stores the selection; Cancelar leaves it unset.
        IDObraPatron = AdvObra.Value
    End Sub
End Class
