' Dialog form for entering a number of days, which it exposes through NumDias.
Option Compare Text

Public Class frmArticuloDias

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

#Region "Propiedades"

    Dim IntNumDias As Integer
    Public Property NumDias() As Integer
        Get
            Return IntNumDias
        End Get
        Set(ByVal Value As Integer)
            IntNumDias = Value
        End Set
    End Property

#End Region


#Region "Métodos de eventos"

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' NumDias changes only here or through its setter, so it keeps its previous value unless
        ' OK is clicked.
        Me.IntNumDias = NtbNumDias.Value
    End Sub

#End Region

End Class
