' Provides shared helpers for the SILICIE screens: it reads SILICIE parameters through business
' tasks, writes exception logs and XML request/response files, and opens related maintenance
' forms. Several pieces chain together. SaveExceptionInfo builds an Errors subfolder under the
' configured log path and appends to a daily log file. GrabarFichero asks GetNombreFichero for a
' file name and serializes the object into the log path. PrepararBloqueEnvio, JoinLog and
' JoinDatatable support sending records in batches and merging each batch's results. GetSizePanel
' and SaveSizePanel share the lazily set mstrRuta folder to store one integer per control.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports System.IO
Imports System.Xml
Imports Cyrinex.Expertis.Business.BodegaSilicie
Imports Cyrinex.Expertis.Business.General

Public Module GeneralSilicie
    Public Const cnCONFIG_SILICIE_FOLDER As String = "Cyrinex\Expertis\BdgSilicie"
    ''' <summary>
    ''' Per-user folder for the panel-size files, set on the first call to GetSizePanel or
    ''' SaveSizePanel and reused afterwards.
    ''' </summary>
    Private mstrRuta As String
    Const cnSIZE_PANEL_FILENAME As String = "SizePanel.txt"
    Public LongitudTextoError As Integer = 300

    ''' <summary>
    ''' Each parameter getter below runs one BdgSilicieParametro task with a Nothing argument and
    ''' returns its result as is, so every call goes back to the business layer rather than caching.
    ''' </summary>
    Function Hacienda() As Integer
        Return ExpertisApp.ExecuteTask(Of Object, Integer)(AddressOf BdgSilicieParametro.SilicieHaciendaServicios, Nothing)

    End Function

    Function NumeroMaximoRegistros() As Integer
        Return ExpertisApp.ExecuteTask(Of Object, Integer)(AddressOf BdgSilicieParametro.SilicieNumMaxRegistros, Nothing)

    End Function
    Function RutaFicherosLog() As String
        Return ExpertisApp.ExecuteTask(Of Object, String)(AddressOf BdgSilicieParametro.SilicieRutaFicherosLog, Nothing)
    End Function
    Function NumeroSerieCertificado() As String
        Return ExpertisApp.ExecuteTask(Of Object, String)(AddressOf BdgSilicieParametro.SilicieNumeroSerieCertificado, Nothing)
    End Function

    Function SolicitarCertificadoSiempre() As Boolean
        Return ExpertisApp.ExecuteTask(Of Object, Boolean)(AddressOf BdgSilicieParametro.SilicieSolicitarCertificadoSiempre, Nothing)
    End Function
    Function EntornoPruebas() As Boolean
        Return ExpertisApp.ExecuteTask(Of Object, Boolean)(AddressOf BdgSilicieParametro.SilicieEntornoPruebas, Nothing)

    End Function
    Function ModeloPredeterminado() As String
        Return ExpertisApp.ExecuteTask(Of Object, String)(AddressOf BdgSilicieParametro.SilicieModeloPredeterminado, Nothing)

    End Function

    ''' <summary>
    ''' Writes two entries to today's error log: the message chain first, then a dump of the
    ''' exception's properties.
    ''' </summary>
    Public Sub SaveExceptionInfo(ex As Exception)
        Dim folderPath As String = GenerateErrorFolder()
        GenerateLog(folderPath, GetExceptionMessage(ex))
        GenerateLog(folderPath, GetExceptionProperties(ex))
    End Sub

    ''' <summary>
    ''' Returns the Errors folder under the configured log path, creating it if it does not exist
    ''' yet.
    ''' </summary>
    Private Function GenerateErrorFolder() As String
        Dim folderPath As String = GetErrorLogFolder()
        If Not Directory.Exists(folderPath) Then
            Directory.CreateDirectory(folderPath)
        End If
        Return folderPath
    End Function

    Private Sub GenerateLog(folderPath As String, message As String)
        ' The folder string is concatenated without a separator, so it must end with one. For
        ' example, "D:\Logs\Errors\" gives "D:\Logs\Errors\" followed by the date as yyyyMMdd and
        ' "_Error.log", which yields one file per day.
        Dim filePath As String = folderPath & Format(Today.Date, "yyyyMMdd") & "_Error.log"
        ' DateTime.Now is turned into text with the current culture's format before the message.
        Dim loggedLine As String = DateTime.Now & ">    " & message
        Try
            ' Opens in append mode, so entries from the same day accumulate. The text is encoded
            ' as ASCII, so characters outside that range are replaced.
            Using fileWriter As New StreamWriter(filePath, True, System.Text.Encoding.ASCII)
                fileWriter.WriteLine(loggedLine)
            End Using
        Catch ex As Exception

        End Try
    End Sub
    Private Function GetErrorLogFolder() As String
        Dim folderPath As String
        folderPath = RutaFicherosLog()
        folderPath &= "Errors\"
        Return folderPath
    End Function
    ''' <summary>
    ''' Without an inner exception it returns message, stack trace and type name on separate lines.
    ''' With one, it returns the outer message and stack trace and then recurses into the inner
    ''' exception, so the whole chain is listed from outermost to innermost.
    ''' </summary>
    Private Function GetExceptionMessage(ex As Exception) As String
        If ex.InnerException Is Nothing Then
            Return String.Concat(ex.Message, Environment.NewLine, ex.StackTrace, Environment.NewLine, ex.GetType())
        Else
            If ex.InnerException Is Nothing Then
                Return ex.InnerException.Message
            Else
                Return ex.Message & Environment.NewLine & ex.StackTrace & _
                               Environment.NewLine & GetExceptionMessage(ex.InnerException)
            End If
        End If
    End Function

    ''' <summary>
    ''' Lists every property that TypeDescriptor exposes for the exception as one "- Name = Value"
    ''' line each.
    ''' </summary>
    Private Function GetExceptionProperties(ex As Exception) As String
        Dim exceptionProperties As String = String.Empty
        Dim propertyDescriptor As ComponentModel.PropertyDescriptor
        Dim accessor As ComponentModel.PropertyDescriptorCollection = ComponentModel.TypeDescriptor.GetProperties(ex)
        For Each propertyDescriptor In accessor
            exceptionProperties &= String.Concat("- ", propertyDescriptor.Name, " = ", propertyDescriptor.GetValue(ex), Environment.NewLine)
        Next
        Return exceptionProperties
    End Function

    ''' <summary>
    ''' Serializes data.ObjetoGrabar to the file named by GetNombreFichero inside the configured log
    ''' folder and returns the full path. If the folder setting is empty, the name alone is used, so
    ''' the file lands relative to the current directory.
    ''' </summary>
    Public Function GrabarFichero(data As DataGrabarFichero) As String
        ' Grabar en el disco en el que esté instalada la aplicación
        Dim ruta As String = RutaFicherosLog()
        If Length(ruta) > 0 AndAlso Not Directory.Exists(ruta) Then Directory.CreateDirectory(ruta)
        Dim nombre As String = GeneralSilicie.GetNombreFichero(data.TipoFichero, data.TipoOperacion, data.Respuesta, data.NombreFicheroOrigen)
        Dim RutaNombre As String = ruta & nombre
        ' An existing file with the same name is removed first so the new document replaces it
        ' completely.
        If System.IO.File.Exists(RutaNombre) Then
            System.IO.File.Delete(RutaNombre)
        End If
        Using tw As New XmlTextWriter(RutaNombre, System.Text.Encoding.UTF8)
            tw.Formatting = Formatting.Indented
            Dim xsWrite As New System.Xml.Serialization.XmlSerializer(data.ObjetoGrabar.GetType)
            ' Passing a namespace set with a single empty qualified name stops the serializer from
            ' adding its default xsi/xsd namespace declarations to the root element.
            xsWrite.Serialize(tw, data.ObjetoGrabar, New System.Xml.Serialization.XmlSerializerNamespaces(New System.Xml.XmlQualifiedName() {New XmlQualifiedName()}))
        End Using
        Return RutaNombre
    End Function
    ''' <summary>
    ''' For a response file, the name comes from the original file, so "envio.xml" becomes
    ''' "envio-Respuesta.xml". If no original name is given, a message is shown and an empty string
    ''' is returned.
    ''' </summary>
    Public Function GetNombreFichero(tipoFichero As SilicieServicioTipo, tipoOperacion As SilicieTipoOperacion, esRespuesta As Boolean, nombreFicheroOrigen As String) As String
        Dim nombre As String = String.Empty
        If esRespuesta Then
            If Length(nombreFicheroOrigen) = 0 Then
                ExpertisApp.GenerateMessage("Debe indicar el nombre de Origen para buscar el Fichero Respuesta.")
            Else
                nombre = Path.GetFileNameWithoutExtension(nombreFicheroOrigen) & "-Respuesta.xml"
            End If
        Else
            Dim tipoF, tipoOP As String
            tipoF = String.Empty
            tipoOP = String.Empty
            ' Service and operation types not listed here leave their prefix empty, so the name
            ' then starts straight with the timestamp.
            Select Case tipoFichero
                Case SilicieServicioTipo.SilicieALC : tipoF = "eIALC-"
                Case SilicieServicioTipo.SilicieALM : tipoF = "eIALM-"
                Case SilicieServicioTipo.SilicieHID : tipoF = "eIHID-"
                Case SilicieServicioTipo.SilicieTAB : tipoF = "eITAB-"
                Case SilicieServicioTipo.SilicieCEXT : tipoF = "eCEXT-"
            End Select
            Select Case tipoOperacion
                Case SilicieTipoOperacion.Alta : tipoOP = "A-"
                Case SilicieTipoOperacion.Baja : tipoOP = "B-"
                Case SilicieTipoOperacion.Consulta : tipoOP = "C-"
            End Select
            ' The timestamp goes down to milliseconds (17 digits). SilicieALC with Alta therefore
            ' gives "eIALC-A-" plus those digits plus ".xml", so requests made in the same
            ' millisecond would share a name.
            Dim lastDateTime As String = Format(Now, "yyyyMMddHHmmssfff")
            nombre = tipoF & tipoOP & lastDateTime & ".xml"
        End If
        Return nombre
    End Function

    ''' <summary>
    ''' Groups the arguments for GrabarFichero. Respuesta defaults to False and NombreFicheroOrigen
    ''' to an empty string, so only response files need the origin name.
    ''' </summary>
    Public Class DataGrabarFichero
        Public ObjetoGrabar As Object
        Public TipoFichero As SilicieServicios
        Public TipoOperacion As SilicieTipoOperacion
        Public Respuesta As Boolean
        Public NombreFicheroOrigen As String

        Public Sub New(ByVal ObjetoGrabar As Object, ByVal TipoFichero As SilicieServicios, ByVal TipoOperacion As SilicieTipoOperacion, Optional Respuesta As Boolean = False, Optional NombreFicheroOrigen As String = "")
            Me.ObjetoGrabar = ObjetoGrabar
            Me.TipoFichero = TipoFichero
            Me.TipoOperacion = TipoOperacion
            Me.Respuesta = Respuesta
            Me.NombreFicheroOrigen = NombreFicheroOrigen
        End Sub

    End Class


    ''' <summary>
    ''' The Abrir helpers share one pattern: a blank or zero key does nothing, and an already open
    ''' form is closed first so it reopens filtered on the new key instead of keeping its old
    ''' records.
    ''' </summary>
    Public Sub AbrirArticulo(IDArticulo As String)
        If Length(IDArticulo) = 0 Then Exit Sub
        Dim nombreFormulario As String = "MARTICULO"
        If ExpertisApp.IsFormOpen(nombreFormulario) Then
            ExpertisApp.CloseForm(nombreFormulario)
        End If
        ExpertisApp.OpenForm(nombreFormulario, New StringFilterItem("IDArticulo", FilterOperator.Equal, IDArticulo))
    End Sub
    Public Sub AbrirCliente(IDCliente As String)
        If Length(IDCliente) = 0 Then Exit Sub
        Dim nombreFormulario As String = "MCLIENTE"
        If ExpertisApp.IsFormOpen(nombreFormulario) Then
            ExpertisApp.CloseForm(nombreFormulario)
        End If
        ExpertisApp.OpenForm(nombreFormulario, New StringFilterItem("IDCliente", FilterOperator.Equal, IDCliente))
    End Sub
    Public Sub AbrirTipoCliente()
        Dim nombreFormulario As String = "MNTOTC"
        If ExpertisApp.IsFormOpen(nombreFormulario) Then
            ExpertisApp.CloseForm(nombreFormulario)
        End If
        ExpertisApp.OpenForm(nombreFormulario)
    End Sub

    Public Sub AbrirDAA(ByVal IDDAA As Guid)
        If IDDAA.Equals(Guid.Empty) Then Exit Sub
        Dim nombreForm As String = "BDGDAA"
        If ExpertisApp.IsFormOpen(nombreForm) Then ExpertisApp.CloseForm(nombreForm)
        ExpertisApp.OpenForm(nombreForm, New FilterItem("IDDaa", FilterOperator.Equal, IDDAA))

    End Sub
    Public Sub AbrirAlbaran(ByVal IDAlbaran As Integer)
        If IDAlbaran = 0 Then Exit Sub
        Dim nombreForm As String = "MALB"
        If ExpertisApp.IsFormOpen(nombreForm) Then ExpertisApp.CloseForm(nombreForm)
        ExpertisApp.OpenForm(nombreForm, New FilterItem("IDAlbaran", FilterOperator.Equal, IDAlbaran))

    End Sub
    Public Sub AbrirEntradaVino(ByVal NDocumento As Integer)
        If NDocumento = 0 Then Exit Sub
        Dim nombreForm As String = "BDGENTVIN"
        If ExpertisApp.IsFormOpen(nombreForm) Then ExpertisApp.CloseForm(nombreForm)
        ExpertisApp.OpenForm(nombreForm, New FilterItem("NEntrada", FilterOperator.Equal, NDocumento))
    End Sub
    Public Sub AbrirEntradaUva(ByVal NEntrada As String)
        If Length(NEntrada) = 0 Then Exit Sub
        Dim nombreForm As String = "BDGENTR"
        If ExpertisApp.IsFormOpen(nombreForm) Then ExpertisApp.CloseForm(nombreForm)
        ExpertisApp.OpenForm(nombreForm, New FilterItem("NEntrada", FilterOperator.Equal, NEntrada))
    End Sub
    Public Sub AbrirOperacion(ByVal NOperacion As String)
        If Length(NOperacion) = 0 Then Exit Sub
        Dim nombreForm As String = "BDGOPERCN"
        If ExpertisApp.IsFormOpen(nombreForm) Then ExpertisApp.CloseForm(nombreForm)
        ExpertisApp.OpenForm(nombreForm, New FilterItem("NOperacion", FilterOperator.Equal, NOperacion))
    End Sub
    Public Sub AbrirAlbaranCompra(ByVal IDAlbaran As Integer)
        If IDAlbaran = 0 Then Exit Sub
        Dim nombreForm As String = "MALBCMALBC"
        If ExpertisApp.IsFormOpen(nombreForm) Then ExpertisApp.CloseForm(nombreForm)
        ExpertisApp.OpenForm(nombreForm, New FilterItem("IDAlbaran", FilterOperator.Equal, IDAlbaran))

    End Sub
    ''' <summary>
    ''' Unlike the other helpers, this form gets the movement number through a parameter table keyed
    ''' "IDMovimiento" instead of a filter.
    ''' </summary>
    Public Sub AbrirMovimientoStock(ByVal NMovimiento As Integer)
        If NMovimiento = 0 Then Exit Sub
        Dim arParam As New Hashtable
        arParam("IDMovimiento") = NMovimiento
        Dim nombreForm As String = "MSTOCK"
        If ExpertisApp.IsFormOpen(nombreForm) Then ExpertisApp.CloseForm(nombreForm)
        ExpertisApp.OpenForm(nombreForm, Nothing, arParam)

    End Sub
    Public Sub AbrirAlmacen()
        Dim nombreForm As String = "ALMA"
        If ExpertisApp.IsFormOpen(nombreForm) Then ExpertisApp.CloseForm(nombreForm)
        ExpertisApp.OpenForm(nombreForm)
    End Sub
    Public Sub AbrirTipoAlbaran()
        Dim nombreForm As String = "MTALB"
        If ExpertisApp.IsFormOpen(nombreForm) Then ExpertisApp.CloseForm(nombreForm)
        ExpertisApp.OpenForm(nombreForm)
    End Sub
    Public Sub AbrirTipoArticulo(IDTipo As String)
        If Length(IDTipo) > 0 Then
            Dim nombreForm As String = "MTIPOART"
            If ExpertisApp.IsFormOpen(nombreForm) Then
                ExpertisApp.CloseForm(nombreForm)
            End If
            ExpertisApp.OpenForm(nombreForm, New StringFilterItem("IDTipo", IDTipo))
        End If
    End Sub


    ''' <summary>
    ''' Opens the family maintenance for an article type through frmMntoFamilias. Any error is shown
    ''' to the user in a message box rather than propagated.
    ''' </summary>
    Public Sub AbrirFamiliaArticulo(IDTipo As String, DescTipo As String)
        Try
            If Length(IDTipo) > 0 Then
                Dim frmMante As New frmMntoFamilias
                frmMante.AbrirFamilias(IDTipo, DescTipo)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Public Sub AbrirTipoIva()
        Dim nombreForm As String = "MTIVA"
        If ExpertisApp.IsFormOpen(nombreForm) Then ExpertisApp.CloseForm(nombreForm)
        ExpertisApp.OpenForm(nombreForm)
    End Sub
    Public Sub AbrirTipoMovimiento()
        Dim nombreForm As String = "MTMOV"
        If ExpertisApp.IsFormOpen(nombreForm) Then ExpertisApp.CloseForm(nombreForm)
        ExpertisApp.OpenForm(nombreForm)
    End Sub
    Public Sub AbrirUDMedida()
        Dim nombreForm As String = "UDMED"
        If ExpertisApp.IsFormOpen(nombreForm) Then ExpertisApp.CloseForm(nombreForm)
        ExpertisApp.OpenForm(nombreForm)
    End Sub
    Public Sub AbrirTipoOperacion(IDTipoOperacion)
        If Length(IDTipoOperacion) > 0 Then
            Dim nombreForm As String = "BDGTIPOOP"
            If ExpertisApp.IsFormOpen(nombreForm) Then
                ExpertisApp.CloseForm(nombreForm)
            End If
            ExpertisApp.OpenForm(nombreForm, New StringFilterItem("IDTipoOperacion", IDTipoOperacion))
        End If
    End Sub
    ''' <summary>
    ''' The grid's DataSource must be a DataTable, because of the cast. Only a table with at least
    ''' one row is exported.
    ''' </summary>
    Public Sub ExportarExcel(ByVal g As Grid)
        If Not g Is Nothing AndAlso Not g.DataSource Is Nothing AndAlso CType(g.DataSource, DataTable).Rows.Count > 0 Then
            Util.DataTableToExcel(g.DataSource)
        End If

    End Sub
    ''' <summary>
    ''' Starts the file with whatever program the system associates with it, in a maximized window.
    ''' </summary>
    Public Sub MostrarFichero(filePath As String)

        If Length(filePath) > 0 Then
            Dim ps As New ProcessStartInfo(filePath)
            ps.WindowStyle = ProcessWindowStyle.Maximized
            Process.Start(ps)
        End If
    End Sub
    Public Function LoadLista(listaCodigos As DataTable, tipoLista As SilicieListaCodigos) As DataTable
        Dim ldTabla As DataTable
        ' Resolves the list identifier that matches tipoLista, then keeps only the rows of
        ' listaCodigos whose IDLista equals it.
        Dim idLista As String = ExpertisApp.ExecuteTask(Of SilicieListaCodigos, String) _
            (AddressOf BdgSilicieListaCodigos.GetIdLista, tipoLista)

        ' A list with no codes for tipoLista gives an empty table with the same columns. Rows with a
        ' null IDLista are skipped. Under Option Compare Text the match ignores case.
        Dim filas As IEnumerable(Of DataRow) = listaCodigos.AsEnumerable().Where(Function(dr) IIf((Not dr.IsNull("IDLista")) AndAlso dr("IDLista") = idLista, True, False)).Select(Function(dr) dr)
        ' CopyToDataTable throws on an empty sequence, so the empty case falls back to Clone,
        ' which copies only the columns.
        ldTabla = If(filas.Any(), filas.CopyToDataTable, listaCodigos.Clone())
        Return ldTabla
    End Function
    ''' <summary>
    ''' Sets the given label to bold red 12-point Verdana.
    ''' </summary>
    Sub FormatearEntornoPruebas(labelName As Label)
        labelName.Font = New System.Drawing.Font("Verdana", 12, FontStyle.Bold)
        labelName.ForeColor = Color.Red
    End Sub

#Region "Metodos de control de entorno"
    ''' <summary>
    ''' Builds an error whose text is the translated generic message, a line break and then
    ''' errorMessage. It grows log.Errors by one slot and puts the error at the end.
    ''' </summary>
    Public Sub RegistrarErrorEnLogProceso(ByVal log As LogProcess, ByVal errorMessage As String)
        ' Añade el error al LogProceso pasado por parámetro
        Dim le As New ClassErrors
        le.MessageError = ExpertisApp.Traslate("Ha ocurrido un error en el sistema.") & _
                               Environment.NewLine
        le.MessageError &= errorMessage
        ReDim Preserve log.Errors(log.Errors.Count)
        log.Errors(log.Errors.Count - 1) = le
    End Sub

#End Region

    Public Sub ActualizarNumeroSerie(numeroSerie As String)
        ExpertisApp.ExecuteTask(Of String)(AddressOf BdgSilicieParametro.ActualizarNumeroSerieCertificado, numeroSerie)
    End Sub

    ''' <summary>
    ''' Returns the slice of ids for one send. When all ids fit within numeroMaximoRegistros they
    ''' are copied whole and numeroRegistrosTratados is ignored. An empty input then gives an empty
    ''' array.
    ''' </summary>
    Public Function PrepararBloqueEnvio(idRegistros As Guid(), numeroRegistrosTratados As Integer, numeroMaximoRegistros As Integer) As Guid()
        Dim bloqueEnvio() As Guid = {}

        If idRegistros.Count <= numeroMaximoRegistros Then
            ReDim bloqueEnvio(idRegistros.Count - 1)
            idRegistros.CopyTo(bloqueEnvio, 0)
        Else
            ' Takes up to numeroMaximoRegistros ids starting at offset numeroRegistrosTratados.
            ' For example, 250 ids with offset 200 and maximum 100 copy indexes 200 to 249, giving
            ' 50 entries. An offset past the end leaves the block empty.
            For i As Integer = 0 To numeroMaximoRegistros - 1
                If idRegistros.Count - 1 >= numeroRegistrosTratados + i Then
                    ReDim Preserve bloqueEnvio(i)
                    bloqueEnvio(i) = idRegistros(numeroRegistrosTratados + i)
                End If
            Next
        End If

        Return bloqueEnvio
    End Function

    ''' <summary>
    ''' Appends the created elements and errors of logOrigen to logDestino in their original order,
    ''' growing each array one slot per item. It returns logDestino, or a new LogProcess if none was
    ''' given.
    ''' </summary>
    Public Function JoinLog(logDestino As LogProcess, logOrigen As LogProcess) As LogProcess
        Dim ce As CreateElement
        Dim le As ClassErrors

        If logDestino Is Nothing Then logDestino = New LogProcess

        If Not logOrigen Is Nothing Then
            If Not logOrigen.CreatedElements Is Nothing AndAlso logOrigen.CreatedElements.Count > 0 Then
                For Each ce In logOrigen.CreatedElements
                    ReDim Preserve logDestino.CreatedElements(logDestino.CreatedElements.Length)
                    logDestino.CreatedElements(logDestino.CreatedElements.Length - 1) = ce
                Next
            End If
            If Not logOrigen.Errors Is Nothing AndAlso logOrigen.Errors.Count > 0 Then
                For Each le In logOrigen.Errors
                    ReDim Preserve logDestino.Errors(logDestino.Errors.Length)
                    logDestino.Errors(logDestino.Errors.Length - 1) = le
                Next
            End If
        End If

        Return logDestino
    End Function

    ''' <summary>
    ''' With no destination, it returns a full copy of dtOrigen, including structure and rows.
    ''' Otherwise each source row is added by value through ItemArray, so the column order of both
    ''' tables must match.
    ''' </summary>
    Public Function JoinDatatable(dtDestino As DataTable, dtOrigen As DataTable) As DataTable
        If dtDestino Is Nothing Then
            dtDestino = dtOrigen.Copy
        Else
            Dim dr As DataRow

            For Each dr In dtOrigen.Rows
                dtDestino.Rows.Add(dr.ItemArray)
            Next
        End If

        Return dtDestino
    End Function

    ''' <summary>
    ''' Inserts one control-of-sending row with a new Guid, the current time, the operation type and
    ''' the file name. It saves the row through BdgSilicieControlEnvio and returns the Guid so later
    ''' records can refer to this send.
    ''' </summary>
    Public Function GuardarCabeceraEnvio(tipoOperacion As SilicieTipoOperacion, ficheroEnviado As String)
        Dim idControlEnvio As Guid = Guid.NewGuid
        Dim ldTabla As DataTable

        Dim boControlEnvio As New BdgSilicieControlEnvio
        ldTabla = boControlEnvio.AddNew

        Dim dr As DataRow = ldTabla.NewRow()
        dr("IDControlEnvio") = idControlEnvio
        dr("FechaEnvio") = Now
        dr("TipoOperacion") = tipoOperacion
        dr("FicheroEnviado") = ficheroEnviado
        ldTabla.Rows.Add(dr)

        boControlEnvio.Update(ldTabla)
        Return idControlEnvio
    End Function

    ''' <summary>
    ''' Reads the first line of the file "&lt;control&gt;.SizePanel.txt" in the per-user folder and
    ''' returns it as the size. When no file has been saved yet for that control, it returns 0.
    ''' </summary>
    Public Function GetSizePanel(strControlName As String) As Integer
        If Length(mstrRuta) = 0 Then mstrRuta = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), cnCONFIG_SILICIE_FOLDER)
        Dim strFichero As String = Path.Combine(mstrRuta, strControlName & "." & cnSIZE_PANEL_FILENAME)
        If File.Exists(strFichero) Then
            Dim objReader As New StreamReader(strFichero)
            Dim strSize As String = objReader.ReadLine
            objReader.Close()
            Return strSize
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Stores the size as plain text in the per-control file. CreateText overwrites any earlier
    ''' value, and the folder is created on first use.
    ''' </summary>
    Public Sub SaveSizePanel(iSize As Integer, strControlName As String)
        If Length(mstrRuta) = 0 Then mstrRuta = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), cnCONFIG_SILICIE_FOLDER)
        If Not Directory.Exists(mstrRuta) Then Directory.CreateDirectory(mstrRuta)
        Dim strFichero As String = Path.Combine(mstrRuta, strControlName & "." & cnSIZE_PANEL_FILENAME)
        Dim fs As StreamWriter = System.IO.File.CreateText(strFichero)
        fs.Write(iSize)
        fs.Close()
    End Sub
End Module
