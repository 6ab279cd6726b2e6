''' <summary>
''' The machine search of the rental's material lines: the articles with their serial numbers
''' (machines) and whether each is available; the row chosen (double click or Aceptar) is returned.
''' </summary>
Public Class frmSearchArticulo

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Const cnVista As String = "vfrmAlqSearchArticulo"

    Private mstrIDArticulo As String = String.Empty
    Private mstrNSerie As String = String.Empty
    Private mblnDisponible As Boolean
    Private mstrDescripcion As String = String.Empty

    ''' <summary>
    ''' Shows the machines and returns the one chosen: its article, its serial number (empty for an
    ''' article without one), whether it is available, and the article's description. Nothing
    ''' chosen leaves the arguments as they are.
    ''' </summary>
    Public Sub AbrirForm(ByRef IDMaquina As String, ByRef NumeroMaquina As String, ByRef Disponible As Boolean, ByRef Descripcion As String)
        GridArticulos.DataSource = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter(cnVista, New Filter, Nothing, "IDArticulo, NSerie")
        If Me.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            IDMaquina = mstrIDArticulo
            NumeroMaquina = mstrNSerie
            Disponible = mblnDisponible
            Descripcion = mstrDescripcion
        End If
    End Sub

    Private Sub Elegir()
        If GridArticulos.Row = -1 Then Exit Sub
        mstrIDArticulo = GridArticulos.Value("IDArticulo") & String.Empty
        mstrNSerie = GridArticulos.Value("NSerie") & String.Empty
        mblnDisponible = CBool(Nz(GridArticulos.Value("Disponible"), False))
        mstrDescripcion = GridArticulos.Value("DescArticulo") & String.Empty
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub CmbAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click
        Elegir()
    End Sub

    Private Sub GridArticulos_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridArticulos.DoubleClick
        Elegir()
    End Sub

End Class
