''' <summary>
''' Window with the photo of a record (DatosFoto.DatosEntidad) at the window's size; its context
''' menu loads or removes the photo as in any CtrlImage.
''' </summary>
Public Class frmImagen

    Private mDatosFoto As New DatosConfigFotoInfo

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The record whose photo is shown and the images for no photo and for an unreadable one.
    ''' </summary>
    Public Property DatosFoto() As DatosConfigFotoInfo
        Get
            Return mDatosFoto
        End Get
        Set(ByVal Value As DatosConfigFotoInfo)
            If Value Is Nothing Then Value = New DatosConfigFotoInfo
            mDatosFoto = Value
        End Set
    End Property

    Private Sub frmImagen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.DesignMode Then Exit Sub
        ' The photo fills the window, so it never grows over it.
        mDatosFoto.Reposicionamiento = False
        Me.CtrlFoto.DatosFotoInfo = mDatosFoto
        Me.CtrlFoto.ReEstablecerPosicion = False
        Me.CtrlFoto.LoadImage()
        Me.CtrlFoto.LoadData()
    End Sub

    Private Sub btnCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCerrar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
