''' <summary>
''' The folders of the message files, read once per task run (services hold one instance): the
''' processed files go to EMCSParametro's EMCSRUTPRO, which must be set.
''' </summary>
Public Class EMCSParametrosRutas
    Public RutaFicherosProcesados As String

    Public Sub New()
        RutaFicherosProcesados = New EMCSParametro().EMCSRutaFicherosProcesados() & String.Empty
        If Length(RutaFicherosProcesados) = 0 Then ApplicationService.GenerateError("No está configurada la ruta de los ficheros EMCS procesados (parámetro EMCSRUTPRO).")
        If Not IO.Directory.Exists(RutaFicherosProcesados) Then IO.Directory.CreateDirectory(RutaFicherosProcesados)
    End Sub
End Class
