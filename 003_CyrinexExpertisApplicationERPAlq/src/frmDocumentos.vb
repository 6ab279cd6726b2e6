''' <summary>
''' The documents printed with a rental ("Documentación", tbObraDocumImprimir): the document types
''' and their copies for the rental given; a new one is the rental's, Aceptar keeps the changes.
''' </summary>
Public Class frmDocumentos

    Public Sub New()
        InitializeComponent()
    End Sub

    Public mIDObra As Integer

    Private Sub frmDocumentos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        With GridDocumentos
            .EntityName = "ObraDocumImprimir"
            .ViewName = "tbObraDocumImprimir"
            Dim f As New Filter
            f.Add(New NumberFilterItem("IDObra", mIDObra))
            .Filter = f
            .DataSource = New Cyrinex.Expertis.Business.Obra.ObraDocumImprimir().Filter(f)
        End With
    End Sub

    Private Sub GridDocumentos_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridDocumentos.AddingRecord
        ' A new document is the rental's.
        If Length(GridDocumentos.Value("IDObra")) = 0 Then GridDocumentos.Value("IDObra") = mIDObra
    End Sub

    Private Sub CmbAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click
        UpdateData(True)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

End Class
