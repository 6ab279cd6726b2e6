' Imports, exports and turns into a project the article structures held in XML files, through
' three actions that the engine runs through IAction.Execute. Importing loads a chosen file and
' turns it into a string. A business task parses that string into tables, and if it logged no
' errors a second task creates articles from those tables. The article form then opens on the root
' article. Exporting asks a task for an article's structure as a serialized XmlDocument and writes
' it as an indented UTF-8 file in a chosen folder. The export and project actions read IDArticulo
' from the first row of the record only.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Solid.Integracion
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class LeerFicheroSolid
    Implements IAction

    Public Sub Execute(ByVal entityName As String, ByVal programID As System.Guid, ByVal record As System.Data.DataTable) Implements IAction.Execute
        Dim openFileDlg As New OpenFileDialog()
        ' If the dialog is cancelled the method ends without running any task.
        If (openFileDlg.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            Dim xmlDoc As New System.Xml.XmlDocument()
            ' With no resolver, loading does not fetch external resources such as DTDs named by
            ' the file.
            xmlDoc.XmlResolver = Nothing
            xmlDoc.Load(openFileDlg.FileName)
            Dim xs As New System.Xml.Serialization.XmlSerializer(xmlDoc.GetType())
            Dim sw As New System.IO.StringWriter
            ' The single empty qualified name stops the serializer from adding its default xsi/xsd
            ' namespace declarations, so the string holds only the file's own namespaces.
            xs.Serialize(sw, xmlDoc, New System.Xml.Serialization.XmlSerializerNamespaces(New System.Xml.XmlQualifiedName() {New System.Xml.XmlQualifiedName()}))
            Dim dtfichero As DataFicheroSolid = ExpertisApp.ExecuteTask(Of String, DataFicheroSolid)(AddressOf Cyrinex.Expertis.Business.Solid.Integracion.CrearArticulosEstructurasXML, sw.ToString)
            ' Errors found while reading stop the process before anything is created, and the
            ' integration never runs.
            If Not dtfichero.Log Is Nothing AndAlso dtfichero.Log.Errors IsNot Nothing AndAlso dtfichero.Log.Errors.Count > 0 Then
                Dim f As New frmMostrarErrores
                f.Abrir(dtfichero.Log.Errors, ExpertisApp.Traslate("Se han producido los siguientes errores en la lectura del fichero, no se realizará la integración."), False)
            Else
                ' The five tables parsed from the file are passed on in this order to the creation
                ' task.
                Dim dtEstructuraFichero As New Cyrinex.Expertis.Business.Solid.Integracion.DataCrearArticulos(dtfichero.Articulos, dtfichero.ArticuloEstructura, dtfichero.Caracteristicas, dtfichero.ArticuloCaracteristicaValor, dtfichero.ArticuloDocumento)

                Dim LogProceso As Cyrinex.Expertis.Business.General.LogProcess = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Solid.Integracion.DataCrearArticulos, Cyrinex.Expertis.Business.General.LogProcess)(AddressOf Cyrinex.Expertis.Business.Solid.Integracion.CrearArticulosEstructuras, dtEstructuraFichero)
                ' The completion message is shown before the log is checked, so it also appears
                ' when the integration logged errors.
                ExpertisApp.GenerateMessage("Proceso Completado", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
                If Not LogProceso Is Nothing AndAlso LogProceso.Errors IsNot Nothing AndAlso LogProceso.Errors.Count > 0 Then
                    Dim f As New frmMostrarErrores
                    f.Abrir(LogProceso.Errors, ExpertisApp.Traslate("Se han producido los siguientes errores en la integración del fichero."), False)
                End If

                ' The article form opens when a CreatedElements collection came back and the file
                ' named a root article, even if errors were also logged.
                If Not LogProceso Is Nothing AndAlso LogProceso.CreatedElements IsNot Nothing AndAlso Length(dtfichero.IDArticuloRaiz) > 0 Then
                    Dim form As String = "MARTICULO"
                    ExpertisApp.OpenForm(form, New Expertis.Engine.StringFilterItem("IDArticulo", dtfichero.IDArticuloRaiz))
                End If
            End If
        End If
    End Sub
End Class

Public Class ExportarFicheroSolid
    Implements IAction

    Public Sub Execute(ByVal entityName As String, ByVal programID As System.Guid, ByVal record As System.Data.DataTable) Implements IAction.Execute
        If Not record Is Nothing AndAlso record.Rows.Count > 0 Then
            If Length(record.Rows(0).Item("IDArticulo")) > 0 Then
                Dim idArticulo As String = record.Rows(0).Item("IDArticulo")
                ' seleccionar path para escribir
                Dim folderBrowserDlg As New FolderBrowserDialog()
                Dim path As String
                ' On cancel, path gets no value and the check below reports it and exits.
                If (folderBrowserDlg.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                    path = folderBrowserDlg.SelectedPath
                End If

                If Length(path) = 0 Then ExpertisApp.GenerateMessage("Debe seleccionar una ubicación para el Fichero.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information) : Exit Sub

                ' A trailing backslash is added so the file name can be joined straight onto the
                ' folder.
                If Strings.Right(path, 1) <> "\" Then
                    path = path + "\"
                End If

                'Llamamos a la transaccion para recuperar la estructura del XML de carga de estructura segun el articulo  
                Dim dtArticuloEstructura As DataResultGenerarFicheroXML = ExpertisApp.ExecuteTask(Of String, DataResultGenerarFicheroXML)(AddressOf GenerarFicheroXML, idArticulo)

                If Not dtArticuloEstructura Is Nothing AndAlso Length(dtArticuloEstructura.xml) > 0 Then
                    Dim xml = dtArticuloEstructura.xml

                    ' The task returns the XmlDocument in XmlSerializer string form, so the same
                    ' serializer rebuilds it. This is the reverse of the step in LeerFicheroSolid.
                    Dim serialer As New System.Xml.Serialization.XmlSerializer(GetType(System.Xml.XmlDocument))
                    Dim reader As New System.IO.StringReader(xml)
                    Dim xmlDoc As System.Xml.XmlDocument = serialer.Deserialize(reader)
                    reader.Close()
                    If Not xmlDoc Is Nothing Then
                        'Crear el archivo en la ruta seleccionada
                        Dim fichero As String = path & idArticulo & "_" & Format(Now, "yyyyMMddHHmmss") & ".xml"
                        ' The name is idArticulo, an underscore, a 14-digit yyyyMMddHHmmss
                        ' timestamp and ".xml", so exports of one article made in different
                        ' seconds do not overwrite each other.
                        If Length(fichero) > 0 Then
                            Dim xmlwriter = New System.Xml.XmlTextWriter(fichero, System.Text.Encoding.UTF8)
                            xmlwriter.Formatting = System.Xml.Formatting.Indented
                            xmlDoc.WriteTo(xmlwriter)
                            xmlwriter.Close()

                            ExpertisApp.GenerateMessage("Se ha creado el archivo " & fichero, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                        End If
                    End If
                ElseIf Not dtArticuloEstructura Is Nothing AndAlso Not dtArticuloEstructura.log Is Nothing AndAlso dtArticuloEstructura.log.Errors IsNot Nothing AndAlso dtArticuloEstructura.log.Errors.Count > 0 Then
                    Dim f As New frmMostrarErrores
                    f.Abrir(dtArticuloEstructura.log.Errors, ExpertisApp.Traslate("Se han producido los siguientes errores en la generación del fichero."), False)
                End If
            End If
        End If
    End Sub
End Class

Public Class IncorporarEnObra
    Implements IAction

    Public Sub Execute(ByVal entityName As String, ByVal programID As System.Guid, ByVal record As System.Data.DataTable) Implements IAction.Execute
        If Not record Is Nothing AndAlso record.Rows.Count > 0 Then
            If Length(record.Rows(0).Item("IDArticulo")) > 0 Then
                ' The returned Integer is used as IDObra, and zero means no project form is
                ' opened.
                Dim res As Integer = ExpertisApp.ExecuteTask(Of String, Integer)(AddressOf GenerarObraArticulo, CStr(record.Rows(0).Item("IDArticulo")))

                ExpertisApp.GenerateMessage("Proceso Completado", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
                If res <> 0 Then
                    Dim form As String = "MGEO"
                    ' An open MGEO form is closed first so that it reopens filtered on the new
                    ' IDObra.
                    If ExpertisApp.IsFormOpen(form) Then ExpertisApp.CloseForm(form)
                    ExpertisApp.OpenForm(form, New Expertis.Engine.NumberFilterItem("IDObra", res))
                End If
            End If
        End If
    End Sub
End Class
