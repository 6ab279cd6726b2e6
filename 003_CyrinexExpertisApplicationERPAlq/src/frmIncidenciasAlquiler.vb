''' <summary>
''' The rental's billing incidents (tbObraIncidenciasAlq, "Incidencias en la Facturación"): a grid of
''' the incidents of the rental given; a new one is the rental's, Aceptar keeps the changes.
''' </summary>
Public Class frmIncidenciasAlquiler

    Public Sub New()
        InitializeComponent()
    End Sub

    Private mIDObra As Integer
    Private mNObra As String

    ''' <summary>The rental whose incidents are shown.</summary>
    Public Property IDObra() As Integer
        Get
            Return mIDObra
        End Get
        Set(ByVal value As Integer)
            mIDObra = value
            With GridIncidencias
                .EntityName = "ObraIncidenciasAlq"
                .ViewName = "tbObraIncidenciasAlq"
                Dim f As New Filter
                f.Add(New NumberFilterItem("IDObra", value))
                .Filter = f
                .DataSource = New Cyrinex.Expertis.Business.Obra.ObraIncidenciasAlq().Filter(f)
            End With
        End Set
    End Property

    Public Property NObra() As String
        Get
            Return mNObra
        End Get
        Set(ByVal value As String)
            mNObra = value
            Me.Text = "Incidencias en la Facturación - " & value
        End Set
    End Property

    Private Sub GridIncidencias_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridIncidencias.AddingRecord
        ' A new incident is the rental's.
        If Length(GridIncidencias.Value("IDObra")) = 0 Then GridIncidencias.Value("IDObra") = mIDObra
    End Sub

    Private Sub CmbAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click
        UpdateData(True)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

End Class
