''' <summary>
''' The incidents of a rented material line (tbObraMaterialIncidenciasAlq): a grid of the line's
''' incidents; a new one is the line's (its rental, work order and material); read-only when the
''' work order or the rental allow no changes.
''' </summary>
Public Class FrmIncidenciasAlquilerMat

    Public Sub New()
        InitializeComponent()
    End Sub

    Public blnSoloLectura As Boolean
    Public mIDLineaMaterial As Integer
    Public mIDMaterial As String
    Public mDescMaterial As String
    Public mIDObra As Integer
    Public mIDTrabajo As Integer
    Public mCodTrabajo As String

    Private Sub FrmIncidenciasAlquilerMat_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        With GridIncidencias
            .EntityName = "ObraMaterialIncidenciasAlq"
            .ViewName = "tbObraMaterialIncidenciasAlq"
            Dim f As New Filter
            f.Add(New NumberFilterItem("IDLineaMaterial", mIDLineaMaterial))
            .Filter = f
            .DataSource = New Cyrinex.Expertis.Business.Obra.ObraMaterialIncidenciasAlq().Filter(f)
            Dim allow As Janus.Windows.GridEX.InheritableBoolean = If(blnSoloLectura, Janus.Windows.GridEX.InheritableBoolean.False, Janus.Windows.GridEX.InheritableBoolean.True)
            .AllowAddNew = allow
            .AllowDelete = allow
            .AllowEdit = allow
        End With
        CmbAceptar.Enabled = Not blnSoloLectura
        Me.Text = "Incidencias - " & mCodTrabajo & " - " & mIDMaterial & If(Length(mDescMaterial) > 0, " - " & mDescMaterial, String.Empty)
    End Sub

    Private Sub GridIncidencias_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridIncidencias.AddingRecord
        ' A new incident is the material line's.
        With GridIncidencias
            If Length(.Value("IDLineaMaterial")) = 0 Then .Value("IDLineaMaterial") = mIDLineaMaterial
            If Length(.Value("IDObra")) = 0 Then .Value("IDObra") = mIDObra
            If Length(.Value("IDTrabajo")) = 0 Then .Value("IDTrabajo") = mIDTrabajo
            If Length(.Value("IDMaterial")) = 0 Then .Value("IDMaterial") = mIDMaterial
        End With
    End Sub

    Private Sub CmbAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click
        UpdateData(True)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

End Class
