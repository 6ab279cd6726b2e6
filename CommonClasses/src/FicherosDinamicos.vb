''' <summary>
''' Writing of the files that the file models (declarations, deposits) generate.
''' </summary>
Public NotInheritable Class FicherosDinamicos

    Private Sub New()
    End Sub

    ''' <summary>
    ''' Writes the XML that a file model generated (XmlDoc, the bytes of the document) to the file
    ''' Fichero in the encoding named (for example "UTF-8" or "ISO-8859-1"), with a declaration of
    ''' that encoding in place of the document's own; the file's folder is created when missing.
    ''' DatosFichero, the model's data of the file, travels with the call for the callers' sake:
    ''' its path and document are the ones passed. True when the file was written; false, with the
    ''' reason in the event log, when the document could not be read or the file not written.
    ''' </summary>
    Public Shared Function CrearFicheroXML(ByVal DatosFichero As Object, ByVal Fichero As String, ByVal XmlDoc() As Byte, ByVal Codificacion As String) As Boolean
        If Engine.Length(Fichero) = 0 OrElse XmlDoc Is Nothing OrElse XmlDoc.Length = 0 Then Return False
        Try
            Dim Documento As New System.Xml.XmlDocument
            Documento.XmlResolver = Nothing
            Using ms As New System.IO.MemoryStream(XmlDoc)
                Documento.Load(ms)
            End Using

            Dim Enc As System.Text.Encoding = System.Text.Encoding.GetEncoding(If(Engine.Length(Codificacion) > 0, Codificacion, "UTF-8"))
            If TypeOf Enc Is System.Text.UTF8Encoding Then Enc = New System.Text.UTF8Encoding(False)

            If TypeOf Documento.FirstChild Is System.Xml.XmlDeclaration Then Documento.RemoveChild(Documento.FirstChild)
            Documento.InsertBefore(Documento.CreateXmlDeclaration("1.0", Enc.WebName.ToUpperInvariant(), Nothing), Documento.DocumentElement)

            Dim Carpeta As String = System.IO.Path.GetDirectoryName(Fichero)
            If Engine.Length(Carpeta) > 0 AndAlso Not System.IO.Directory.Exists(Carpeta) Then System.IO.Directory.CreateDirectory(Carpeta)

            Dim Ajustes As New System.Xml.XmlWriterSettings
            Ajustes.Encoding = Enc
            Ajustes.Indent = True
            Using w As System.Xml.XmlWriter = System.Xml.XmlWriter.Create(Fichero, Ajustes)
                Documento.Save(w)
            End Using
            Return True
        Catch ex As Exception
            Engine.Global.WriteToEventLog(ex, "No se ha podido generar el fichero XML |.", Fichero)
            Return False
        End Try
    End Function

End Class
