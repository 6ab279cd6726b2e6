' The host sets IDEmpresa, and the button then opens the company record form in company mode as a
' modal dialog, doing nothing while the ID is empty.
Imports Cyrinex.Expertis.Engine

Partial Public Class FichaEmpresa
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " Propiedades "


    Private strIDEmpresa As String
    Public Property IDEmpresa() As String
        Get
            Return Me.strIDEmpresa
        End Get
        Set(ByVal Value As String)
            Me.strIDEmpresa = Value
        End Set
    End Property
#End Region

    Private Sub BEmpresa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BEmpresa.Click
        If Length(Me.IDEmpresa) > 0 Then
            Dim f As New FrmFichaEmpresa
            f.IDEmpresa = Me.IDEmpresa
            f.TipoFicha = FrmFichaEmpresa.enumTipoFicha.Empresa
            f.ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
            f.Dispose()
        End If
    End Sub
End Class
