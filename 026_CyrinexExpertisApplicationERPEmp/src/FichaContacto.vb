' User control whose button opens the company record form in contact mode for the person held in
' IDPersona, so the host must set IDPersona before the click or nothing opens.
Partial Public Class FichaContacto
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " Propiedades "
    Private mintIDPersona As Integer
    Property IDPersona() As Integer
        Get
            Return mintIDPersona
        End Get
        Set(ByVal Value As Integer)
            mintIDPersona = Value
        End Set
    End Property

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

    Private Sub BContacto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BContacto.Click
        ' Zero, the default of an unset Integer, and negative values count as no person, so the
        ' click does nothing.
        If Me.IDPersona > 0 Then
            Dim f As New FrmFichaEmpresa

            f.IDPersona = Me.IDPersona
            f.TipoFicha = FrmFichaEmpresa.enumTipoFicha.Contacto
            f.ShowDialog()
            f.Dispose()

        End If

    End Sub
End Class
